' Fills the salary and house-property schedules on this form from database tables for the current
' assessee and assessment year. Salary rows come from SalaryForm16 when it has rows, otherwise
' from SalMain, with employer details looked up per row. It then fills one house-property column
' per HPStandard row, followed by co-owners, tenants and two rent text boxes. Each sheet's change
' handler is invoked once after its fill. On any runtime error it logs, reports and stops, leaving
' whatever was already written in place.
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleSalary_HP()
        ' Any runtime error, including an Int16 overflow of an employer id, jumps to ErrPart and
        ' then leaves through ExitPart, so later sections are skipped.
        On Error GoTo ErrPart
        Dim dt7 As New DataTable
        Dim SalEmpno As Int16 = 0
        Dim ProfTexOfEmp As Double = 0
        ' SalMain is read only when this SalaryForm16 query returns no rows.
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt7 = Connect.GetTable(strsql)

        If dt7.Rows.Count > 0 Then
            For k = 0 To dt7.Rows.Count - 1
                ' A row is added when k reaches the last existing row, so one empty row always
                ' stays after the data: with RowCount 3, k = 2 adds a fourth row.
                If k >= sprSalary_Sheet1.RowCount - 1 Then
                    sprSalary_Sheet1.RowCount += 1
                End If
                sprSalary_Sheet1.Cells(k, 0).Text = dt7.Rows(k)("EmployerName").ToString
                strsql = "Select * FROM EmployerDetails WHERE EmpId='" & dt7.Rows(k)("EmployerId").ToString & "'"
                Dim dt8 As New DataTable
                dt8.Clear()
                dt8 = Connect.GetTable(strsql)
                If dt8.Rows.Count > 0 Then

                    sprSalary_Sheet1.Cells(k, 1).Text = dt8.Rows(0)("PAN").ToString
                    sprSalary_Sheet1.Cells(k, 2).Text = dt8.Rows(0)("EmpAddress").ToString
                    sprSalary_Sheet1.Cells(k, 3).Text = dt8.Rows(0)("EmpCity").ToString
                    sprSalary_Sheet1.Cells(k, 4).Text = dt8.Rows(0)("EmpState").ToString
                    sprSalary_Sheet1.Cells(k, 5).Text = dt8.Rows(0)("PIN").ToString
                End If
                ' Val turns a non-numeric or empty field into 0, so a missing exemption leaves the
                ' full provision: 500000 minus 20000 gives 480000.
                sprSalary_Sheet1.Cells(k, 6).Text = Val(dt7.Rows(k)("SalaryProvision").ToString) - Val(dt7.Rows(k)("AllowanceExempt").ToString)
                ProfTexOfEmp = Val(dt7.Rows(k)("ProfTax").ToString)
                ' Allowance rows are matched by position, k + 1, not by the EmployerId read from
                ' SalaryForm16.
                strsql = "Select * FROM SalAllow10 WHERE EmployerId=" & (k + 1).ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                dt8.Clear()
                dt8 = Connect.GetTable(strsql)
                For i = 0 To dt8.Rows.Count - 1
                    ' Descriptions are uppercased before matching, so case does not matter, but
                    ' any other wording falls into column 10.
                    Select Case UCase(dt8.Rows(i)("AllowDesc"))
                        Case "TRANSPORT ALLOWANCE", "TRAVEL CONCESSION/ASSISTANCE RECEIVED [(SEC. 10(5)]"
                            ' Each matching amount is added to what the cell already holds, so two
                            ' transport rows of 1600 and 800 put 2400 in column 7.
                            sprSalary_Sheet1.Cells(k, 7).Text = Val(sprSalary_Sheet1.Cells(k, 7).Value) + Val(dt8.Rows(i)("AllowAmount").ToString)
                        Case "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE"
                            sprSalary_Sheet1.Cells(k, 8).Text = Val(sprSalary_Sheet1.Cells(k, 8).Value) + Val(dt8.Rows(i)("AllowAmount").ToString)
                        Case "HOUSE RENT ALLOWANCE", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT [(SEC. 10(13A)]"
                            sprSalary_Sheet1.Cells(k, 9).Text = Val(sprSalary_Sheet1.Cells(k, 9).Value) + Val(dt8.Rows(i)("AllowAmount").ToString)
                        Case Else
                            sprSalary_Sheet1.Cells(k, 10).Text = Val(sprSalary_Sheet1.Cells(k, 10).Value) + Val(dt8.Rows(i)("AllowAmount").ToString)
                    End Select
                Next

                sprSalary_Sheet1.Cells(k, 12).Text = dt7.Rows(k)("ValuePerk").ToString
                sprSalary_Sheet1.Cells(k, 13).Text = dt7.Rows(k)("ProfitLieo").ToString
                ' Column 14 sums professional tax and the entertainment allowance: 2500 and 5000
                ' give 7500.
                sprSalary_Sheet1.Cells(k, 14).Text = ProfTexOfEmp + Val(dt7.Rows(k)("EntertainmentAllow").ToString)
            Next
        Else
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt7 = Connect.GetTable(strsql)
            If dt7.Rows.Count > 0 Then
                For k = 0 To dt7.Rows.Count - 1
                    If k >= sprSalary_Sheet1.RowCount - 1 Then
                        sprSalary_Sheet1.RowCount += 1
                    End If
                    ' Val yields a Double that is narrowed to Int16, so an id outside the Int16
                    ' range raises an overflow and ends the fill.
                    SalEmpno = Val(dt7.Rows(k)("EmployerId").ToString)
                    ' Here EmpId is compared as a number, while the SalaryForm16 branch compares
                    ' it as quoted text.
                    strsql = "Select * FROM EmployerDetails WHERE EmpId=" & SalEmpno.ToString & ""
                    Dim dtSalEmp As New DataTable
                    dtSalEmp.Clear()
                    dtSalEmp = Connect.GetTable(strsql)
                    If dtSalEmp.Rows.Count > 0 Then
                        ' Null fields become empty text instead of the text of DBNull.
                        sprSalary_Sheet1.Cells(k, 0).Text = IIf(IsDBNull(dtSalEmp.Rows(0)("EmpName")), "", dtSalEmp.Rows(0)("EmpName").ToString)
                        sprSalary_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(dtSalEmp.Rows(0)("PAN")), "", dtSalEmp.Rows(0)("PAN").ToString)
                        sprSalary_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(dtSalEmp.Rows(0)("EmpAddress")), "", dtSalEmp.Rows(0)("EmpAddress").ToString)
                        sprSalary_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(dtSalEmp.Rows(0)("EmpCity")), "", dtSalEmp.Rows(0)("EmpCity").ToString)
                        sprSalary_Sheet1.Cells(k, 4).Text = IIf(IsDBNull(dtSalEmp.Rows(0)("EmpState")), "", dtSalEmp.Rows(0)("EmpState").ToString)
                        sprSalary_Sheet1.Cells(k, 5).Text = IIf(IsDBNull(dtSalEmp.Rows(0)("PIN")), "", dtSalEmp.Rows(0)("PIN").ToString)
                    End If
                    Dim TotalSal As Double = Val(dt7.Rows(k)("BasicAndAllo").ToString)
                    Dim AllExem As Double = Val(dt7.Rows(k)("AllowanceExempt").ToString)
                    ProfTexOfEmp = Val(dt7.Rows(k)("ProfTax").ToString)
                    Dim ValuePerk As Double = Val(dt7.Rows(k)("Perquisite").ToString)
                    Dim profitLieo As Double = Val(dt7.Rows(k)("EntAllowances").ToString)
                    ' Only columns 6, 10, 12 and 14 are set in this branch: BasicAndAllo 600000
                    ' with AllowanceExempt 50000 gives 550000 here and 50000 in column 10.
                    sprSalary_Sheet1.Cells(k, 6).Value = TotalSal - AllExem
                    sprSalary_Sheet1.Cells(k, 10).Value = AllExem
                    sprSalary_Sheet1.Cells(k, 12).Text = ValuePerk
                    sprSalary_Sheet1.Cells(k, 14).Text = ProfTexOfEmp + profitLieo
                Next
            End If
        End If

        ' Runs the salary sheet's change handler once after all rows are written, passing a change
        ' at cell (0,0) built on a new view of sprSalary.
        sprSalary_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSalary), 0, 0))

        '.................HP.....................

        Dim dt3 As New DataTable
        Dim dRow3 As DataRow
        Dim AnnualLetable As Double
        Dim strHPCtr As String
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        dt3.Clear()
        ' Declared outside the loop, so a value set for one property carries over to later
        ' properties whose own PercentLetOut is not positive.
        Dim PercentLetOut As String = 1
        dt3 = Connect.GetTable(strsql)
        With sprHouseProperty_Sheet1
            ' Properties sit in columns from 1 on, with fields in rows; only cell data is cleared,
            ' and column 0 is not touched.
            .ClearRange(0, 1, .RowCount - 1, .ColumnCount - 1, True)
        End With
        If dt3.Rows.Count > 0 Then
            For i = 0 To dt3.Rows.Count - 1
                ' Property i goes into column i + 1, so HPAdvanceNext is called whenever that
                ' index is at or past ColumnCount.
                If i + 1 >= sprHouseProperty_Sheet1.ColumnCount Then
                    HPAdvanceNext()
                End If
                AnnualLetable = 0
                dRow3 = dt3.Rows(i)
                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = dRow3("Address").ToString
                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = dRow3("City").ToString
                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = dRow3("State").ToString
                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = dRow3("Pin").ToString
                sprHouseProperty_Sheet1.Cells(4, i + 1).Value = IIf(IsDBNull(dRow3("IsPropertyCoOwned")) = True, False, dRow3("IsPropertyCoOwned").ToString)
                Dim HPPer As String = dRow3("YourPercentage").ToString
                HPPer = HPPer.Replace("%", "").Trim
                ' A share stored as "50%" has the sign stripped, so the cell gets 0.5.
                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(HPPer) / 100
                ' A property not marked co-owned, or with a blank flag, always gets a full share
                ' of 1.
                If sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "" Then
                    sprHouseProperty_Sheet1.Cells(5, i + 1).Value = 1
                End If
                ' Let-out is checked first, so a row with both percentages positive is shown as
                ' "Let Out"; if neither is positive, row 6 stays cleared.
                If IIf(IsDBNull("PercentLetOut"), 0, Val(dRow3("PercentLetOut"))) > 0 Then
                    PercentLetOut = IIf(IsDBNull("PercentLetOut"), 0, Val(dRow3("PercentLetOut").ToString))
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let Out"
                ElseIf IIf(IsDBNull("PercentSO"), 0, Val(dRow3("PercentSO"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                End If
                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(IsDBNull(dRow3("RentReceived")) = True, "", dRow3("RentReceived").ToString)
                AnnualLetable = IIf(IsDBNull(dRow3("AnnualLatableValue")) = True, 0, dRow3("AnnualLatableValue").ToString)
                ' Row 9 ends up as the larger of rent received and the scaled letable value: with
                ' ALV 150000, rent 120000 and the default factor 1, row 9 becomes 150000; with
                ' rent 160000 it stays 160000.
                If AnnualLetable > Val(sprHouseProperty_Sheet1.Cells(9, i + 1).Value) Then
                    ' A PercentLetOut of 0 is treated as a factor of 1.
                    AnnualLetable = AnnualLetable * IIf(Val(PercentLetOut) = 0, 1, Val(PercentLetOut))
                    If Val(sprHouseProperty_Sheet1.Cells(9, i + 1).Value) < AnnualLetable Then
                        sprHouseProperty_Sheet1.Cells(9, i + 1).Value = AnnualLetable
                    End If
                End If

                ' Math.Round rounds halves to the even number, so 12345.5 becomes 12346 and
                ' 12344.5 becomes 12344.
                sprHouseProperty_Sheet1.Cells(11, i + 1).Value = Math.Round(IIf(IsDBNull(dRow3("MunicipalTax")) = True, 0, Val(dRow3("MunicipalTax").ToString)) * Val(PercentLetOut))
                sprHouseProperty_Sheet1.Cells(16, i + 1).Value = IIf(IsDBNull(dRow3("TotalDeduction")), "", dRow3("TotalDeduction"))

                ' Each property column is calculated as soon as its inputs are written.
                HPCalculation(i + 1)
            Next
            ' The change handler runs once, after all columns are filled, for cell (0,1).
            sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If

        ' Rows with HPNo of 0 or less are excluded.
        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'and HPNo>0"
        dt3.Clear()
        dt3 = Connect.GetTable(strsql)
        With sprITR2CoOwnerProp_Sheet1
            .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
        End With
        If dt3.Rows.Count > 0 Then
            For i = 0 To dt3.Rows.Count - 1
                ' Unlike the salary sheet, a row is added only when the index reaches RowCount, so
                ' no spare row is kept.
                If i >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                End If
                dRow3 = dt3.Rows(i)
                sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dRow3("HPNo")), "", dRow3("HPNo"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dRow3("NameOfCowner")), "", dRow3("NameOfCowner"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dRow3("PANOfCowner")), "", dRow3("PANOfCowner"))
                strHPCtr = IIf(IsDBNull(dRow3("SharePercent")), 0, dRow3("SharePercent"))
                strHPCtr = strHPCtr.Replace("%", "").Trim
                ' A null share becomes 0, and "25%" is written as 0.25.
                sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Text = Val(strHPCtr) / 100
            Next
        End If
        ' AssesseeNo is compared here as quoted text, unlike the other queries.
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt3.Clear()
        dt3 = Connect.GetTable(strsql)
        With sprTenantDetails_Sheet1
            .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
        End With
        If dt3.Rows.Count > 0 Then
            For HPRow As Integer = 0 To dt3.Rows.Count - 1
                If HPRow >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                dRow3 = dt3.Rows(HPRow)
                sprTenantDetails_Sheet1.Cells(HPRow, 0).Text = IIf(IsDBNull(dRow3("HPNo")), "", dRow3("HPNo"))
                sprTenantDetails_Sheet1.Cells(HPRow, 1).Text = IIf(IsDBNull(dRow3("NameOfTenant")), "", dRow3("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(HPRow, 2).Text = IIf(IsDBNull(dRow3("PANOfTenant")), "", dRow3("PANOfTenant"))
            Next

        End If
        strsql = "Select UnrealisedRent,ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' dt1 is declared outside this method, so this result stays in it after the method
        ' returns.
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Only the first matching row is used; with no row, both text boxes keep their current
            ' text.
            txtRentEarlierYear.Text = dt1.Rows(0)("UnrealisedRent").ToString
            txtArrearsOfRent.Text = dt1.Rows(0)("ArrearsRent").ToString
        End If

ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmITR416 - FillScheduleSalary")
        Call ClsError.ReportErrors()
        Resume ExitPart
    End Sub
End Class
