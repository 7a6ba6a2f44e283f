' Loads one assessee's other-source income for one assessment year onto the form's text boxes and
' grid sheets, and spreads an allowed loss across a row of period columns. FillScheduleOS reads
' two tables through Connect.GetTable and sorts each row by its source text into running totals.
' It writes the totals to the form and calls the grids' change handlers so dependent figures
' recompute. It relies on form-level state: strsql, intAssesseeNo, strAY and dtTaxDetails.
' FillCGQuartlyBreakUp reads its loss from one grid and rewrites cells in another.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.Odbc

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes: income rows with MinorNo '0' go into per-category totals, then common
    ''' expense rows add to expenses or depreciation. The totals reach the form only after both
    ''' passes. Any run-time error jumps to Err_Renamed, which logs and reports it, so controls
    ''' written before the failure keep their new values.
    ''' </summary>
    Private Sub FillScheduleOS()
        On Error GoTo Err_Renamed
        Dim dblDividendIncome As Double
        Dim dblOthDivByComp As Double
        Dim dblOthersIncome As Double
        Dim dblExpenses As Double
        Dim dblDepreciation As Double
        Dim dblGrossRaceHorseReceipt As Double
        Dim dblGrossRaceHorseExp As Double
        Dim dblRentalIncome As Double
        Dim dblWinning As Double
        Dim dbOthersIncome As Double
        Dim dblInterestIncome As Double
        Dim Dtbl_OthInc As New DataTable
        Dim strSourceCode As String
        Dim strOthIncomeOthInfo As String
        Dim intRowCount As Integer
        Dim rowCount As Integer
        Dim tmpOSRow As Short


        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                  " and AY='" & strAY.ToString & "' and MinorNo='0'"

        Dtbl_OthInc = Connect.GetTable(strsql)

        ' An empty result skips the loop and leaves every total at 0, so zeros are still written
        ' to the form below.
        If Dtbl_OthInc.Rows.Count > 0 Then

            For intRowCount = 0 To Dtbl_OthInc.Rows.Count - 1
                ' Source codes are upper-cased so the tests below ignore case, but OthIncOthInfo
                ' keeps its case and is matched case-sensitively in the 115BBE Select Case.
                strSourceCode = UCase(Dtbl_OthInc.Rows(intRowCount).Item("strOthIncomeSource").ToString)
                strOthIncomeOthInfo = Dtbl_OthInc.Rows(intRowCount).Item("OthIncOthInfo").ToString

                ' The ElseIf order decides the category. PPF interest, Sukanya account interest,
                ' MP allowances and rows whose other-info text contains EXEMPT are dropped before
                ' the broad INTEREST and RENT Contains tests can take them. An OTHER DIVIDEND row
                ' is counted even when marked exempt, because it is tested first.
                If strSourceCode = "OTHER DIVIDEND" Then
                    dblDividendIncome = dblDividendIncome + Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncome").ToString)
                    dblExpenses = dblExpenses + Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncExpenses").ToString)

                ElseIf strSourceCode = "PPF INTEREST" Then
                    'Not to show in Other Income
                ElseIf strSourceCode.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then
                    'While filling from Form10B

                ElseIf strSourceCode.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") Then

                ElseIf UCase(strOthIncomeOthInfo).Contains("EXEMPT") Then
                    'Don't fill
                ElseIf strSourceCode.Contains("INTEREST") Then
                    dblInterestIncome = dblInterestIncome + Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncome").ToString)
                    dblExpenses = dblExpenses + Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncExpenses").ToString)
                ElseIf strSourceCode.Contains("RENT") Then
                    ' Rent, race horse, winnings and fallback rows add the raw column values
                    ' through late binding, while other branches use Val on the text.
                    dblRentalIncome = dblRentalIncome + Dtbl_OthInc.Rows(intRowCount).Item("OthIncome") '17-18
                    dblExpenses = dblExpenses + Dtbl_OthInc.Rows(intRowCount).Item("OthIncExpenses")
                ElseIf strSourceCode = "INCOME FROM OWNING RACE HORSES" Then
                    dblGrossRaceHorseReceipt = dblGrossRaceHorseReceipt + Dtbl_OthInc.Rows(intRowCount).Item("OthIncome")
                    dblGrossRaceHorseExp = dblGrossRaceHorseExp + Dtbl_OthInc.Rows(intRowCount).Item("OthIncExpenses")
                ElseIf strSourceCode.Contains("WINNINGS") Then
                    dblWinning = dblWinning + Dtbl_OthInc.Rows(intRowCount).Item("OthIncome")
                ElseIf strSourceCode = "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA" Then
                    dblOthDivByComp = dblOthDivByComp + Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncTaxable").ToString)
                ElseIf strSourceCode = "DEEMED INCOME U/S 115BBE" Then
                    ' Each known description sets its own row of column 1 in sprOtherGross. An
                    ' unmatched description writes nothing, and repeated descriptions overwrite
                    ' rather than add.
                    Select Case strOthIncomeOthInfo
                        Case Is = "Cash credits u/s 68"
                            Me.sprOtherGross_Sheet1.Cells(0, 1).Text = Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncTaxable").ToString)

                        Case Is = "Unexplained investments u/s 69"
                            Me.sprOtherGross_Sheet1.Cells(1, 1).Text = Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncTaxable").ToString)

                        Case Is = "Unexplained money etc. u/s 69A"
                            Me.sprOtherGross_Sheet1.Cells(2, 1).Text = Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncTaxable").ToString)

                        Case Is = "Undisclosed investments etc. u/s 69B"
                            Me.sprOtherGross_Sheet1.Cells(3, 1).Text = Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncTaxable").ToString)

                        Case Is = "Unexplained expenditurte etc. u/s 69C"
                            Me.sprOtherGross_Sheet1.Cells(4, 1).Text = Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncTaxable").ToString)

                        Case Is = "Amount borrowed or repaid on hundi u/s 69D"
                            Me.sprOtherGross_Sheet1.Cells(5, 1).Text = Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncTaxable").ToString)
                    End Select

                    Call sprOtherGross_Change(Nothing, Nothing)


                ElseIf strSourceCode = "INCOME FROM PATENT U/S 115BBF" Then
                    dblOthersIncome = dblOthersIncome + Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncome").ToString)
                ElseIf strSourceCode = "FAMILY PENSION" Then
                    ' The gross amount goes to Others and the gross-minus-taxable gap goes to
                    ' expenses. For example, OthIncome 30000 and OthIncTaxable 15000 add 30000 and
                    ' 15000, netting to the taxable 15000.
                    dbOthersIncome = dbOthersIncome + Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncome").ToString)
                    'Added following 2 lines on 14/4/2011 for Gift Deduction Outside family from Family pension of Spouse
                    dblExpenses = dblExpenses + Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncome").ToString) - Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncTaxable").ToString)

                Else
                    ' An unlisted source counts only when its taxable amount is non-zero, and it
                    ' then adds its gross income and expenses.
                    If Val(Dtbl_OthInc.Rows(intRowCount).Item("OthIncTaxable").ToString) <> 0 And Not UCase(strOthIncomeOthInfo).Contains("EXEMPT") Then
                        dbOthersIncome = dbOthersIncome + Dtbl_OthInc.Rows(intRowCount).Item("OthIncome")
                        dblExpenses = dblExpenses + Dtbl_OthInc.Rows(intRowCount).Item("OthIncExpenses")
                    End If

                End If

            Next

        End If

        ' A description exactly equal to "Depreciation" (case-sensitive) goes to depreciation, and
        ' every other description goes to expenses.
        strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                    " and AY='" & strAY.ToString & "'"

        Dtbl_OthInc.Clear()
        Dtbl_OthInc = New DataTable

        Dtbl_OthInc = Connect.GetTable(strsql)

        If Dtbl_OthInc.Rows.Count > 0 Then
            For rowCount = 0 To Dtbl_OthInc.Rows.Count - 1
                strSourceCode = Dtbl_OthInc.Rows(rowCount)("ExpenseDescription")
                Select Case strSourceCode
                    Case "Depreciation"
                        dblDepreciation = dblDepreciation + Dtbl_OthInc.Rows(rowCount)("Amount")
                    Case Else
                        dblExpenses = dblExpenses + Dtbl_OthInc.Rows(rowCount)("Amount")
                End Select
            Next
        End If
        Me.txtDividendsIncome.Text = dblDividendIncome
        Me.txtInterestIncome.Text = dblInterestIncome
        Me.txtRentalIncome.Text = dblRentalIncome
        tmpOSRow = 0

        ' Clubbing income from the first tax-details row is folded into Others, so Others can
        ' appear even when no income row reached it.
        If dtTaxDetails.Rows.Count > 0 Then
            dbOthersIncome = dbOthersIncome + Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)
        End If

        ' tmpOSRow is the next free row of sprOSOther. Others goes in row 0 when it is non-zero,
        ' then patent income, then 115BBDA dividends, each only when positive.
        If dbOthersIncome <> 0 Then
            Me.sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            Me.sprOSOther_Sheet1.Cells(0, 1).Value = dbOthersIncome
            tmpOSRow = tmpOSRow + 1
        End If

        If dblOthersIncome > 0 Then
            ' The sheet grows when the next free row is its last, which keeps one spare row below
            ' the entries. For example, with RowCount 2 and Others in row 0, 1 >= 1 makes RowCount
            ' 3 before row 1 is filled.
            If tmpOSRow >= Me.sprOSOther_Sheet1.RowCount - 1 Then
                Me.sprOSOther_Sheet1.RowCount += 1
            End If

            Me.sprOSOther_Sheet1.Cells(tmpOSRow, 0).Text = "115BBF -Tax on income from patent"
            Me.sprOSOther_Sheet1.Cells(tmpOSRow, 1).Value = dblOthersIncome
            tmpOSRow = tmpOSRow + 1
        End If

        If dblOthDivByComp > 0 Then
            If tmpOSRow >= Me.sprOSOther_Sheet1.RowCount - 1 Then
                Me.sprOSOther_Sheet1.RowCount += 1
            End If
            Me.sprOSOther_Sheet1.Cells(tmpOSRow, 0).Text = "115BBDA -Dividend income from domestic company"
            Me.sprOSOther_Sheet1.Cells(tmpOSRow, 1).Value = dblOthDivByComp
            tmpOSRow = tmpOSRow + 1
        End If

        ' Runs after the loop, so winnings replace any cash-credits value the 115BBE branch wrote
        ' to this same cell.
        Me.sprOtherGross_Sheet1.Cells(0, 1).Value = dblWinning

        Me.txtExpensesSec57.Text = dblExpenses
        Me.txtDepreciationSec57.Text = dblDepreciation
        Me.txtReceiptRaceHorse.Text = dblGrossRaceHorseReceipt
        Me.txtDeductionSec57RaceHorse.Text = dblGrossRaceHorseExp

        Call sprOSOther_Change(Nothing, Nothing)

Exit_Renamed:
        Exit Sub
Err_Renamed:
        ClsError.LogError("frmITR2 - FillScheduleOS")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub

    ''' <summary>
    ''' Runs the loss from column 5 of the brought-forward row through columns 1 to 5 of the
    ''' current-year row in order. Each column keeps its value while the loss exceeds it and reduces
    ''' the loss by that value. The column where the loss runs out is set to the remainder, and
    ''' later columns become 0. For example, 250 against 100, 100, 100, 100 gives 100, 100, 50, 0,
    ''' 0.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)  ' Not Tested for Other Income

        Dim dblAllowedLoss As Double
        dblAllowedLoss = Val(Me.sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)

        ' A loss equal to the column takes the Else branch, rewriting the same value and ending
        ' the run with 0 left.
        If dblAllowedLoss > Val(Me.sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value) Then
            dblAllowedLoss = dblAllowedLoss - Val(Me.sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value)
        Else
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblAllowedLoss
            dblAllowedLoss = 0
        End If

        If dblAllowedLoss > 0 Then
            If dblAllowedLoss > Val(Me.sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblAllowedLoss = dblAllowedLoss - Val(Me.sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                Me.sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblAllowedLoss
                dblAllowedLoss = 0
            End If
        Else
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If

        If dblAllowedLoss > 0 Then
            If dblAllowedLoss > Val(Me.sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblAllowedLoss = dblAllowedLoss - Val(Me.sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                Me.sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblAllowedLoss
                dblAllowedLoss = 0
            End If
        Else
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If

        If dblAllowedLoss > 0 Then
            If dblAllowedLoss > Val(Me.sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value) Then
                dblAllowedLoss = dblAllowedLoss - Val(Me.sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value)
            Else
                Me.sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblAllowedLoss
                dblAllowedLoss = 0
            End If
        Else
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If

        If dblAllowedLoss > 0 Then
            ' Column 5 takes all remaining loss without comparing it to its own value.
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = dblAllowedLoss
            dblAllowedLoss = 0
        Else
            Me.sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If

    End Sub


End Class
