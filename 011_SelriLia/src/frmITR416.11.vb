' Spreads a brought-forward loss across capital-gain columns of a set-off grid, and builds the
' other-sources income schedule from database rows. FillCGQuartlyBreakUp reads one amount from the
' brought-forward loss grid and fills columns 1 to 4 of one current-year set-off row in order, so
' a later column only receives what earlier columns could not absorb. FillScheduleOS reads the
' assessee's other-income and common-expense rows for the assessment year in strAY, sums them into
' category totals, and writes them to text boxes and the sprOSOther grid. It relies on the shared
' intAssesseeNo, strAY and dtTaxDetails being set beforehand.
Option Strict Off
Option Explicit On

Imports BasicFunctions.CommonFunctions
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks columns 1 to 3 in order, keeping each column's value while the remaining amount
    ''' exceeds it. For example, an amount of 1000 against columns 300, 400 and 500 leaves 700, then
    ''' 300, sets column 3 to 300 and sets column 4 to 0.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)
        Dim dblChangeinYear As Double
        'Long Term and Short Term
        dblChangeinYear = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)
        If dblChangeinYear > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value) Then
            dblChangeinYear = dblChangeinYear - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value)
        Else
            ' An amount at or below the column's value replaces that value and nothing is left
            ' over. A zero or negative amount also lands here, and the branches below then clear
            ' columns 2 to 4.
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblChangeinYear
            dblChangeinYear = 0
        End If

        'And in year-1 be adjusted against LTCG chargeable to tax at 10% as per 112 
        If dblChangeinYear > 0 Then
            If dblChangeinYear > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblChangeinYear = dblChangeinYear - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblChangeinYear
                dblChangeinYear = 0
            End If
        Else
            ' Nothing is left after the first column, so every later column in the row is cleared.
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If

        'and LTCG chargeable to tax at 20% as per 112, 
        If dblChangeinYear > 0 Then
            If dblChangeinYear > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblChangeinYear = dblChangeinYear - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblChangeinYear
                dblChangeinYear = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If

        'and then be adjusted against STCG
        If dblChangeinYear > 0 Then
            ' Column 4 takes the whole remainder; its previous value is not compared.
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblChangeinYear
            dblChangeinYear = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
    End Sub

    Private Sub FillScheduleOS()
        On Error GoTo L1
        Dim sglDividendIncome As Double = 0
        Dim sglInterestIncome As Double = 0
        Dim sglRentalIncome As Double = 0
        Dim sglRaceHorsesIncome As Double = 0
        Dim sglWinningsIncome As Double = 0
        Dim sglOtherIncome As Double = 0
        Dim sglOthCommonExpenses As Double = 0
        Dim sglDepcommonExpenses As Double = 0
        Dim sglDedcommonExpense As Double = 0
        Dim dtData As New DataTable
        ' Takes only rows whose MinorNo is '0' for the current assessee and assessment year.
        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
       " and AY='" & strAY.ToString & "' and MinorNo='0'"
        dtData = GetTable(strsql)
        For intCount As Integer = 0 To dtData.Rows.Count - 1
            Dim OtherIncomeType As String
            OtherIncomeType = UCase(dtData.Rows(intCount)("strOthIncomeSource").ToString)
            Dim strOrgOthIncomeType As String = dtData.Rows(intCount)("OthIncOthInfo").ToString
            Select Case OtherIncomeType
                Case "OTHER DIVIDEND"
                    sglDividendIncome += dtData.Rows(intCount)("OthIncome")
                    sglOthCommonExpenses += dtData.Rows(intCount)("OthIncExpenses")
                ' These two empty cases drop PPF and Sukanya Samriddhi rows. Without them the rows
                ' would reach Case Else and be counted as interest by the Contains("INTEREST")
                ' test.
                Case "PPF INTEREST"
                Case "ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT"
                Case Else
                    ' Any row whose OthIncOthInfo contains EXEMPT is skipped before it is
                    ' classified.
                    If UCase(strOrgOthIncomeType).Contains("EXEMPT") Then Continue For
                    If OtherIncomeType.Contains("INTEREST") Then
                        sglInterestIncome += Val(dtData.Rows(intCount)("OthIncome").ToString)
                        sglOthCommonExpenses += Val(dtData.Rows(intCount)("OthIncExpenses").ToString)
                    ElseIf OtherIncomeType.Contains("RENT") Then
                        sglRentalIncome += dtData.Rows(intCount)("OthIncome")
                        sglOthCommonExpenses += dtData.Rows(intCount)("OthIncExpenses")
                    ElseIf OtherIncomeType = "INCOME FROM OWNING RACE HORSES" Then
                        sglRaceHorsesIncome += dtData.Rows(intCount)("OthIncome")
                        ' Race-horse expenses go to their own deduction total, not to the common
                        ' expenses.
                        sglDedcommonExpense += dtData.Rows(intCount)("OthIncExpenses")
                    ElseIf OtherIncomeType.Contains("WINNINGS") Then
                        ' Winnings are summed with no expense.
                        sglWinningsIncome += dtData.Rows(intCount)("OthIncome")
                    Else
                        If OtherIncomeType = "FAMILY PENSION" Then
                            sglOtherIncome += dtData.Rows(intCount)("OthIncome")
                            ' For family pension, the gap between gross and taxable income is
                            ' counted as an expense. Income 30000 with taxable 15000 adds 15000 to
                            ' expenses.
                            sglOthCommonExpenses = sglOthCommonExpenses + Val(dtData.Rows(intCount)("OthIncome").ToString) - Val(dtData.Rows(intCount)("OthIncTaxable").ToString)
                        Else
                            ' Any other source is counted only when its taxable amount is
                            ' non-zero.
                            If Val(dtData.Rows(intCount)("OthIncTaxable").ToString) <> 0 And Not UCase(strOrgOthIncomeType).Contains("EXEMPT") Then
                                sglOtherIncome += dtData.Rows(intCount)("OthIncome")
                                sglOthCommonExpenses += dtData.Rows(intCount)("OthIncExpenses")
                            End If
                        End If
                    End If
            End Select
        Next intCount
        strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
             " and AY='" & strAY.ToString & "'"
        dtData = GetTable(strsql)
        If dtData.Rows.Count > 0 Then
            For intCount As Integer = 0 To dtData.Rows.Count - 1
                Dim sExDesc As String = dtData.Rows(intCount)("ExpenseDescription")
                ' "Depreciation" must match exactly, including case; every other description goes
                ' to the general expenses total.
                Select Case sExDesc
                    Case "Depreciation"
                        sglDepcommonExpenses += dtData.Rows(intCount)("Amount")
                    Case Else
                        sglOthCommonExpenses += dtData.Rows(intCount)("Amount")
                End Select
            Next
        End If
        txtDividendsIncome.Text = sglDividendIncome
        txtInterestIncome.Text = sglInterestIncome
        txtRentalIncome.Text = sglRentalIncome
        Dim intOtherInc As Short = 0
        If dtTaxDetails.Rows.Count > 0 Then
            ' Adds clubbing income from the first tax-details row to Others, treating DBNull as 0.
            sglOtherIncome = sglOtherIncome + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("ClubbingIncome")) = True, 0, Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString))
        End If
        If sglOtherIncome <> 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = sglOtherIncome
            intOtherInc += 1
        End If
        ' Winnings go to grid row 1 when an Others row was written, and to row 0 otherwise.
        If sglWinningsIncome <> 0 Then
            sprOSOther_Sheet1.Cells(intOtherInc, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprOSOther_Sheet1.Cells(intOtherInc, 1).Value = sglWinningsIncome
        End If
        txtExpensesSec57.Text = sglOthCommonExpenses
        txtDepreciationSec57.Text = sglDepcommonExpenses
        txtReceiptRaceHorse.Text = sglRaceHorsesIncome
        txtDeductionSec57RaceHorse.Text = sglDedcommonExpense
        ' Calls the grid's change handler so the values derived from the freshly filled rows are
        ' recomputed.
        Call sprOSOther_Change(Nothing, Nothing)
L0:
        Exit Sub
L1:
        ' Any runtime error is logged and reported, then Resume L0 exits; fields already filled
        ' keep their values.
        LogError("frmITR2 - FillScheduleOS")
        ReportErrors()
        Resume L0
    End Sub
End Class
