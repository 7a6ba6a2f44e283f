' Loads one taxpayer's saved salary and house-property data for the assessment year in
' intAssesseeNo and strAY into the form's spreadsheet grids, so both must be set before the call.
' Salary rows come from SalaryForm16, or from SalMain when SalaryForm16 has no rows. House
' properties are then laid out one per column, followed by co-owners, tenants and two rent text
' boxes. After the salary and property grids are filled, the form's own change handlers and
' HPCalculation are invoked so derived cells are recomputed. Any runtime error jumps to FIL, which
' logs it and leaves the grids as filled so far.
Imports Microsoft.Office.Interop
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleSalary_HP()
        On Error GoTo FIL
        Dim dtTmp As New DataTable
        Dim intSalEmployerId As Int16 = 0
        Dim dblProfTax As Double = 0.0
        ' Every query here is built by concatenating the assessee number and year; strsql is
        ' shared state that is overwritten before each GetTable call.
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTmp = Connect.GetTable(strsql)
        If dtTmp.Rows.Count > 0 Then
            For intSalLoopCnt As Integer = 0 To dtTmp.Rows.Count - 1
                ' Rows are added when the index reaches RowCount - 1, so the sheet always keeps
                ' one blank row after the last filled one. For example, with RowCount 3, index 2
                ' grows it to 4.
                If intSalLoopCnt >= sprSalary_Sheet1.RowCount - 1 Then
                    sprSalary_Sheet1.RowCount += 1
                End If
                sprSalary_Sheet1.Cells(intSalLoopCnt, 0).Text = dtTmp.Rows(intSalLoopCnt).Item("EmployerName").ToString
                ' EmployerId from the salary row is quoted here as text, while the SalMain path
                ' below compares it unquoted.
                strsql = "Select * FROM EmployerDetails WHERE EmpId='" & dtTmp.Rows(intSalLoopCnt).Item("EmployerId").ToString & "'"
                Dim dtEmployerDetail As New DataTable
                dtEmployerDetail.Clear()
                dtEmployerDetail = Connect.GetTable(strsql)
                If dtEmployerDetail.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(intSalLoopCnt, 1).Text = dtEmployerDetail.Rows(0).Item("PAN").ToString
                    sprSalary_Sheet1.Cells(intSalLoopCnt, 2).Text = dtEmployerDetail.Rows(0).Item("EmpAddress").ToString
                    sprSalary_Sheet1.Cells(intSalLoopCnt, 3).Text = dtEmployerDetail.Rows(0).Item("EmpCity").ToString
                    sprSalary_Sheet1.Cells(intSalLoopCnt, 4).Text = dtEmployerDetail.Rows(0).Item("EmpState").ToString
                    sprSalary_Sheet1.Cells(intSalLoopCnt, 5).Text = dtEmployerDetail.Rows(0).Item("PIN").ToString
                End If
                ' Column 6 is taxable salary: SalaryProvision minus AllowanceExempt, with Val
                ' turning non-numeric text into 0. For example, 500000 and 20000 give 480000.
                sprSalary_Sheet1.Cells(intSalLoopCnt, 6).Text = Val(dtTmp.Rows(intSalLoopCnt)("SalaryProvision").ToString()) - Val(dtTmp.Rows(intSalLoopCnt)("AllowanceExempt").ToString())
                dblProfTax = Val(dtTmp.Rows(intSalLoopCnt).Item("ProfTax").ToString)
                ' The allowance rows are matched on the salary row's position plus one, not on the
                ' EmployerId read above, so the first SalaryForm16 row reads allowances with
                ' EmployerId 1.
                strsql = "Select * FROM SalAllow10 WHERE EmployerId=" & (intSalLoopCnt + 1).ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                dtEmployerDetail.Clear()
                dtEmployerDetail = Connect.GetTable(strsql)
                For intAllowLoopCnt As Integer = 0 To dtEmployerDetail.Rows.Count - 1
                    ' Allowances are bucketed by upper-cased description into columns 7, 8 and 9,
                    ' with everything unmatched going to 10. Each amount is added to the cell's
                    ' current value, so several rows in one bucket accumulate.
                    Select Case UCase(dtEmployerDetail.Rows(intAllowLoopCnt).Item("AllowDesc"))
                        Case "TRANSPORT ALLOWANCE", "TRAVEL CONCESSION/ASSISTANCE RECEIVED [(SEC. 10(5)]"
                            sprSalary_Sheet1.Cells(intSalLoopCnt, 7).Text = Val(sprSalary_Sheet1.Cells(intSalLoopCnt, 7).Value) + Val(dtEmployerDetail.Rows(intAllowLoopCnt).Item("AllowAmount").ToString)
                        Case "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE"
                            sprSalary_Sheet1.Cells(intSalLoopCnt, 8).Text = Val(sprSalary_Sheet1.Cells(intSalLoopCnt, 8).Value) + Val(dtEmployerDetail.Rows(intAllowLoopCnt).Item("AllowAmount").ToString)
                        Case "HOUSE RENT ALLOWANCE", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT [(SEC. 10(13A)]"
                            sprSalary_Sheet1.Cells(intSalLoopCnt, 9).Text = Val(sprSalary_Sheet1.Cells(intSalLoopCnt, 9).Value) + Val(dtEmployerDetail.Rows(intAllowLoopCnt).Item("AllowAmount").ToString)
                        Case Else
                            sprSalary_Sheet1.Cells(intSalLoopCnt, 10).Text = Val(sprSalary_Sheet1.Cells(intSalLoopCnt, 10).Value) + Val(dtEmployerDetail.Rows(intAllowLoopCnt).Item("AllowAmount").ToString)
                    End Select
                Next
                ' Columns 12 to 14 hold perquisites, profits in lieu of salary, and professional
                ' tax plus entertainment allowance.
                sprSalary_Sheet1.Cells(intSalLoopCnt, 12).Text = dtTmp.Rows(intSalLoopCnt).Item("ValuePerk").ToString
                sprSalary_Sheet1.Cells(intSalLoopCnt, 13).Text = dtTmp.Rows(intSalLoopCnt).Item("ProfitLieo").ToString
                sprSalary_Sheet1.Cells(intSalLoopCnt, 14).Text = dblProfTax + Val(dtTmp.Rows(intSalLoopCnt).Item("EntertainmentAllow").ToString)
            Next
        Else
            ' Fallback source: SalMain carries no allowance breakdown, so each DBNull field is
            ' read as 0 or an empty string.
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtTmp = Connect.GetTable(strsql)
            If dtTmp.Rows.Count > 0 Then
                For intSalLoopCnt As Integer = 0 To dtTmp.Rows.Count - 1
                    If intSalLoopCnt >= sprSalary_Sheet1.RowCount - 1 Then
                        sprSalary_Sheet1.RowCount += 1
                    End If
                    ' A null EmployerId becomes 0, which then looks up EmpId 0 in EmployerDetails.
                    intSalEmployerId = IIf(IsDBNull(dtTmp.Rows(intSalLoopCnt).Item("EmployerId")) = True, 0, dtTmp.Rows(intSalLoopCnt).Item("EmployerId").ToString)
                    strsql = "Select * FROM EmployerDetails WHERE EmpId=" & intSalEmployerId.ToString & ""
                    Dim dtEmployerDetail As New DataTable
                    dtEmployerDetail.Clear()
                    dtEmployerDetail = Connect.GetTable(strsql)
                    If dtEmployerDetail.Rows.Count > 0 Then
                        ' In this path the employer name comes from EmployerDetails rather than
                        ' the salary row, so column 0 stays empty when no employer record is
                        ' found.
                        sprSalary_Sheet1.Cells(intSalLoopCnt, 0).Text = IIf(IsDBNull(dtEmployerDetail.Rows(0).Item("EmpName")) = True, "", dtEmployerDetail.Rows(0).Item("EmpName").ToString)
                        sprSalary_Sheet1.Cells(intSalLoopCnt, 1).Text = IIf(IsDBNull(dtEmployerDetail.Rows(0).Item("PAN")) = True, "", dtEmployerDetail.Rows(0).Item("PAN").ToString)
                        sprSalary_Sheet1.Cells(intSalLoopCnt, 2).Text = IIf(IsDBNull(dtEmployerDetail.Rows(0).Item("EmpAddress")) = True, "", dtEmployerDetail.Rows(0).Item("EmpAddress").ToString)
                        sprSalary_Sheet1.Cells(intSalLoopCnt, 3).Text = IIf(IsDBNull(dtEmployerDetail.Rows(0).Item("EmpCity")) = True, "", dtEmployerDetail.Rows(0).Item("EmpCity").ToString)
                        sprSalary_Sheet1.Cells(intSalLoopCnt, 4).Text = IIf(IsDBNull(dtEmployerDetail.Rows(0).Item("EmpState")) = True, "", dtEmployerDetail.Rows(0).Item("EmpState").ToString)
                        sprSalary_Sheet1.Cells(intSalLoopCnt, 5).Text = IIf(IsDBNull(dtEmployerDetail.Rows(0).Item("PIN")) = True, "", dtEmployerDetail.Rows(0).Item("PIN").ToString)
                    End If
                    Dim dblGrossSalary As Double = IIf(IsDBNull(dtTmp.Rows(intSalLoopCnt).Item("BasicAndAllo")) = True, 0, dtTmp.Rows(intSalLoopCnt).Item("BasicAndAllo"))
                    Dim dblSalaryExempt As Double = IIf(IsDBNull(dtTmp.Rows(intSalLoopCnt).Item("AllowanceExempt")) = True, 0, dtTmp.Rows(intSalLoopCnt).Item("AllowanceExempt"))
                    dblProfTax = IIf(IsDBNull(dtTmp.Rows(intSalLoopCnt).Item("ProfTax")) = True, 0, dtTmp.Rows(intSalLoopCnt).Item("ProfTax"))
                    Dim dblPerquisite As Double = IIf(IsDBNull(dtTmp.Rows(intSalLoopCnt).Item("Perquisite")) = True, 0, dtTmp.Rows(intSalLoopCnt).Item("Perquisite"))
                    Dim dblEntAllow As Double = IIf(IsDBNull(dtTmp.Rows(intSalLoopCnt).Item("EntAllowances")) = True, 0, dtTmp.Rows(intSalLoopCnt).Item("EntAllowances").ToString)
                    ' Column 6 is again gross minus exempt, and the whole exempt amount lands in
                    ' column 10 because SalMain has no per-allowance split.
                    sprSalary_Sheet1.Cells(intSalLoopCnt, 6).Value = dblGrossSalary - dblSalaryExempt
                    sprSalary_Sheet1.Cells(intSalLoopCnt, 10).Value = dblSalaryExempt
                    sprSalary_Sheet1.Cells(intSalLoopCnt, 12).Text = dblPerquisite
                    sprSalary_Sheet1.Cells(intSalLoopCnt, 14).Text = dblProfTax + dblEntAllow
                Next
            End If
        End If
        ' Raises the salary sheet's change handler as though cell (0,0) had been edited, so
        ' whatever it derives from the filled cells runs once after loading.
        sprSalary_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSalary), 0, 0))

        Dim dtTmpHP As DataTable = New DataTable
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        dtTmpHP.Clear()
        Dim strHP As String
        ' strHP is the multiplier for let-out value and municipal tax. It starts at 1 and is
        ' reassigned only for let-out rows, so its value carries over to later properties in the
        ' loop.
        strHP = 1
        dtTmpHP = Connect.GetTable(strsql)
        ' Clearing starts at column 1 so column 0 is kept; each property occupies column index +
        ' 1.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)
        If dtTmpHP.Rows.Count > 0 Then
            For intLoopCnt As Integer = 0 To dtTmpHP.Rows.Count - 1
                ' Called before writing property n into column n + 1 once that column is at or
                ' beyond the sheet's current ColumnCount.
                If intLoopCnt + 1 >= sprHouseProperty_Sheet1.ColumnCount Then
                    HPAdvanceNext()
                End If
                Dim dblAnnualLatableValue As Double = 0
                Dim drTmp As DataRow = dtTmpHP.Rows(intLoopCnt)
                sprHouseProperty_Sheet1.Cells(0, intLoopCnt + 1).Text = IIf(IsDBNull(drTmp.Item("Address")) = True, "", drTmp.Item("Address"))
                sprHouseProperty_Sheet1.Cells(1, intLoopCnt + 1).Text = IIf(IsDBNull(drTmp.Item("City")) = True, "", drTmp.Item("City"))
                sprHouseProperty_Sheet1.Cells(2, intLoopCnt + 1).Text = IIf(IsDBNull(drTmp.Item("State")) = True, "", drTmp.Item("State"))
                sprHouseProperty_Sheet1.Cells(3, intLoopCnt + 1).Text = IIf(IsDBNull(drTmp.Item("Pin")) = True, "", drTmp.Item("Pin"))
                sprHouseProperty_Sheet1.Cells(4, intLoopCnt + 1).Value = IIf(IsDBNull(drTmp.Item("IsPropertyCoOwned")) = True, False, drTmp.Item("IsPropertyCoOwned"))
                ' The share may be stored with a percent sign, which is stripped and turned into a
                ' fraction. For example, "50%" becomes 0.5.
                Dim strPercent As String = IIf(IsDBNull(drTmp.Item("YourPercentage")) = True, 0, drTmp.Item("YourPercentage"))
                strPercent = strPercent.Replace("%", "").Trim()
                sprHouseProperty_Sheet1.Cells(5, intLoopCnt + 1).Value = Val(strPercent) / 100
                ' A property that is not co-owned, or has no co-owned value, is treated as fully
                ' owned with share 1.
                If sprHouseProperty_Sheet1.Cells(4, intLoopCnt + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, intLoopCnt + 1).Value = "" Then
                    sprHouseProperty_Sheet1.Cells(5, intLoopCnt + 1).Value = 1
                End If
                ' Let-out takes precedence over self-occupied. Only a self-occupied row whose
                ' DeemedTobeLetout text matches exactly is shown as deemed let out, and a row with
                ' neither percentage leaves row 6 blank.
                If IIf(IsDBNull("PercentLetOut") = True, 0, Val(drTmp.Item("PercentLetOut"))) > 0 Then
                    strHP = IIf(IsDBNull("PercentLetOut") = True, 0, Val(drTmp.Item("PercentLetOut").ToString()))
                    sprHouseProperty_Sheet1.Cells(6, intLoopCnt + 1).Text = "Let Out"
                ElseIf IIf(IsDBNull("PercentSO") = True, 0, Val(drTmp.Item("PercentSO"))) > 0 Then
                    If drTmp.Item("DeemedTobeLetout").ToString() = "Deemed to be let out" Then
                        sprHouseProperty_Sheet1.Cells(6, intLoopCnt + 1).Text = "Deemed let out"
                    Else
                        sprHouseProperty_Sheet1.Cells(6, intLoopCnt + 1).Text = "Self-Occupied"
                    End If
                End If
                ' Row 9 starts as rent received and is replaced below only when the annual letable
                ' value is higher.
                sprHouseProperty_Sheet1.Cells(9, intLoopCnt + 1).Value = IIf(IsDBNull(drTmp.Item("RentReceived")) = True, "", drTmp.Item("RentReceived").ToString)
                dblAnnualLatableValue = IIf(IsDBNull(drTmp.Item("AnnualLatableValue")) = True, 0, drTmp.Item("AnnualLatableValue").ToString)
                ' Worked case with strHP 1: letable value 120000 against rent 100000 passes the
                ' test, stays 120000 after the multiply, and overwrites row 9. A strHP of 0 is
                ' treated as 1 here.
                If dblAnnualLatableValue > Val(sprHouseProperty_Sheet1.Cells(9, intLoopCnt + 1).Value) Then
                    dblAnnualLatableValue *= IIf(Val(strHP) = 0, 1, Val(strHP))
                    If Val(sprHouseProperty_Sheet1.Cells(9, intLoopCnt + 1).Value) < dblAnnualLatableValue Then
                        sprHouseProperty_Sheet1.Cells(9, intLoopCnt + 1).Value = dblAnnualLatableValue
                    End If
                End If
                ' Municipal tax is scaled by the same strHP and rounded, but without the zero
                ' guard used above, so a strHP of 0 yields 0. For example, 5000 times 1 gives
                ' 5000.
                sprHouseProperty_Sheet1.Cells(11, intLoopCnt + 1).Value = Math.Round(IIf(IsDBNull(drTmp.Item("MunicipalTax")) = True, 0, Val(drTmp.Item("MunicipalTax").ToString)) * Val(strHP))
                sprHouseProperty_Sheet1.Cells(16, intLoopCnt + 1).Value = IIf(IsDBNull(drTmp.Item("TotalDeduction")) = True, "", drTmp.Item("TotalDeduction"))
                ' Recalculates this property's column once all its inputs are written; it must run
                ' after the cells above are filled.
                HPCalculation(intLoopCnt + 1)
            Next
            ' Raises the property sheet's change handler once at (0,1), after all columns are
            ' loaded.
            sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If
        ' Only co-owner rows with a positive HPNo are loaded; each keeps the HPNo that links it to
        ' a property column.
        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'and HPNo>0"
        dtTmpHP.Clear()
        dtTmpHP = Connect.GetTable(strsql)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)
        If dtTmpHP.Rows.Count > 0 Then
            For intLoopCnt As Integer = 0 To dtTmpHP.Rows.Count - 1
                ' Unlike the salary sheet, this sheet grows only when the index equals RowCount,
                ' so no spare blank row is kept.
                If intLoopCnt >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                End If
                Dim drTmp As DataRow = dtTmpHP.Rows(intLoopCnt)
                sprITR2CoOwnerProp_Sheet1.Cells(intLoopCnt, 0).Text = IIf(IsDBNull(drTmp.Item("HPNo")) = True, "", drTmp.Item("HPNo"))
                sprITR2CoOwnerProp_Sheet1.Cells(intLoopCnt, 1).Text = IIf(IsDBNull(drTmp.Item("NameOfCowner")) = True, "", drTmp.Item("NameOfCowner"))
                sprITR2CoOwnerProp_Sheet1.Cells(intLoopCnt, 2).Text = IIf(IsDBNull(drTmp.Item("PANOfCowner")) = True, "", drTmp.Item("PANOfCowner"))
                Dim strPercent As String = IIf(IsDBNull(drTmp.Item("SharePercent")) = True, 0, drTmp.Item("SharePercent"))
                strPercent = strPercent.Replace("%", "").Trim()
                ' The co-owner share is converted to a fraction the same way as the owner's share
                ' above.
                sprITR2CoOwnerProp_Sheet1.Cells(intLoopCnt, 3).Text = Val(strPercent) / 100
            Next
        End If


        ' AssesseeNo is compared as quoted text in this query, unlike the numeric comparisons
        ' elsewhere.
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        dtTmpHP.Clear()
        dtTmpHP = Connect.GetTable(strsql)
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)
        If dtTmpHP.Rows.Count > 0 Then
            For intLoopCnt As Integer = 0 To dtTmpHP.Rows.Count - 1
                If intLoopCnt >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                Dim drTmp As DataRow = dtTmpHP.Rows(intLoopCnt)
                sprTenantDetails_Sheet1.Cells(intLoopCnt, 0).Text = IIf(IsDBNull(drTmp.Item("HPNo")) = True, "", drTmp.Item("HPNo"))
                sprTenantDetails_Sheet1.Cells(intLoopCnt, 1).Text = IIf(IsDBNull(drTmp.Item("NameOfTenant")) = True, "", drTmp.Item("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(intLoopCnt, 2).Text = IIf(IsDBNull(drTmp.Item("PANOfTenant")) = True, "", drTmp.Item("PANOfTenant"))
            Next
        End If
        ' dt1 is a form-level table; only the first HPOtherDetail row fills the two rent boxes,
        ' and with no row the boxes keep their existing text.
        strsql = "Select UnrealisedRent,ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            txtRentEarlierYear.Text = dt1.Rows(0).Item("UnrealisedRent").ToString
            txtArrearsOfRent.Text = dt1.Rows(0).Item("ArrearsRent").ToString
        End If
ExitFIL:
        Exit Sub
' Logs under the given label, reports, then resumes at ExitFIL so the procedure ends without
' rethrowing; grids filled before the error keep their data.
FIL:    ClsError.LogError("frmITR2 - FillScheduleSalary") : ClsError.ReportErrors()
        Resume ExitFIL
    End Sub
End Class
