' Builds a statement of income for the current assessee and assessment year from shared state in
' BriteRexMain. STIncome reads the income-head flags and either runs each head's section builder
' or deletes that head's old report rows. It then loads display options, picks the deduction and
' tax-detail routines by regime and year, and previews the result through either a Word-to-PDF
' path or the direct preview. ShowHRACalculationOnSOI appends HRA working lines through AddRow.
' All state is held in shared fields, so the class holds one report's settings at a time.
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO.Rendering
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf

Partial Public Class clsSTIncome
    Public Shared Sec As Integer
    Public Shared dtReport As New DataTable
    ''' <summary>
    ''' Declared as String but initialised from the integer 1, so it starts as the text "1".
    ''' </summary>
    Public Shared Line As String = 1
    Private Shared strEmployerName As String
    ''' <summary>
    ''' These three flags are set from the option table in STIncome and read by the report builders.
    ''' </summary>
    Private Shared blnShowInterestAgriWorking As Boolean
    Private Shared blnShowSlabRate As Boolean
    Private Shared blnShowSurchargeCalc As Boolean
    Private Shared strDueDate As String = ""
    Public Shared blnExport As Boolean = False
    Public Shared blnemail As Boolean = False
    Public Shared dblLTCG112A As Double = 0

    Public Shared Sub STIncome()
        ' Reset on every run because the option block below can only set this flag to True. The
        ' other two flags are only changed when their key exists, so otherwise they keep the
        ' previous run's value.
        blnShowInterestAgriWorking = False
        ' With no income-head row, no section builder runs and no rows are deleted, but the
        ' deduction, tax and preview steps below still run.
        If BriteRexMain.dtIncomeHead.Rows.Count > 0 Then
            ' Val turns an empty or non-numeric flag into 0, so only a value of exactly 1 enables
            ' the head.
            If Val(BriteRexMain.dtIncomeHead.Rows(0)!Sal.ToString) = 1 Then
                STIncomeSalary()
            Else
                ' When the head is off, its section rows for this assessee and year are removed so
                ' rows from an earlier run do not appear in the statement.
                BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 1 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "';"
                Connect.RunSql(BriteRexMain.StrSql)
                BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 102 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "';"
                Connect.RunSql(BriteRexMain.StrSql)
                BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 101 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "';"
                Connect.RunSql(BriteRexMain.StrSql)
            End If
            If Val(BriteRexMain.dtIncomeHead.Rows(0)!HP.ToString) = 1 Then
                STIncomeHP()
            Else
                BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 2 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "';"
                Connect.RunSql(BriteRexMain.StrSql)
            End If
            If Val(BriteRexMain.dtIncomeHead.Rows(0)!OS.ToString) = 1 Then
                STIncomeOS()
            Else
                BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 5 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "';"
                Connect.RunSql(BriteRexMain.StrSql)
            End If
            If Val(BriteRexMain.dtIncomeHead.Rows(0)!CG.ToString) = 1 Then
                ' The year is compared as text, which orders correctly for the "YYYY-YY" form:
                ' "2024-25" < "2025-26" picks STIncomeCG.
                If BriteRexMain.strAY >= "2025-26" Then
                    STIncomeCGAY2025()
                Else
                    STIncomeCG()
                End If
            Else
                BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 4 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "';"
                Connect.RunSql(BriteRexMain.StrSql)
            End If
        End If
        If BriteRexMain.dtOption.Rows.Count > 0 Then
            If BriteRexMain.dtOption.Select("KeyName = 'ShowInterestAgriWorking'").Length > 0 Then
                ' Select is run again to fetch the first matching row, and its KeyValue is
                ' compared to True through late binding.
                If BriteRexMain.dtOption.Select("KeyName = 'ShowInterestAgriWorking'")(0)!KeyValue = True Then
                    blnShowInterestAgriWorking = True
                End If
            End If
            If BriteRexMain.dtOption.Select("KeyName = 'ShowSurchargeCalc'").Length > 0 Then
                If BriteRexMain.dtOption.Select("KeyName = 'ShowSurchargeCalc'")(0)!KeyValue = True Then
                    blnShowSurchargeCalc = True
                Else
                    blnShowSurchargeCalc = False
                End If
            End If
            If BriteRexMain.dtOption.Select("KeyName = 'ShowSlabRate'").Length > 0 Then
                If BriteRexMain.dtOption.Select("KeyName = 'ShowSlabRate'")(0)!KeyValue = True Then
                    blnShowSlabRate = True
                Else
                    blnShowSlabRate = False
                End If
            End If
        End If
        ' The old regime uses the standard deduction schedule and the new regime uses its own.
        If BriteRexMain.blnNewTaxRegime = False Then
            STIncomeDeduction()
        Else
            STDeductionNewRegime()
        End If
        ' The checks go from newest to oldest. For example, "2024-25" fails the first test, passes
        ' "2023-24" and uses STTaxDetails2023.
        If BriteRexMain.strAY >= "2025-26" Then
            STTaxDetailsFromAY2025()
        ElseIf BriteRexMain.strAY >= "2023-24" Then
            STTaxDetails2023()
        Else
            STTaxDetails()
        End If
        ' The setting is compared as the text "True", not as a Boolean.
        If BriteRexMain.blnExpSOIMsg = "True" Then
            PreveiwStatementOfIncomeWordToPDF(PreviewStatement.PreviewStatementOfIncome)
        Else
            PreveiwStatementOfIncome(PreviewStatement.PreviewStatementOfIncome)
        End If
    End Sub

    Private Shared Sub ShowHRACalculationOnSOI()
        BriteRexMain.StrSql = "Select * from HRACalculation2025 where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "'"
        Dim dtHRA As DataTable = Connect.GetTable(BriteRexMain.StrSql)
        If dtHRA.Rows.Count > 0 Then
            For HRA = 0 To dtHRA.Rows.Count - 1
                ' Only rows whose flag is exactly "Yes" print. Each printed row adds ten report
                ' lines, with amounts in the second column. Val shows a blank or non-numeric field
                ' as 0.
                If dtHRA.Rows(HRA)!ShowHRAInSOI.ToString = "Yes" Then
                    AddRow("• Schedule-10(13A)" + vbTab + "House rent allowance(HRA)", "", "", "", "", "", "", "")
                    AddRow("1. Place of Work                        " & dtHRA.Rows(HRA)!HRAWorkPlace.ToString, "", "", "", "", "", "", "")
                    AddRow("2. Actual HRA Received (A)              ", Val(dtHRA.Rows(HRA)!ActualHRA.ToString), "", "", "", "", "", "")
                    AddRow("3. Actual Rent paid" + vbTab + "                    ", Val(dtHRA.Rows(HRA)!ActualRent.ToString), "", "", "", "", "", "")
                    AddRow("4. Details of Sal.u/s 17(1)             ", Val(dtHRA.Rows(HRA)!Salary17.ToString), "", "", "", "", "", "")
                    AddRow("4(i) .Basic Salary" + vbTab + "" + vbTab + "                ", Val(dtHRA.Rows(HRA)!BasicSalaly.ToString), "", "", "", "", "", "")
                    AddRow("4(ii).Dearness Allowance                ", Val(dtHRA.Rows(HRA)!DearnessAllowance.ToString), "", "", "", "", "", "")
                    ' The stored figure is printed as is. Per its label, rent 120000 and salary
                    ' 600000 give 120000 − 60000 = 60000.
                    AddRow("5.(3-10% of 4)(B)                       ", Val(dtHRA.Rows(HRA)!Salary10.ToString), "", "", "", "", "", "")
                    AddRow("6.50% /40% of salary (C)" + vbTab + "            ", Val(dtHRA.Rows(HRA)!Salary4050.ToString), "", "", "", "", "", "")
                    ' The stored figure is printed as is. Per its label, with A=100000, B=60000
                    ' and C=240000 the exemption is 60000.
                    AddRow("7.Eligible Exempt Allowance u/s 10(13A)(Lower of A,B and C)", Val(dtHRA.Rows(HRA)!EligibleHRA.ToString), "", "", "", "", "", "")
                End If
            Next
        End If
        ' Released once all matching rows have been added.
        dtHRA.Dispose()
    End Sub

End Class
