' Builds the statement of income for the current assessee and assessment year. STIncome reads 0/1
' flags from the first row of dtIncomeHead and runs the routine for each flagged income head. For
' each unflagged head it deletes that head's rows from the report table instead. It then reads
' display options, computes deductions under the chosen regime, computes tax with the routine for
' the year, and opens the preview. Shared fields carry this state between the routines.
Imports WindowsApplication1.Connect
Imports WindowsApplication1.BriteRexMain
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class clsSTIncome
    Public Shared Sec As Integer

    Public Shared dtReport As New DataTable
    Public Shared Line As String = 1
    Private Shared strEmployerName As String
    Private Shared blnShowInterestAgriWorking As Boolean
    Private Shared blnShowSlabRate As Boolean
    Private Shared strDueDate As String = ""
    Public Shared blnExport As Boolean = False
    Public Shared blnemail As Boolean = False
    Public Shared dblLTCG112A As Double = 0

    Public Shared Sub STIncome()

        ' The field is shared and outlives each call, so it is cleared here and set to True only
        ' when the option below says so.
        blnShowInterestAgriWorking = False


        ' With no income-head row, no head routine runs and nothing is deleted, but deductions,
        ' tax and preview still follow.
        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0)("Sal").ToString) = 1 Then
                STIncomeSalary()
            Else
                ' Salary is off, so the rows under sections 1, 102 and 101 for this assessee and
                ' year are removed.
                StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 1 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & StrAy & "';"
                RunSql(StrSql)
                StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 102 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & StrAy & "';"
                RunSql(StrSql)
                StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 101 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & StrAy & "';"
                RunSql(StrSql)
            End If

            If Val(dtIncomeHead.Rows(0)("HP").ToString) = 1 Then
                STIncomeHP()
            Else
                StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 2 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & StrAy & "';"
                RunSql(StrSql)
            End If

            If Val(dtIncomeHead.Rows(0)("OS").ToString) = 1 Then
                STIncomeOS()
            Else
                StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 5 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & StrAy & "';"
                RunSql(StrSql)
            End If

            If Val(dtIncomeHead.Rows(0)("CG").ToString) = 1 Then
                STIncomeCG()
            Else
                StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 4 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & StrAy & "';"
                RunSql(StrSql)
            End If
        End If

        If dtOption.Rows.Count > 0 Then
            ' An option missing from dtOption leaves the related flag unchanged.
            If dtOption.Select("KeyName = 'ShowInterestAgriWorking'").Length > 0 Then
                If dtOption.Select("KeyName = 'ShowInterestAgriWorking'")(0)("KeyValue") = True Then
                    blnShowInterestAgriWorking = True
                End If
            End If

            If dtOption.Select("KeyName = 'ShowSlabRate'").Length > 0 Then
                If dtOption.Select("KeyName = 'ShowSlabRate'")(0)("KeyValue") = True Then
                    blnShowSlabRate = True
                Else
                    blnShowSlabRate = False
                End If
            End If
        End If

        ' blnNewTaxRegime picks which deduction routine fills the report.
        If Not blnNewTaxRegime Then
            STIncomeDeduction()
        Else
            STDeductionNewRegime()
        End If

        ' This is a string comparison, which orders correctly only because the years are
        ' fixed-width, so "2024-25" takes the first branch and "2022-23" the second.
        If StrAy >= "2023-24" Then
            STTaxDetails2023()
        Else
            STTaxDetails()
        End If

        PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewStatementOfIncome)
    End Sub

End Class
