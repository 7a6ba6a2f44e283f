' Fills the other-sources schedule by reading the assessee's other-income rows and common-expense
' rows for the current assessment year and summing them into category totals. Those totals go to
' text boxes and to a two-column grid. The first matching branch of the If/ElseIf chain decides
' each income row's bucket, so the order of the tests matters. It reads the shared form fields
' strsql, intAssesseeNo, strAY and dtTaxDetails. It ends by calling sprOSOther_Change so that
' values depending on the grid are recomputed.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Math
Imports System.Security
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form


    Private Sub FillScheduleOS()
        On Error GoTo Err_Renamed
        Dim DividendGross As Double = 0
        Dim OtherInterest As Double = 0
        Dim RentalGross As Double = 0
        Dim RaceHorsesGross As Double = 0
        Dim WinningsGross As Double = 0
        Dim oth_pension As Double = 0
        Dim OtherDeducts As Double = 0
        Dim DepreciationOth As Double = 0
        Dim RaceHorsesDeducts As Double = 0
        Dim Type As String
        Dim i As Integer
        Dim dtOthIncome As New DataTable
        Dim StrRemark As String
        ' Only rows with MinorNo '0' are read, and single quotes in the assessment year are
        ' doubled before it goes into the query text.
        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "' and MinorNo='0'"
        dtOthIncome = Connect.GetTable(strsql)
        If dtOthIncome.Rows.Count > 0 Then
            For i = 0 To dtOthIncome.Rows.Count - 1
                Type = UCase(dtOthIncome.Rows(i)("strOthIncomeSource").ToString)
                StrRemark = IIf(IsDBNull(dtOthIncome.Rows(i)("OthIncOthInfo")), "", dtOthIncome.Rows(i)("OthIncOthInfo").ToString)
                ' PPF interest, Sukanya Samriddhi interest and rows whose remark contains EXEMPT
                ' are matched first with empty branches. Because of that, the broader "INTEREST"
                ' and "RENT" substring tests below never count them.
                If Type = "OTHER DIVIDEND" Then
                    DividendGross = DividendGross + dtOthIncome.Rows(i)("OthIncome")
                    OtherDeducts = OtherDeducts + dtOthIncome.Rows(i)("OthIncExpenses")
                ElseIf Type = "PPF INTEREST" Then

                ElseIf Type.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then

                ElseIf UCase(StrRemark).Contains("EXEMPT") Then

                ElseIf Type.Contains("INTEREST") Then
                    ' Val returns 0 for an empty or non-numeric value, whereas the other buckets
                    ' add the field directly and rely on implicit conversion.
                    OtherInterest = OtherInterest + Val(dtOthIncome.Rows(i)("OthIncome").ToString)
                    OtherDeducts = OtherDeducts + Val(dtOthIncome.Rows(i)("OthIncExpenses").ToString)
                ElseIf Type.Contains("RENT") Then
                    RentalGross = RentalGross + dtOthIncome.Rows(i)("OthIncome")
                    OtherDeducts = OtherDeducts + dtOthIncome.Rows(i)("OthIncExpenses")
                ElseIf Type = "INCOME FROM OWNING RACE HORSES" Then
                    RaceHorsesGross = RaceHorsesGross + dtOthIncome.Rows(i)("OthIncome")
                    RaceHorsesDeducts = RaceHorsesDeducts + dtOthIncome.Rows(i)("OthIncExpenses")
                ElseIf Type.Contains("WINNINGS") Then
                    WinningsGross = WinningsGross + dtOthIncome.Rows(i)("OthIncome")
                ElseIf Type = "FAMILY PENSION" Then
                    oth_pension = oth_pension + dtOthIncome.Rows(i)("OthIncome")
                    ' Only the untaxed part of a family pension counts as a deduction. For
                    ' example, income 30000 with taxable 15000 adds 15000.
                    OtherDeducts = OtherDeducts + Val(dtOthIncome.Rows(i)("OthIncome").ToString) - Val(dtOthIncome.Rows(i)("OthIncTaxable").ToString)
                ElseIf Not Val(dtOthIncome.Rows(i)("OthIncTaxable").ToString) = 0 And Not UCase(StrRemark).Contains("EXEMPT") Then
                    oth_pension = oth_pension + dtOthIncome.Rows(i)("OthIncome")
                    OtherDeducts = OtherDeducts + dtOthIncome.Rows(i)("OthIncExpenses")
                End If
            Next
        End If
        strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
        dtOthIncome = Connect.GetTable(strsql)
        If dtOthIncome.Rows.Count > 0 Then
            For i = 0 To dtOthIncome.Rows.Count - 1
                Type = dtOthIncome.Rows(i)("ExpenseDescription")
                ' This test is an exact, case-sensitive match, unlike the upper-cased income types
                ' above.
                If Type = "Depreciation" Then
                    DepreciationOth = DepreciationOth + dtOthIncome.Rows(i)("Amount")
                Else
                    OtherDeducts = OtherDeducts + dtOthIncome.Rows(i)("Amount")
                End If
            Next
        End If
        txtDividendsIncome.Text = DividendGross
        txtInterestIncome.Text = OtherInterest
        txtRentalIncome.Text = RentalGross
        ' rw is the next free grid row. Winnings go in row 0 when there is no Others amount, and
        ' in row 1 otherwise.
        Dim rw As Short = 0
        If dtTaxDetails.Rows.Count > 0 Then
            ' Clubbing income from the first tax-details row is added to Others, and a null value
            ' counts as 0.
            oth_pension = oth_pension + IIf(IsDBNull(dtTaxDetails.Rows(0)("ClubbingIncome")), 0, Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString))
        End If
        If oth_pension <> 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = oth_pension
            rw = rw + 1
        End If
        If WinningsGross <> 0 Then
            sprOSOther_Sheet1.Cells(rw, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprOSOther_Sheet1.Cells(rw, 1).Value = WinningsGross
        End If
        txtExpensesSec57.Text = OtherDeducts
        txtDepreciationSec57.Text = DepreciationOth
        txtReceiptRaceHorse.Text = RaceHorsesGross
        txtDeductionSec57RaceHorse.Text = RaceHorsesDeducts
        ' Passing Nothing for sender and arguments runs the grid's change handler directly, so
        ' totals are recomputed from the values just written.
        sprOSOther_Change(Nothing, Nothing)
Exit_Renamed:
        Exit Sub
Err_Renamed:
        Dim strProcName As String
        strProcName = "frmITR2 - FillScheduleOS"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        ' Resume clears the error state and leaves through the normal exit.
        Resume Exit_Renamed
    End Sub

End Class
