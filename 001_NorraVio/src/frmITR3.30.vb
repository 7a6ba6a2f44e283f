' Loads one assessee's salary, house-property, co-owner, tenant and arrears-of-rent data for the
' year in strAY from the database into the form's spread sheets. Salary rows come from
' SalaryForm16 when it has any, otherwise from SalMain, and each employer row is filled in from
' EmployerDetails. Every query shares the strsql field and reads through GetTable. Once each
' sheet's raw cells are set, the code fires the sheet's change handlers, and HPCalculation for
' each property column, so totals are worked out only from filled data.
Option Explicit On
Imports System.Data.OleDb
Imports System.Data
Imports FarPoint.Win.Spread
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the salary sheet (one row per employer), the other-allowance detail sheet, the
    ''' house-property sheet (one column per property) and the co-owner and tenant sheets, then
    ''' reads arrears of rent into its text box.
    ''' </summary>
    Private Sub FillScheduleSalary_HP()
        Dim intHP As Long
        Dim dtTemp As New DataTable
        Dim dblProfitLieu As Double = 0
        ' Next free row in sprOtherAllowanceDetails, counting from zero and shared by every
        ' employer, so each employer's detail rows follow the previous one's; that sheet's
        ' RowCount grows by one each time ind is used.
        Dim ind As Short
        Dim dblNew As Double
        Dim dblBasicSalary As Double
        Dim dblAllow As Double
        Dim dtdet As DataTable

        ' SalMain is read only when this query finds no rows, so the two salary sources are never
        ' merged.
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTemp = GetTable(strsql)
        If dtTemp.Rows.Count > 0 Then
            For i As Integer = 0 To dtTemp.Rows.Count - 1
                ' Keeps one spare row past the last filled one; with RowCount 1, row 0 gives 0 >=
                ' 0 and RowCount becomes 2.
                If i >= sprSalary_Sheet1.RowCount - 1 Then
                    sprSalary_Sheet1.RowCount += 1
                End If
                sprSalary_Sheet1.Cells(i, 0).Text = dtTemp.Rows(i)("EmployerName").ToString

                Dim dtPerquisite As DataTable
                strsql = "Select * FROM EmployerDetails WHERE EmpId='" & dtTemp.Rows(i)("EmployerId").ToString & "'"
                dtPerquisite = New DataTable
                dtPerquisite.Clear()
                dtPerquisite = GetTable(strsql)
                If dtPerquisite.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(i, 1).Text = dtPerquisite.Rows(0)("PAN").ToString
                    sprSalary_Sheet1.Cells(i, 2).Text = dtPerquisite.Rows(0)("EmpAddress").ToString
                    sprSalary_Sheet1.Cells(i, 3).Text = dtPerquisite.Rows(0)("EmpCity").ToString
                    sprSalary_Sheet1.Cells(i, 4).Text = dtPerquisite.Rows(0)("EmpState").ToString
                    sprSalary_Sheet1.Cells(i, 5).Text = dtPerquisite.Rows(0)("PIN").ToString
                End If
                ' Column 6 is salary net of exempt allowance: SalaryProvision 500000 less
                ' AllowanceExempt 20000 gives 480000. Val turns a blank into 0.
                sprSalary_Sheet1.Cells(i, 6).Text = Val(dtTemp.Rows(i)("SalaryProvision").ToString) - Val(dtTemp.Rows(i)("AllowanceExempt").ToString)
                ' Held until column 14 is written, where professional tax is added to the
                ' entertainment allowance.
                dblProfitLieu = Val(dtTemp.Rows(i)("ProfTax").ToString)
                ' Allowances are matched on the employer's 1-based position in the SalaryForm16
                ' result, not on its EmployerId, so they depend on the order of rows that query
                ' returns.
                strsql = "Select * FROM SalAllow10 WHERE EmployerId=" & (i + 1).ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                dtPerquisite.Clear()
                dtPerquisite = GetTable(strsql)
                For m As Integer = 0 To dtPerquisite.Rows.Count - 1
                    With dtPerquisite.Rows(m)
                        ' UCase makes the match case-insensitive. Amounts go to column 7 for
                        ' transport and travel, 8 for tax paid on perquisites, 9 for house rent,
                        ' and 10 for anything else. Each cell adds to its current value, so
                        ' several rows of one kind sum together.
                        Select Case UCase(.Item("AllowDesc"))
                            Case "TRANSPORT ALLOWANCE", "TRAVEL CONCESSION/ASSISTANCE RECEIVED [(SEC. 10(5)]", "SEC 10(5)-LEAVE TRAVEL ALLOWANCE"
                                sprSalary_Sheet1.Cells(i, 7).Text = Val(sprSalary_Sheet1.Cells(i, 7).Value) + Val(dtPerquisite.Rows(m)("AllowAmount").ToString)
                            Case "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE", "SEC 10(10CC) TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE"
                                sprSalary_Sheet1.Cells(i, 8).Text = Val(sprSalary_Sheet1.Cells(i, 8).Value) + Val(dtPerquisite.Rows(m)("AllowAmount").ToString)
                            Case "HOUSE RENT ALLOWANCE", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT", "SEC 10(13A)-HOUSE RENT ALLOWANCE"
                                sprSalary_Sheet1.Cells(i, 9).Text = Val(sprSalary_Sheet1.Cells(i, 9).Value) + Val(dtPerquisite.Rows(m)("AllowAmount").ToString)
                            Case Else
                                sprSalary_Sheet1.Cells(i, 10).Text = Val(sprSalary_Sheet1.Cells(i, 10).Value) + Val(dtPerquisite.Rows(m)("AllowAmount").ToString)
                                ' Only allowances in the Case Else branch also get a line in the
                                ' detail sheet.
                                sprOtherAllowanceDetails_Sheet1.RowCount += 1
                                ' Unlike the Select Case, this test is case-sensitive. A
                                ' description starting with "Sec" goes into column 1 as it stands.
                                ' Any other is coded "OTH" there, with its own text moved to
                                ' column 3.
                                If dtPerquisite.Rows(m)("AllowDesc").ToString.StartsWith("Sec") Then
                                    ' Column 0 links the detail line to its employer by the same
                                    ' 1-based position used in the SalAllow10 query.
                                    sprOtherAllowanceDetails_Sheet1.Cells(ind, 0).Text = (i + 1)
                                    sprOtherAllowanceDetails_Sheet1.Cells(ind, 1).Text = dtPerquisite.Rows(m)("AllowDesc").ToString
                                    sprOtherAllowanceDetails_Sheet1.Cells(ind, 3).Text = ""
                                    sprOtherAllowanceDetails_Sheet1.Cells(ind, 2).Value = Val(dtPerquisite.Rows(m)("AllowAmount").ToString)
                                Else
                                    sprOtherAllowanceDetails_Sheet1.Cells(ind, 0).Text = (i + 1)
                                    sprOtherAllowanceDetails_Sheet1.Cells(ind, 1).Value = "OTH"
                                    sprOtherAllowanceDetails_Sheet1.Cells(ind, 3).Text = dtPerquisite.Rows(m)("AllowDesc").ToString
                                    sprOtherAllowanceDetails_Sheet1.Cells(ind, 2).Value = Val(dtPerquisite.Rows(m)("AllowAmount").ToString)
                                End If
                                ind += 1
                        End Select
                    End With
                Next

                ' Columns 12–14 take perquisite value, profit in lieu, and professional tax plus
                ' entertainment allowance (2500 + 5000 gives 7500).
                sprSalary_Sheet1.Cells(i, 12).Text = Val(dtTemp.Rows(i)("ValuePerk").ToString)
                sprSalary_Sheet1.Cells(i, 13).Text = Val(dtTemp.Rows(i)("ProfitLieo").ToString)
                sprSalary_Sheet1.Cells(i, 14).Text = dblProfitLieu + Val(Val(dtTemp.Rows(i)("EntertainmentAllow").ToString))
            Next
        Else
            ' Fallback source: one SalMain row per employer, with exempt allowance held as a
            ' single lump sum.
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtTemp = GetTable(strsql)
            If dtTemp.Rows.Count > 0 Then
                For i As Integer = 0 To dtTemp.Rows.Count - 1
                    If i >= sprSalary_Sheet1.RowCount - 1 Then
                        sprSalary_Sheet1.RowCount += 1
                    End If
                    ' The employer id here is turned into a number and put into the query
                    ' unquoted, unlike the string match used in the Form16 branch.
                    intHP = Val(dtTemp.Rows(i)("EmployerId").ToString)

                    strsql = "Select * FROM EmployerDetails WHERE EmpId=" & intHP.ToString & ""
                    dtdet = New DataTable
                    dtdet = GetTable(strsql)
                    If dtdet.Rows.Count > 0 Then
                        sprSalary_Sheet1.Cells(i, 0).Text = dtdet.Rows(0)("EmpName").ToString
                        sprSalary_Sheet1.Cells(i, 1).Text = dtdet.Rows(0)("PAN").ToString
                        sprSalary_Sheet1.Cells(i, 2).Text = dtdet.Rows(0)("EmpAddress").ToString
                        sprSalary_Sheet1.Cells(i, 3).Text = dtdet.Rows(0)("EmpCity").ToString
                        sprSalary_Sheet1.Cells(i, 4).Text = dtdet.Rows(0)("EmpState").ToString
                        sprSalary_Sheet1.Cells(i, 5).Text = dtdet.Rows(0)("PIN").ToString
                    End If
                    dblBasicSalary = Val(dtTemp.Rows(i)("BasicAndAllo").ToString)
                    dblAllow = Val(dtTemp.Rows(i)("AllowanceExempt").ToString)
                    dblProfitLieu = Val(dtTemp.Rows(i)("ProfTax").ToString)

                    dblNew = Val(dtTemp.Rows(i)("Perquisite").ToString)
                    Dim EntAllowances As Double
                    EntAllowances = Val(dtTemp.Rows(i)("EntAllowances").ToString)

                    ' Column 6 gets basic-and-allowances less the exempt part, and column 10 gets
                    ' the exempt part itself, so the two add back to BasicAndAllo.
                    sprSalary_Sheet1.Cells(i, 6).Value = dblBasicSalary - dblAllow
                    sprSalary_Sheet1.Cells(i, 10).Value = dblAllow

                    ' A positive exempt amount becomes one "Any Other" detail line for this
                    ' employer. Zero or negative amounts add no line.
                    If dblAllow > 0 Then
                        sprOtherAllowanceDetails_Sheet1.RowCount += 1
                        sprOtherAllowanceDetails_Sheet1.Cells(ind, 0).Text = (i + 1)
                        sprOtherAllowanceDetails_Sheet1.Cells(ind, 1).Text = "Any Other"
                        sprOtherAllowanceDetails_Sheet1.Cells(ind, 2).Value = dblAllow
                        sprOtherAllowanceDetails_Sheet1.Cells(ind, 3).Text = "Others"
                        ind += 1
                    End If

                    ' Column 13 (profit in lieu) is not set in this branch.
                    sprSalary_Sheet1.Cells(i, 12).Text = dblNew
                    sprSalary_Sheet1.Cells(i, 14).Text = dblProfitLieu + EntAllowances
                Next
            End If
        End If
        ' A synthetic change at cell (0,0) makes the salary sheet's handler recompute its totals.
        ' It must come after every employer row is filled.
        sprSalary_Change(New Object, New ChangeEventArgs(New SpreadView(sprSalary), 0, 0))

        ' Passes Nothing for sender and event args, so the handler must not rely on either.
        Call sprOtherAllowanceDetails_Change(Nothing, Nothing)

        Dim strval As String
        Dim dtHPDetails As DataTable
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        ' strval works as a multiplier for rent, unrealised rent and municipal tax. It starts at 1
        ' and is set only for let-out property, and it is not reset per property. A later property
        ' that is not let out therefore keeps the last let-out percentage.
        strval = 1
        dtHPDetails = GetTable(strsql)

        ' Clears from column 1 onward, keeping column 0. Property n is written to column n + 1.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)
        If dtHPDetails.Rows.Count > 0 Then
            For incN As Integer = 0 To dtHPDetails.Rows.Count - 1
                ' HPAdvanceNext is called when the property's column would reach the current
                ' column count.
                If incN + 1 >= sprHouseProperty_Sheet1.ColumnCount Then HPAdvanceNext()
                Dim drHP As DataRow
                Dim NAVofHP As Double
                NAVofHP = 0
                drHP = dtHPDetails.Rows(incN)
                sprHouseProperty_Sheet1.Cells(0, incN + 1).Text = drHP("Address").ToString
                sprHouseProperty_Sheet1.Cells(1, incN + 1).Text = drHP("City").ToString
                sprHouseProperty_Sheet1.Cells(2, incN + 1).Text = drHP("State").ToString
                sprHouseProperty_Sheet1.Cells(3, incN + 1).Text = drHP("Pin").ToString
                sprHouseProperty_Sheet1.Cells(19, incN + 1).Text = dtHPDetails.Rows(incN)("CountryName").ToString
                sprHouseProperty_Sheet1.Cells(20, incN + 1).Text = dtHPDetails.Rows(incN)("ZipCode").ToString
                ' Row 4 holds the co-owned flag as text, and a NULL becomes False.
                sprHouseProperty_Sheet1.Cells(4, incN + 1).Value = IIf(IsDBNull(drHP("IsPropertyCoOwned")), False, drHP("IsPropertyCoOwned").ToString)

                Dim strPercentate As String = drHP("YourPercentage").ToString
                strPercentate = strPercentate.Replace("%", "").Trim()
                ' Row 5 stores the share as a fraction after any "%" sign is removed: "50%"
                ' becomes 0.5.
                sprHouseProperty_Sheet1.Cells(5, incN + 1).Value = Val(strPercentate) / 100

                ' Property that is not co-owned, or has no flag, is taken as fully owned (share
                ' 1), whatever percentage was stored.
                If sprHouseProperty_Sheet1.Cells(4, incN + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, incN + 1).Value = "" Then
                    sprHouseProperty_Sheet1.Cells(5, incN + 1).Value = 1
                End If

                ' A positive let-out percentage takes priority over a self-occupied one. If
                ' neither is positive, row 6 stays cleared.
                If Val(dtHPDetails.Rows(incN)("PercentLetOut").ToString) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, incN + 1).Text = "Let Out"
                    strval = Val(dtHPDetails.Rows(incN)("PercentLetOut").ToString)
                ElseIf Val(dtHPDetails.Rows(incN)("PercentSO").ToString) > 0 Then
                    If dtHPDetails.Rows(incN)("DeemedTobeLetout").ToString = "Deemed to be let out" Then
                        sprHouseProperty_Sheet1.Cells(6, incN + 1).Text = "Deemed let out"
                    Else
                        sprHouseProperty_Sheet1.Cells(6, incN + 1).Text = "Self-Occupied"
                    End If
                End If

                sprHouseProperty_Sheet1.Cells(9, incN + 1).Value = Val(drHP("RentReceived").ToString)

                ' Row 9 starts as rent received. If the annual lettable value is higher, it is
                ' scaled by strval (0 counts as 1) and replaces the rent when still larger. With
                ' ALV 120000, rent 100000 and strval 1, row 9 becomes 120000. With rent 150000 it
                ' stays 150000.
                NAVofHP = Val(drHP("AnnualLatableValue").ToString)
                If NAVofHP > Val(sprHouseProperty_Sheet1.Cells(9, incN + 1).Value) Then
                    NAVofHP *= IIf(Val(strval) = 0, 1, Val(strval))
                    If Val(sprHouseProperty_Sheet1.Cells(9, incN + 1).Value) < NAVofHP Then
                        sprHouseProperty_Sheet1.Cells(9, incN + 1).Value = NAVofHP
                    End If
                End If
                ' Unrealised rent and municipal tax are scaled by the same multiplier. Math.Round
                ' on a Double rounds halves to even, so 2.5 becomes 2.
                sprHouseProperty_Sheet1.Cells(10, incN + 1).Value = Math.Round(Val(dtHPDetails.Rows(incN)("UnRealizedRent").ToString) * IIf(Val(strval) = 0, 1, Val(strval)))
                sprHouseProperty_Sheet1.Cells(11, incN + 1).Value = Math.Round(Val(dtHPDetails.Rows(incN)("MunicipalTax").ToString) * IIf(Val(strval) = 0, 1, Val(strval)))

                sprHouseProperty_Sheet1.Cells(16, incN + 1).Value = Val(drHP("TotalDeduction").ToString)
                ' Recomputes this property's derived rows once all of its inputs are in place.
                HPCalculation(incN + 1)
            Next
            ' Fired once after all properties are loaded, at row 0, column 1, the first property
            ' column.
            sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))
        End If

        ' HPNo > 0 leaves out co-owner rows not tied to a property.
        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'and HPNo>0"
        dtHPDetails.Clear()
        dtHPDetails = GetTable(strsql)

        ' Unlike the property sheet, the co-owner sheet is cleared from column 0.
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)

        For incN As Integer = 0 To dtHPDetails.Rows.Count - 1
            If incN >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                sprITR2CoOwnerProp_Sheet1.RowCount += 1
            End If
            Dim drHP As DataRow
            drHP = dtHPDetails.Rows(incN)
            sprITR2CoOwnerProp_Sheet1.Cells(incN, 0).Text = IIf(IsDBNull(drHP("HPNo")), "", drHP("HPNo"))
            sprITR2CoOwnerProp_Sheet1.Cells(incN, 1).Text = IIf(IsDBNull(drHP("NameOfCowner")), "", drHP("NameOfCowner"))
            sprITR2CoOwnerProp_Sheet1.Cells(incN, 2).Text = IIf(IsDBNull(drHP("PANOfCowner")), "", drHP("PANOfCowner"))
            ' A NULL share becomes 0, which is kept as the string "0", so the stored share is 0.
            Dim strPercentate As String = IIf(IsDBNull(drHP("SharePercent")), 0, drHP("SharePercent"))
            strPercentate = strPercentate.Replace("%", "").Trim()
            ' The share is written as a fraction in text form, e.g. "25" becomes 0.25.
            sprITR2CoOwnerProp_Sheet1.Cells(incN, 3).Text = Val(strPercentate) / 100
        Next

        ' Tenant rows are listed in sheet order with their property number, name and PAN.
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtHPDetails.Clear()
        dtHPDetails = GetTable(strsql)

        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)

        If dtHPDetails.Rows.Count > 0 Then
            For incN As Integer = 0 To dtHPDetails.Rows.Count - 1
                If incN >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                Dim drHP As DataRow
                drHP = dtHPDetails.Rows(incN)
                sprTenantDetails_Sheet1.Cells(incN, 0).Text = IIf(IsDBNull(drHP("HPNo")), "", drHP("HPNo"))
                sprTenantDetails_Sheet1.Cells(incN, 1).Text = IIf(IsDBNull(drHP("NameOfTenant")), "", drHP("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(incN, 2).Text = IIf(IsDBNull(drHP("PANOfTenant")), "", drHP("PANOfTenant"))
            Next
        End If
        strsql = "Select ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Getsqlvalue fills the arrears text box straight from the single ArrearsRent value.
        txtArrearsOfRent.Text = Getsqlvalue(strsql, Nothing)
    End Sub

End Class
