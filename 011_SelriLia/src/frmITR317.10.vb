' Loads one assessee's salary and house-property figures for the year in strAY from database
' tables into the form's spreadsheet grids and one textbox. Salary rows come from SalaryForm16,
' with allowance rows from SalAllow10 sorted into columns; only when SalaryForm16 has no rows does
' the code read SalMain instead. House properties fill one grid column each from HPStandard,
' followed by the co-owner and tenant grids and the arrears-of-rent textbox. Every query reuses
' the shared strsql, intAssesseeNo and strAY. Option Strict Off lets the many IIf results and
' numbers convert implicitly into Double, Short and cell Text.
Option Strict Off
Option Explicit On

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the salary grid first and calls its change handler before any house-property work, so
    ''' that handler sees salary rows only.
    ''' </summary>
    Private Sub FillScheduleSalary_HP()
        ' Any runtime error jumps to L1, which logs and reports it and then leaves. Grids filled
        ' before the failure keep their partial contents.
        On Error GoTo L1
        Dim rssalary As New DataTable
        ' Declared as Short, so an employer id outside -32768..32767 raises a conversion error and
        ' goes to the L1 handler.
        Dim lngEmpId As Short
        Dim dblSalary_EntAllow, dblSalary_ProfEmpTax As Double
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        rssalary = Connect.GetTable(strsql)

        If rssalary.Rows.Count > 0 Then
            For introw As Integer = 0 To rssalary.Rows.Count() - 1
                ' Keeps at least one spare row below the last filled row. With RowCount 3, rows 0
                ' and 1 fit, and at introw 2 the count grows to 4.
                If introw >= (sprSalary_Sheet1.RowCount - 1) Then sprSalary_Sheet1.RowCount += 1
                sprSalary_Sheet1.Cells(introw, 0).Text = rssalary.Rows(introw).Item("EmployerName").ToString
                ' The employer is looked up for each salary row. If no match is found, columns 1
                ' to 5 keep whatever the grid already held.
                strsql = "Select * FROM EmployerDetails WHERE EmpId='" & rssalary.Rows(introw).Item("EmployerId").ToString & "'"
                Dim rsEmp As New DataTable
                rsEmp.Clear()
                rsEmp = Connect.GetTable(strsql)
                If rsEmp.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(introw, 1).Text = rsEmp.Rows.Item(0)("PAN").ToString
                    sprSalary_Sheet1.Cells(introw, 2).Text = rsEmp.Rows.Item(0)("EmpAddress").ToString
                    sprSalary_Sheet1.Cells(introw, 3).Text = rsEmp.Rows.Item(0)("EmpCity").ToString
                    sprSalary_Sheet1.Cells(introw, 4).Text = rsEmp.Rows.Item(0)("EmpState").ToString
                    sprSalary_Sheet1.Cells(introw, 5).Text = rsEmp.Rows.Item(0)("PIN").ToString
                End If
                ' Column 6 is SalaryProvision minus AllowanceExempt; Val turns an empty value into
                ' 0. For example, 500000 - 20000 gives 480000.
                sprSalary_Sheet1.Cells(introw, 6).Text = Val(rssalary.Rows(introw).Item("SalaryProvision").ToString) - Val(rssalary.Rows(introw).Item("AllowanceExempt").ToString)
                ' Kept so it can be added to the entertainment allowance in column 14 below.
                dblSalary_ProfEmpTax = Val(rssalary.Rows(introw).Item("ProfTax").ToString)
                ' Allowances are matched by the 1-based position of this row in the SalaryForm16
                ' result, not by its EmployerId column.
                strsql = "Select * FROM SalAllow10 WHERE EmployerId=" & (introw + 1).ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                rsEmp.Clear()
                rsEmp = Connect.GetTable(strsql)
                ' Each amount is added to the value already in the target cell. Two house rent
                ' rows of 10000 and 5000 give 15000 in column 9.
                For introw1 As Integer = 0 To rsEmp.Rows.Count - 1
                    ' The description is upper-cased, so matching ignores case but needs the exact
                    ' wording. Any description not listed falls to column 10.
                    Select Case UCase(rsEmp.Rows(introw1).Item("AllowDesc"))
                        Case "TRANSPORT ALLOWANCE", "TRAVEL CONCESSION/ASSISTANCE RECEIVED [(SEC. 10(5)]"
                            sprSalary_Sheet1.Cells(introw, 7).Text = Val(sprSalary_Sheet1.Cells(introw, 7).Value) + Val(rsEmp.Rows(introw1).Item("AllowAmount").ToString)
                        Case "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE"
                            sprSalary_Sheet1.Cells(introw, 8).Text = Val(sprSalary_Sheet1.Cells(introw, 8).Value) + Val(rsEmp.Rows(introw1).Item("AllowAmount").ToString)
                        Case "HOUSE RENT ALLOWANCE", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT [(SEC. 10(13A)]"
                            sprSalary_Sheet1.Cells(introw, 9).Text = Val(sprSalary_Sheet1.Cells(introw, 9).Value) + Val(rsEmp.Rows(introw1).Item("AllowAmount").ToString)
                        Case Else
                            sprSalary_Sheet1.Cells(introw, 10).Text = Val(sprSalary_Sheet1.Cells(introw, 10).Value) + Val(rsEmp.Rows(introw1).Item("AllowAmount").ToString)
                    End Select
                Next
                ' A DBNull value becomes empty text instead of raising an error.
                sprSalary_Sheet1.Cells(introw, 12).Text = IIf(IsDBNull(rssalary.Rows(introw).Item("ValuePerk")), "", rssalary.Rows(introw).Item("ValuePerk"))
                sprSalary_Sheet1.Cells(introw, 13).Text = IIf(IsDBNull(rssalary.Rows(introw).Item("ProfitLieo")), "", rssalary.Rows(introw).Item("ProfitLieo"))
                ' Column 14 is professional tax plus entertainment allowance, with a null
                ' allowance counted as 0. For example, 2500 + 5000 = 7500.
                sprSalary_Sheet1.Cells(introw, 14).Text = dblSalary_ProfEmpTax + IIf(IsDBNull(rssalary.Rows(introw).Item("EntertainmentAllow")), 0, Val(rssalary.Rows(introw).Item("EntertainmentAllow").ToString))
            Next
        Else
            ' Fallback source, read only when SalaryForm16 has no rows for this assessee and year.
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            rssalary = Connect.GetTable(strsql)
            If rssalary.Rows.Count > 0 Then
                For intRow As Integer = 0 To rssalary.Rows.Count - 1
                    If intRow >= (sprSalary_Sheet1.RowCount - 1) Then sprSalary_Sheet1.RowCount += 1
                    ' A null EmployerId becomes 0, so the lookup below uses EmpId=0.
                    lngEmpId = IIf(IsDBNull(rssalary.Rows(intRow).Item("EmployerId")), 0, rssalary.Rows(intRow).Item("EmployerId").ToString)
                    strsql = "Select * FROM EmployerDetails WHERE EmpId=" & lngEmpId.ToString & ""
                    Dim rsEmp As New DataTable
                    rsEmp.Clear()
                    rsEmp = Connect.GetTable(strsql)
                    If rsEmp.Rows.Count > 0 Then
                        sprSalary_Sheet1.Cells(intRow, 0).Text = IIf(IsDBNull(rsEmp.Rows(0).Item("EmpName")), "", rsEmp.Rows(0).Item("EmpName").ToString)
                        sprSalary_Sheet1.Cells(intRow, 1).Text = IIf(IsDBNull(rsEmp.Rows(0).Item("PAN")), "", rsEmp.Rows(0).Item("PAN").ToString)
                        sprSalary_Sheet1.Cells(intRow, 2).Text = IIf(IsDBNull(rsEmp.Rows(0).Item("EmpAddress")), "", rsEmp.Rows(0).Item("EmpAddress").ToString)
                        sprSalary_Sheet1.Cells(intRow, 3).Text = IIf(IsDBNull(rsEmp.Rows(0).Item("EmpCity")), "", rsEmp.Rows(0).Item("EmpCity").ToString)
                        sprSalary_Sheet1.Cells(intRow, 4).Text = IIf(IsDBNull(rsEmp.Rows(0).Item("EmpState")), "", rsEmp.Rows(0).Item("EmpState").ToString)
                        sprSalary_Sheet1.Cells(intRow, 5).Text = IIf(IsDBNull(rsEmp.Rows(0).Item("PIN")), "", rsEmp.Rows(0).Item("PIN").ToString)
                    End If
                    ' Each SalMain amount defaults to 0 when null, so the arithmetic below never
                    ' meets DBNull.
                    Dim dblSalary_BasicAndAllo As Double = IIf(IsDBNull(rssalary.Rows(intRow).Item("BasicAndAllo")), 0, rssalary.Rows(intRow).Item("BasicAndAllo"))
                    Dim dblSalary_AllowExempt As Double = IIf(IsDBNull(rssalary.Rows(intRow).Item("AllowanceExempt")), 0, rssalary.Rows(intRow).Item("AllowanceExempt"))
                    dblSalary_ProfEmpTax = IIf(IsDBNull(rssalary.Rows(intRow).Item("ProfTax")), 0, rssalary.Rows(intRow).Item("ProfTax"))
                    Dim dblSalary_Perquisite As Double = IIf(IsDBNull(rssalary.Rows(intRow).Item("Perquisite")), 0, rssalary.Rows(intRow).Item("Perquisite"))
                    dblSalary_EntAllow = IIf(IsDBNull(rssalary.Rows(intRow).Item("EntAllowances")), 0, rssalary.Rows(intRow).Item("EntAllowances").ToString)
                    ' Column 6 is gross minus exempt, and the exempt amount itself goes into
                    ' column 10.
                    sprSalary_Sheet1.Cells(intRow, 6).Value = dblSalary_BasicAndAllo - dblSalary_AllowExempt
                    sprSalary_Sheet1.Cells(intRow, 10).Value = dblSalary_AllowExempt
                    sprSalary_Sheet1.Cells(intRow, 12).Text = dblSalary_Perquisite
                    sprSalary_Sheet1.Cells(intRow, 14).Text = dblSalary_ProfEmpTax + dblSalary_EntAllow
                Next
            End If
        End If
        ' Calls the salary grid's change handler directly with a synthetic event for cell (0,0).
        ' Whatever that handler derives from the grid then runs over the freshly loaded values.
        sprSalary_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSalary), 0, 0))


        '-------------------house property --------------

        Dim strPercentLetOut As String
        Dim rsHP As DataTable
        Dim dblAnnualRentalHP As Double
        Dim strYourShare As String
        Dim rsHPDetail As DataRow



        'Fill House Property Details

        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        ' Starts at "1" and carries over between properties. It is only replaced when a property
        ' has PercentLetOut above 0, so a later self-occupied property reuses the last let-out
        ' factor.
        strPercentLetOut = 1
        rsHP = Connect.GetTable(strsql)
        ' Clears from column 1 to the last column and keeps column 0. Each property is written
        ' into column v+1.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)

        If rsHP.Rows.Count > 0 Then
            For v As Integer = 0 To rsHP.Rows.Count - 1
                ' HPAdvanceNext is called before the code writes to a column index at or beyond
                ' ColumnCount.
                If (v + 1) >= sprHouseProperty_Sheet1.ColumnCount Then
                    HPAdvanceNext()
                End If
                dblAnnualRentalHP = 0
                rsHPDetail = rsHP.Rows(v)
                sprHouseProperty_Sheet1.Cells(0, (v + 1)).Text = rsHPDetail.Item("Address").ToString
                sprHouseProperty_Sheet1.Cells(1, (v + 1)).Text = rsHPDetail.Item("City").ToString
                sprHouseProperty_Sheet1.Cells(2, (v + 1)).Text = rsHPDetail.Item("State").ToString
                sprHouseProperty_Sheet1.Cells(3, (v + 1)).Text = rsHPDetail.Item("Pin").ToString
                ' A null co-owned flag is stored as False.
                sprHouseProperty_Sheet1.Cells(4, (v + 1)).Value = IIf(IsDBNull(rsHPDetail.Item("IsPropertyCoOwned")), False, rsHPDetail.Item("IsPropertyCoOwned").ToString)
                strYourShare = rsHPDetail.Item("YourPercentage").ToString
                strYourShare = strYourShare.Replace("%", "").Trim()
                ' The percent sign is stripped and the rest divided by 100, so "50%" becomes 0.5.
                sprHouseProperty_Sheet1.Cells(5, (v + 1)).Value = Val(strYourShare) / 100
                ' A property that is not co-owned, or has no flag, is forced to a full share of 1.
                If sprHouseProperty_Sheet1.Cells(4, (v + 1)).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, (v + 1)).Value = "" Then
                    sprHouseProperty_Sheet1.Cells(5, (v + 1)).Value = 1
                End If
                ' Let Out wins over Self-Occupied when both percentages are set. If neither is
                ' above 0, row 6 stays blank from the clear.
                If If(IsDBNull(rsHPDetail.Item("PercentLetOut")), 0, Val(rsHPDetail.Item("PercentLetOut"))) > 0 Then
                    strPercentLetOut = Val(rsHPDetail.Item("PercentLetOut").ToString)
                    sprHouseProperty_Sheet1.Cells(6, (v + 1)).Text = "Let Out"
                ElseIf If(IsDBNull(rsHPDetail.Item("PercentSO")), 0, Val(rsHPDetail.Item("PercentSO"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, (v + 1)).Text = "Self-Occupied"
                End If
                sprHouseProperty_Sheet1.Cells(9, (v + 1)).Value = Val(rsHPDetail.Item("RentReceived").ToString)
                dblAnnualRentalHP = Val(rsHPDetail.Item("AnnualLatableValue").ToString)
                ' When the annual lettable value exceeds rent received, it is scaled by the
                ' let-out factor, with 0 treated as 1. It replaces row 9 if it is still larger.
                ' For example, a lettable value of 120000 against rent of 100000 with factor 1
                ' puts 120000 in row 9.
                If dblAnnualRentalHP > Val(sprHouseProperty_Sheet1.Cells(9, (v + 1)).Value) Then
                    dblAnnualRentalHP = dblAnnualRentalHP * IIf(Val(strPercentLetOut) = 0, 1, Val(strPercentLetOut))
                    If Val(sprHouseProperty_Sheet1.Cells(9, (v + 1)).Value) < dblAnnualRentalHP Then
                        sprHouseProperty_Sheet1.Cells(9, (v + 1)).Value = dblAnnualRentalHP
                    End If
                End If
                ' Municipal tax is scaled by the same factor. Math.Round uses banker's rounding by
                ' default, so 2500.5 becomes 2500.
                sprHouseProperty_Sheet1.Cells(11, (v + 1)).Value = Math.Round(Val(rsHP.Rows(v).Item("MunicipalTax").ToString) * IIf(Val(strPercentLetOut) = 0, 1, Val(strPercentLetOut)))
                sprHouseProperty_Sheet1.Cells(16, (v + 1)).Value = Val(rsHPDetail.Item("TotalDeduction").ToString)
                ' Runs per-property processing on the 1-based column just filled.
                HPCalculation(CShort(v + 1))
            Next


            ' Fired once after all property columns are written, with a synthetic event for row 0,
            ' column 1.
            sprHouseProperty_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))

        End If
        'Co-Owner Details

        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'and HPNo>0"
        rsHP.Clear()
        ' The query keeps only co-owner rows with HPNo above 0.
        rsHP = Connect.GetTable(strsql)
        ' Unlike the property grid, the whole co-owner grid is cleared, including column 0.
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)

        If rsHP.Rows.Count > 0 Then
            For k As Integer = 0 To rsHP.Rows.Count - 1
                ' Adds one row each time the index reaches the current row count, so the grid
                ' grows to exactly fit the result.
                If k >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                End If
                rsHPDetail = rsHP.Rows(k)
                sprITR2CoOwnerProp_Sheet1.Cells(k, 0).Text = IIf(IsDBNull(rsHPDetail.Item("HPNo")), "", rsHPDetail.Item("HPNo"))
                sprITR2CoOwnerProp_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(rsHPDetail.Item("NameOfCowner")), "", rsHPDetail.Item("NameOfCowner"))
                sprITR2CoOwnerProp_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(rsHPDetail.Item("PANOfCowner")), "", rsHPDetail.Item("PANOfCowner"))
                ' A null share becomes 0, and after conversion to a string it gives 0 in the grid.
                strYourShare = IIf(IsDBNull(rsHPDetail.Item("SharePercent")), 0, rsHPDetail.Item("SharePercent"))
                strYourShare = strYourShare.Replace("%", "").Trim()
                ' The share is stored as a fraction in text form, so "25%" is written as 0.25.
                sprITR2CoOwnerProp_Sheet1.Cells(k, 3).Text = Val(strYourShare) / 100
            Next
        End If

        'Tenant Details

        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        rsHP.Clear()
        rsHP = Connect.GetTable(strsql)
        ' The tenant grid is fully cleared before filling, so tenants removed from the table do
        ' not linger on screen.
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)
        If rsHP.Rows.Count > 0 Then
            For k As Integer = 0 To rsHP.Rows.Count - 1
                If k >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                rsHPDetail = rsHP.Rows(k)
                sprTenantDetails_Sheet1.Cells(k, 0).Text = IIf(IsDBNull(rsHPDetail.Item("HPNo")), "", rsHPDetail.Item("HPNo"))
                sprTenantDetails_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(rsHPDetail.Item("NameOfTenant")), "", rsHPDetail.Item("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(rsHPDetail.Item("PANOfTenant")), "", rsHPDetail.Item("PANOfTenant"))
            Next
        End If
        'Other Details
        strsql = "Select ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Shows the ArrearsRent value for this assessee and year returned by Connect.Getsqlvalue.
        txtArrearsOfRent.Text = Connect.Getsqlvalue(strsql, Nothing)
L0:
        Exit Sub

L1:
        Dim strProcName As String
        ' The procedure label passed to the error logger.
        strProcName = "frmITR416" & " - " & "FillScheduleSalary"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        ' Resume clears the pending error and continues at L0, which exits the Sub.
        Resume L0
    End Sub
End Class
