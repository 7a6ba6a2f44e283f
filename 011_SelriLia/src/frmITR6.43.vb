' Fills parts of the form from database tables for the current assessee and year. FillBSPLDetails
' copies description and amount pairs for one header into a given sheet. FillScheduleOS totals
' other-source income rows by category and writes the totals into text boxes and the sprOSOther
' sheet. Both build SQL from the shared fields intAssesseeNo and strFY or strAY, and both query
' through Connect.GetTable. FillScheduleOS also reads the first row of dtTaxDetails, and it ends
' by calling sprOSOther_Change with Nothing arguments.
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Math
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillBSPLDetails(ByVal strBSPLDetails As String, ByVal sprSpreadSheet As SheetView)
        ' Clears the data in the whole sheet, so no rows are left over from a previously loaded
        ' header.
        sprSpreadSheet.ClearRange(0, 0, sprSpreadSheet.RowCount, sprSpreadSheet.ColumnCount, True)
        strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "' AND Header='" & strBSPLDetails.ToString & "'"
        Dim dtFinDetails As DataTable = Connect.GetTable(strsql)
        For intBSPLCount As Integer = 0 To dtFinDetails.Rows.Count - 1
            ' Adds a row once the index reaches the last row, which keeps a spare row at the end.
            ' For example, a 3-row sheet with 5 records grows at indexes 2, 3 and 4 and ends with
            ' 6 rows.
            If intBSPLCount >= sprSpreadSheet.Rows.Count - 1 Then
                sprSpreadSheet.Rows.Count += 1
            End If

            ' Column 0 gets the description and column 1 gets the amount. The amount is left blank
            ' when it is null.
            sprSpreadSheet.Cells(intBSPLCount, 0).Text = IIf(IsDBNull(dtFinDetails.Rows(intBSPLCount).Item("Discription").ToString), "", dtFinDetails.Rows(intBSPLCount).Item("Discription").ToString)
            sprSpreadSheet.Cells(intBSPLCount, 1).Value = IIf(IsDBNull(dtFinDetails.Rows(intBSPLCount).Item("Amount")), "", dtFinDetails.Rows(intBSPLCount).Item("Amount"))
        Next
    End Sub

    Private Sub FillScheduleOS()
        ' Any runtime error jumps to Err_Handler, which logs and reports it and then leaves the
        ' method.
        On Error GoTo Err_Handler
        Dim dblDividendsIncome As Double = 0
        Dim dblInterestIncome As Double = 0
        Dim dblRentalIncome As Double = 0
        Dim dblRacehorsesIncome As Double = 0
        Dim dblWinningsIncome As Double = 0
        Dim dblOtherIncome As Double = 0
        Dim dblExpenses As Double = 0
        Dim dblDepreciation As Double = 0
        Dim dblRacehorsesDeduction As Double = 0
        Dim dtOtherIncome As New DataTable
        Dim strIncSource, strRemarks As String
        Dim intCount As Short

        ' Only rows with MinorNo '0' are read.
        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        dtOtherIncome = Connect.GetTable(strsql)
        If dtOtherIncome.Rows.Count > 0 Then
            For intRCount As Integer = 0 To dtOtherIncome.Rows.Count - 1
                strIncSource = UCase(dtOtherIncome.Rows(intRCount).Item("strOthIncomeSource").ToString)
                strRemarks = IIf(IsDBNull(dtOtherIncome.Rows(intRCount).Item("OthIncOthInfo")), "", dtOtherIncome.Rows(intRCount).Item("OthIncOthInfo").ToString)
                ' The first matching branch wins, so order matters. Exact source names are tested
                ' before the broad Contains tests. A source such as "INTEREST ON RENT" is counted
                ' as interest because INTEREST is checked before RENT. The EXEMPT remark check
                ' comes after the dividend test, so a dividend row is counted even when its remark
                ' says exempt.
                If strIncSource = "OTHER DIVIDENT" Then
                    dblDividendsIncome += dtOtherIncome.Rows(intRCount).Item("OthIncome")
                    dblExpenses += dtOtherIncome.Rows(intRCount).Item("OthIncExpenses")
                ElseIf strIncSource = "PPF INTEREST" Then
                    'ignore the ppf interest sicne full interest is exempted under sec 10
                    Continue For

                ElseIf strIncSource.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then
                    Continue For

                ElseIf UCase(strRemarks).Contains("EXEMPT") Then
                    'ignore all exempt items
                    Continue For

                ElseIf strIncSource = "FAMILY PENSION" Then
                    ' Family pension adds its taxable amount instead of OthIncome.
                    dblOtherIncome += dtOtherIncome.Rows(intRCount).Item("OthIncTaxable")
                    dblExpenses += dtOtherIncome.Rows(intRCount).Item("OthIncExpenses")

                ElseIf strIncSource.Contains("INTEREST") Then
                    ' Val turns non-numeric text into 0 here, whereas the other branches add the
                    ' raw column values.
                    dblInterestIncome += Val(dtOtherIncome.Rows(intRCount).Item("OthIncome").ToString)
                    dblExpenses += Val(dtOtherIncome.Rows(intRCount).Item("OthIncExpenses").ToString)

                ElseIf strIncSource.Contains("RENT") Then
                    dblRentalIncome += dtOtherIncome.Rows(intRCount).Item("OthIncome")
                    dblExpenses += dtOtherIncome.Rows(intRCount).Item("OthIncExpenses")

                ElseIf strIncSource = "INCOME FROM OWNING RACE HORSES" Then
                    dblRacehorsesIncome += dtOtherIncome.Rows(intRCount).Item("OthIncome")
                    dblRacehorsesDeduction += dtOtherIncome.Rows(intRCount).Item("OthIncExpenses")

                ElseIf strIncSource.Contains("WINNINGS") Then
                    dblWinningsIncome += dtOtherIncome.Rows(intRCount).Item("OthIncome")

                ElseIf Val(dtOtherIncome.Rows(intRCount).Item("OthIncTaxable").ToString) <> 0 And Not UCase(strRemarks).Contains("EXEMPT") Then
                    dblOtherIncome += dtOtherIncome.Rows(intRCount).Item("OthIncome")
                    dblExpenses += dtOtherIncome.Rows(intRCount).Item("OthIncExpenses")
                End If
            Next
        End If

        'get the other informations
        strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtOtherIncome = Connect.GetTable(strsql)
        If dtOtherIncome.Rows.Count > 0 Then
            For intRCount As Integer = 0 To dtOtherIncome.Rows.Count - 1
                strIncSource = dtOtherIncome.Rows(intRCount).Item("ExpenseDescription")
                ' Only the exact text "Depreciation" goes to the depreciation total. Every other
                ' common expense is added to the Section 57 expenses.
                If strIncSource = "Depreciation" Then
                    dblDepreciation += dtOtherIncome.Rows(intRCount).Item("Amount")
                Else
                    dblExpenses += dtOtherIncome.Rows(intRCount).Item("Amount")
                End If
            Next
        End If

        txtDividendsIncome.Text = dblDividendsIncome
        txtInterestIncome.Text = dblInterestIncome
        txtRentalIncome.Text = dblRentalIncome
        intCount = 0
        If dtTaxDetails.Rows.Count > 0 Then
            ' Clubbing income from the first tax-details row is added to the "Others" total. A
            ' null value counts as 0.
            dblOtherIncome += IIf(IsDBNull(dtTaxDetails.Rows(0).Item("ClubbingIncome")), 0, Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString))
        End If
        ' "Others" takes row 0 only when its total is nonzero. Winnings then go to the next free
        ' row. For example, Others 0 and winnings 500 puts winnings in row 0.
        If dblOtherIncome <> 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = dblOtherIncome
            intCount += 1
        End If
        If dblWinningsIncome <> 0 Then
            sprOSOther_Sheet1.Cells(intCount, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprOSOther_Sheet1.Cells(intCount, 1).Value = dblWinningsIncome
        End If
        txtExpensesSec57.Text = dblExpenses
        txtDepreciationSec57.Text = dblDepreciation
        txtReceiptRaceHorse.Text = dblRacehorsesIncome
        txtDeductionSec57RaceHorse.Text = dblRacehorsesDeduction
        ' The change handler is invoked directly with Nothing for both arguments.
        sprOSOther_Change(Nothing, Nothing)

Error_Handler_Exit:
        Exit Sub

Err_Handler:
        ClsError.LogError("frmITR7 - FillScheduleOS")
        ClsError.ReportErrors()

        ' Execution resumes at the exit label, so the method returns normally after an error has
        ' been reported.
        Resume Error_Handler_Exit
    End Sub

End Class
