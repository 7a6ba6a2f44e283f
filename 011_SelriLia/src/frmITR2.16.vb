' Fills two spreadsheet grids on the ITR-2 form with data from the database for the assessee and
' assessment year held in intAssesseeNo and strAY. FillScheduleSalary takes per-employer rows from
' SalaryForm16, or from SalMain when SalaryForm16 has none. It looks up each employer in
' EmployerDetails, writes amounts into fixed columns of sprSalary, and then invokes
' sprSalary_Change. FillScheduleSPI lists other persons' income and then appends nonzero relative
' amounts. Both methods quote text values through EscapeSqlText, and on any error they log it
' through ClsError and exit.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.SqlClient
Imports SelriLia.Support
Imports SelriLia.TPITRMod1
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win


Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one grid row per salary record. Columns 0-5 hold employer identity and address, 6
    ''' holds net salary, 7-10 hold allowance buckets, and 12-14 hold perquisites, profits and
    ''' deductions.
    ''' </summary>
    Private Sub FillScheduleSalary()
        On Error GoTo PROC_ERR

        Dim dtrSalary As New DataTable
        Dim shtEmpId As Short = 0
        Dim sngProfTax As Double = 0

        ' SalaryForm16 takes priority; SalMain is read only when this query returns no rows.
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & EscapeSqlText(strAY) & "'"
        dtrSalary = Connect.GetTable(strsql)
        If dtrSalary.Rows.Count > 0 Then
            For i = 0 To dtrSalary.Rows.Count - 1
                ' Grows the grid when i reaches RowCount-1, so a spare row always stays below the
                ' last filled one. With RowCount 5, i=4 triggers growth to 6.
                If i >= (sprSalary_Sheet1.RowCount - 1) Then
                    sprSalary_Sheet1.RowCount += 1
                End If
                sprSalary_Sheet1.Cells(i, 0).Text = dtrSalary.Rows(i)!EmployerName.ToString
                ' Employer details are optional. If no EmployerDetails row matches, columns 1-5
                ' keep whatever they already held.
                strsql = "Select * FROM EmployerDetails WHERE EmpId='" & EscapeSqlText(dtrSalary.Rows(i)!EmployerId.ToString) & "'"
                Dim dtrEmp As New DataTable
                dtrEmp.Clear()
                dtrEmp = Connect.GetTable(strsql)
                If dtrEmp.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(i, 1).Text = dtrEmp.Rows(0)!PAN.ToString
                    sprSalary_Sheet1.Cells(i, 2).Text = dtrEmp.Rows(0)!EmpAddress.ToString
                    sprSalary_Sheet1.Cells(i, 3).Text = dtrEmp.Rows(0)!EmpCity.ToString
                    sprSalary_Sheet1.Cells(i, 4).Text = dtrEmp.Rows(0)!EmpState.ToString
                    sprSalary_Sheet1.Cells(i, 5).Text = dtrEmp.Rows(0)!PIN.ToString
                End If
                ' Val turns blank or non-numeric text into 0. A provision of 500000 with 20000
                ' exempt writes 480000.
                sprSalary_Sheet1.Cells(i, 6).Text = Val(dtrSalary.Rows(i)!SalaryProvision.ToString) - Val(dtrSalary.Rows(i)!AllowanceExempt.ToString)

                sngProfTax = Val(dtrSalary.Rows(i)!ProfTax.ToString)

                ' Allowances are matched on EmployerId = i+1, which ties them to the salary row's
                ' position rather than to the EmployerId column used above.
                strsql = "Select * FROM SalAllow10 WHERE EmployerId=" & (i + 1).ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & EscapeSqlText(strAY) & "'"
                dtrEmp.Clear()
                dtrEmp = Connect.GetTable(strsql)
                For j = 0 To dtrEmp.Rows.Count - 1
                    ' The description is upper-cased before matching, so letter case in AllowDesc
                    ' does not matter. Any unlisted description lands in column 10.
                    Select Case UCase(dtrEmp.Rows(j)!AllowDesc)
                        ' Under Option Strict Off, adding the Double from Val to the AllowAmount
                        ' string performs numeric addition, so repeated rows accumulate. A cell
                        ' holding 1600 plus a row of 800 becomes 2400.
                        Case "TRANSPORT ALLOWANCE", "TRAVEL CONCESSION/ASSISTANCE RECEIVED [(SEC. 10(5)]" : sprSalary_Sheet1.Cells(i, 7).Text = Val(sprSalary_Sheet1.Cells(i, 7).Value) + dtrEmp.Rows(j)!AllowAmount.ToString
                        Case "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE", "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE [(SEC. 10(10CC)]" : sprSalary_Sheet1.Cells(i, 8).Text = Val(sprSalary_Sheet1.Cells(i, 8).Value) + dtrEmp.Rows(j)!AllowAmount.ToString
                        Case "HOUSE RENT ALLOWANCE", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT [(SEC. 10(13A)]" : sprSalary_Sheet1.Cells(i, 9).Text = Val(sprSalary_Sheet1.Cells(i, 9).Value) + dtrEmp.Rows(j)!AllowAmount.ToString
                        Case Else : sprSalary_Sheet1.Cells(i, 10).Text = Val(sprSalary_Sheet1.Cells(i, 10).Value) + dtrEmp.Rows(j)!AllowAmount.ToString
                    End Select
                Next
                sprSalary_Sheet1.Cells(i, 12).Text = dtrSalary.Rows(i)!ValuePerk.ToString
                sprSalary_Sheet1.Cells(i, 13).Text = dtrSalary.Rows(i)!ProfitLieo.ToString
                ' Column 14 combines professional tax with the entertainment allowance, for
                ' example 2500 + 5000 = 7500.
                sprSalary_Sheet1.Cells(i, 14).Text = sngProfTax + Val(dtrSalary.Rows(i)!EntertainmentAllow.ToString)
             Next
        Else
            ' The fallback source carries basic salary, exemption, perquisite and deduction
            ' amounts but no allowance breakdown, so columns 7-9 and 13 are not filled here.
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & EscapeSqlText(strAY) & "'"
            dtrSalary = Connect.GetTable(strsql)
            If dtrSalary.Rows.Count > 0 Then
                For i = 0 To dtrSalary.Rows.Count - 1
                    If i >= (sprSalary_Sheet1.RowCount - 1) Then
                        sprSalary_Sheet1.RowCount += 1
                    End If
                    ' EmployerId goes through Val into a Short and is used unquoted, so this
                    ' lookup compares numerically, unlike the quoted text lookup in the
                    ' SalaryForm16 branch.
                    shtEmpId = Val(dtrSalary.Rows(i)!EmployerId.ToString)
                    strsql = "Select * FROM EmployerDetails WHERE EmpId=" & shtEmpId.ToString & ""
                    Dim dtrEmp As New DataTable
                    dtrEmp.Clear()
                    dtrEmp = Connect.GetTable(strsql)
                    If dtrEmp.Rows.Count > 0 Then
                        sprSalary_Sheet1.Cells(i, 0).Text = dtrEmp.Rows(0)!EmpName.ToString
                        sprSalary_Sheet1.Cells(i, 1).Text = dtrEmp.Rows(0)!PAN.ToString
                        sprSalary_Sheet1.Cells(i, 2).Text = dtrEmp.Rows(0)!EmpAddress.ToString
                        sprSalary_Sheet1.Cells(i, 3).Text = dtrEmp.Rows(0)!EmpCity.ToString
                        sprSalary_Sheet1.Cells(i, 4).Text = dtrEmp.Rows(0)!EmpState.ToString
                        sprSalary_Sheet1.Cells(i, 5).Text = dtrEmp.Rows(0)!PIN.ToString
                    End If
                    Dim sngBasicAndAllo As Double
                    Dim sngAllowanceExem As Double
                    Dim sngPerquisite As Double
                    Dim sngEntAllowances As Double
                    sngBasicAndAllo = Val(dtrSalary.Rows(i)!BasicAndAllo.ToString)
                    sngAllowanceExem = Val(dtrSalary.Rows(i)!AllowanceExempt.ToString)
                    ' IIf maps DBNull to 0. Both branches are evaluated, but reading a DBNull
                    ' field does not throw.
                    sngProfTax = IIf(IsDBNull(dtrSalary.Rows(i)!ProfTax), 0, dtrSalary.Rows(i)!ProfTax)
                    sngPerquisite = IIf(IsDBNull(dtrSalary.Rows(i)!Perquisite), 0, dtrSalary.Rows(i)!Perquisite)
                    sngEntAllowances = IIf(IsDBNull(dtrSalary.Rows(i)!EntAllowances), 0, dtrSalary.Rows(i)!EntAllowances.ToString)
                    sprSalary_Sheet1.Cells(i, 6).Value = sngBasicAndAllo - sngAllowanceExem
                    ' The exempt amount moves to column 10 instead of being dropped, so column 6
                    ' plus column 10 equals BasicAndAllo.
                    sprSalary_Sheet1.Cells(i, 10).Value = sngAllowanceExem
                    sprSalary_Sheet1.Cells(i, 12).Text = sngPerquisite
                    sprSalary_Sheet1.Cells(i, 14).Text = sngProfTax + sngEntAllowances
                Next
            End If
        End If

        ' Runs the grid's change handler once after filling, as if cell (0,0) had changed, so
        ' whatever that handler derives from the new values is applied.
        sprSalary_Change(New Object, New ChangeEventArgs(New SpreadView(sprSalary), 0, 0))

PROC_EXIT:
        Exit Sub
' Rows already written before a failure stay in the grid. Resume PROC_EXIT clears the error and
' leaves through the normal exit.
PROC_ERR:
        ClsError.LogError("frmITR2 - " & "FillScheduleSalary")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' shtRows is the next free grid row and is shared by both queries, so relative amounts follow
    ''' directly after the other-person rows.
    ''' </summary>
    Private Sub FillScheduleSPI()
        On Error GoTo PROC_ERR
        Dim dtrPerson As New DataTable
        Dim shtRows As Short
        strsql = "Select * From OthPersonIncome Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & EscapeSqlText(strAY.ToString) & "'"
        dtrPerson = Connect.GetTable(strsql)
        For i = 0 To dtrPerson.Rows.Count - 1
            ' Unlike the salary grid, this grows only when shtRows reaches RowCount, so no spare
            ' row is kept.
            If shtRows >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            sprMinorIncome_Sheet1.Cells(shtRows, 0).Text = dtrPerson.Rows(i)!MinorName.ToString
            sprMinorIncome_Sheet1.Cells(shtRows, 1).Text = dtrPerson.Rows(i)!MinorPAN.ToString
            sprMinorIncome_Sheet1.Cells(shtRows, 2).Text = dtrPerson.Rows(i)!Relation.ToString
            sprMinorIncome_Sheet1.Cells(shtRows, 3).Text = dtrPerson.Rows(i)!NatureOfIncome.ToString
            sprMinorIncome_Sheet1.Cells(shtRows, 4).Value = Val(dtrPerson.Rows(i)!Income.ToString)
            ' Each income is reduced by 1500 and floored at zero: 4000 becomes 2500, and 1200
            ' becomes 0.
            If Val(sprMinorIncome_Sheet1.Cells(shtRows, 4).Value) > 1500 Then
                sprMinorIncome_Sheet1.Cells(shtRows, 4).Value = Val(sprMinorIncome_Sheet1.Cells(shtRows, 4).Value) - 1500
            Else
                sprMinorIncome_Sheet1.Cells(shtRows, 4).Value = 0
            End If
            shtRows += 1

        Next

        ' Only the first OthIncOfRelative row is used, and each of its three amounts fills only
        ' column 4.
        strsql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & EscapeSqlText(strAY.ToString) & "'"
        dtrPerson = New DataTable
        dtrPerson = Connect.GetTable(strsql)
        If dtrPerson.Rows.Count > 0 Then
            ' A row is added before each check even if the amount turns out to be zero, so blank
            ' trailing rows can remain. With SpouceIncome 0 and AssetToSpouce 5000, the 5000 lands
            ' in the row that the zero would otherwise have taken.
            If shtRows >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            If Not Val(dtrPerson.Rows(0)!SpouceIncome.ToString) = 0 Then
                sprMinorIncome_Sheet1.Cells(shtRows, 4).Value = Val(dtrPerson.Rows(0)!SpouceIncome.ToString)
                shtRows += 1
            End If
            If shtRows >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            If Not Val(dtrPerson.Rows(0)!AssetToSpouce.ToString) = 0 Then
                sprMinorIncome_Sheet1.Cells(shtRows, 4).Value = Val(dtrPerson.Rows(0)!AssetToSpouce.ToString)
                shtRows += 1
            End If
            If shtRows >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            If Not Val(dtrPerson.Rows(0)!AssetToSunsWife.ToString) = 0 Then
                sprMinorIncome_Sheet1.Cells(shtRows, 4).Value = Val(dtrPerson.Rows(0)!AssetToSunsWife.ToString)
                shtRows += 1
            End If
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        ClsError.LogError("frmITR2 - " & "FillScheduleSPI")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Doubles every apostrophe so a value such as a'b becomes a''b inside a quoted SQL literal.
    ''' Nothing becomes an empty string, so callers never fail on a missing strAY.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Return value.Replace("'", "''")
    End Function

End Class
