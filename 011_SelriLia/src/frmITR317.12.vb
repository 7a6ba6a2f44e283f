' Builds the other-sources income schedule and splits a brought-forward loss across capital-gain
' quarter columns on the form's spread sheets. FillScheduleOS reads the assessee's OthIncome rows
' for the current assessment year and sorts each into running totals. It adds the common-expense
' rows and clubbing income from dtTaxDetails, then writes the totals to text boxes and to the
' sprOSOther and sprOtherGross sheets. It then calls those sheets' Change handlers so their totals
' are recomputed. FillCGQuartlyBreakUp works on its own, turning column 5 of a sprSetoffBfLosses
' row into per-column amounts across columns 1 to 5 of a sprSetOffCY row.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    Private Sub FillCGQuartlyBreakUp(intBFLARow As Short, intCGRow As Short)
        Dim dblLoss As Double
        ' The loss is used up column by column: a column larger than the remaining loss is cut
        ' down to it, otherwise the loss drops by that column's amount. Example: loss 100 with
        ' columns 30, 50, 40 leaves columns 1 and 2 as they are (loss 70, then 20), sets column 3
        ' to 20, and zeroes columns 4 and 5.
        dblLoss = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)
        If dblLoss > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value) Then
            dblLoss = dblLoss - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value)
        Else
            ' An exact match also lands here, so the cell keeps its own value and the loss becomes
            ' 0.
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblLoss
            dblLoss = 0
        End If

        If dblLoss > 0 Then
            If dblLoss > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblLoss = dblLoss - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblLoss
                dblLoss = 0
            End If
        Else
            ' Once the loss is used up, every later column is zeroed, so the row adds up to the
            ' loss set off.
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If

        If dblLoss > 0 Then
            If dblLoss > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblLoss = dblLoss - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblLoss
                dblLoss = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If

        If dblLoss > 0 Then
            If dblLoss > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value) Then
                dblLoss = dblLoss - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblLoss
                dblLoss = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If

        If dblLoss > 0 Then
            ' Whatever loss remains goes into column 5 and replaces its earlier value, even when
            ' the remainder is larger than that value.
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = dblLoss
            dblLoss = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = 0
        End If

    End Sub

    Private Sub FillScheduleOS()

        'Schedule OS
        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"

        Dim dtbl As DataTable

        ' Only rows with MinorNo '0' are read here.
        dtbl = GetTable(strsql)
        Dim strIncSource As String
        Dim strIncInfo As String

        Dim intRowCount As Short
        Dim intCounter As Short
        Dim sngOtherDivdndInc As Double = 0D
        Dim sngOtherDivdndExp As Double = 0D
        Dim sngRaceHorseDeprecn As Double = 0D
        Dim sngRaceHorseOtherExp As Double = 0D
        Dim sngIntrestInc As Double = 0D
        Dim sngRentInc As Double = 0D
        Dim sngWinningInc As Double = 0D
        Dim sngSection115BBDA As Double = 0D
        Dim sngPatentIncome As Double = 0D
        Dim sngFrmOwnRaceHorse As Double = 0D
        Dim sngAIExpensesriskStmp As Double = 0D


        ' The source is upper-cased but the info text is not, so the 115BBE Select Case below and
        ' the common-expense Select Case are case-sensitive.
        intRowCount = CShort(dtbl.Rows.Count - 1)
        For intCounter = 0 To intRowCount
            strIncSource = UCase(dtbl.Rows(intCounter)("strOthIncomeSource").ToString)
            strIncInfo = dtbl.Rows(intCounter)("OthIncOthInfo").ToString
            ' Branch order decides which total a row goes to. PPF, Sukanya and any row whose info
            ' contains EXEMPT are skipped. Any source containing INTEREST, and then RENT, is taken
            ' before the exact-name checks further down.
            If strIncSource = "OTHER DIVIDEND" Then
                sngOtherDivdndInc += dtbl.Rows(intCounter)("OthIncome")
                sngOtherDivdndExp += dtbl.Rows(intCounter)("OthIncExpenses")
            ElseIf strIncSource = "PPF INTEREST" Then
            ElseIf strIncSource = "ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT" Then
                'PPF-INTEREST ON SUKANYA SAMRIDHI ACCOUNT
            ElseIf UCase(strIncInfo).Contains("EXEMPT") Then
            ElseIf strIncSource.Contains("INTEREST") Then
                ' Val on the string turns an empty or non-numeric field into 0. The direct
                ' additions elsewhere depend on late-bound conversion of the raw field value
                ' instead.
                sngIntrestInc += Val(dtbl.Rows(intCounter)("OthIncome").ToString)
                sngOtherDivdndExp += Val(dtbl.Rows(intCounter)("OthIncExpenses").ToString)
            ElseIf strIncSource.Contains("RENT") Then
                sngRentInc += dtbl.Rows(intCounter)("OthIncome")
                sngOtherDivdndExp += dtbl.Rows(intCounter)("OthIncExpenses")
            ElseIf strIncSource = "INCOME FROM OWNING RACE HORSES" Then
                sngFrmOwnRaceHorse += dtbl.Rows(intCounter)("OthIncome")
                sngRaceHorseOtherExp += dtbl.Rows(intCounter)("OthIncExpenses")
            ElseIf strIncSource.Contains("WINNINGS") Then
                sngWinningInc += dtbl.Rows(intCounter)("OthIncome")
            ElseIf strIncSource = "FAMILY PENSION" Then
                ' Family pension counts in full in the Others total, and its untaxed part is added
                ' to expenses. Example: income 30000 with taxable 15000 adds 30000 to Others and
                ' 15000 to expenses.
                sngAIExpensesriskStmp += dtbl.Rows(intCounter)("OthIncome")
                sngOtherDivdndExp = sngOtherDivdndExp + Val(dtbl.Rows(intCounter)("OthIncome").ToString) - Val(dtbl.Rows(intCounter)("OthIncTaxable").ToString)
            ElseIf strIncSource = "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA" Then
                sngSection115BBDA += Val(dtbl.Rows(intCounter)("OthIncTaxable").ToString)
            ElseIf strIncSource = "DEEMED INCOME U/S 115BBE" Then
                ' Each matching info text sets a fixed row, 1 to 6, of column 1. A second row with
                ' the same text overwrites the first instead of adding to it.
                Select Case strIncInfo
                    Case "Cash credits u/s 68"
                        sprOtherGross_Sheet1.Cells(1, 1).Text = Val(dtbl.Rows(intCounter)("OthIncTaxable").ToString)

                    Case "Unexplained investments u/s 69"
                        sprOtherGross_Sheet1.Cells(2, 1).Text = Val(dtbl.Rows(intCounter)("OthIncTaxable").ToString)
                    Case "Unexplained money etc. u/s 69A"
                        sprOtherGross_Sheet1.Cells(3, 1).Text = Val(dtbl.Rows(intCounter)("OthIncTaxable").ToString)
                    Case "Undisclosed investments etc. u/s 69B"
                        sprOtherGross_Sheet1.Cells(4, 1).Text = Val(dtbl.Rows(intCounter)("OthIncTaxable").ToString)
                    Case "Unexplained expenditurte etc. u/s 69C"
                        sprOtherGross_Sheet1.Cells(5, 1).Text = Val(dtbl.Rows(intCounter)("OthIncTaxable").ToString)
                    Case "Amount borrowed or repaid on hundi u/s 69D"
                        sprOtherGross_Sheet1.Cells(6, 1).Text = Val(dtbl.Rows(intCounter)("OthIncTaxable").ToString)
                End Select

                ' The gross sheet's totals are recomputed after each deemed-income row.
                sprOtherGross_Change(Nothing, Nothing)

            ElseIf strIncSource = "INCOME FROM PATENT U/S 115BBF" Then
                sngPatentIncome += Val(dtbl.Rows(intCounter)("OthIncome").ToString)
            ElseIf Val(dtbl.Rows(intCounter)("OthIncTaxable").ToString) <> 0 And Not UCase(strIncInfo).Contains("EXEMPT") Then
                ' The fallback takes any remaining source whose taxable amount is not 0 and puts
                ' it in the Others bucket, with its expenses.
                sngAIExpensesriskStmp += dtbl.Rows(intCounter)("OthIncome")
                sngOtherDivdndExp += dtbl.Rows(intCounter)("OthIncExpenses")
            End If
        Next

        'this is for the common expense records
        strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtbl = GetTable(strsql)
        Dim strMnrExpdescp As String
        Dim intCommonExp As Integer
        If dtbl.Rows.Count > 0 Then
            For intCommonExp = 0 To dtbl.Rows.Count - 1
                ' Only the exact text "Depreciation" goes to the depreciation total. Every other
                ' common expense goes to the section 57 expense total.
                strMnrExpdescp = dtbl.Rows(intCommonExp)("ExpenseDescription")

                Select Case strMnrExpdescp
                    Case "Depreciation"
                        sngRaceHorseDeprecn += dtbl.Rows(intCommonExp)("Amount")
                    Case Else
                        sngOtherDivdndExp += dtbl.Rows(intCommonExp)("Amount")
                End Select

            Next

        End If

        txtDividendsIncome.Text = sngOtherDivdndInc
        txtInterestIncome.Text = sngIntrestInc
        txtRentalIncome.Text = sngRentInc

        Dim intRow As Short
        intRow = 0
        If dtTaxDetails.Rows.Count > 0 Then
            ' Clubbing income from the first tax-detail row joins the Others amount.
            sngAIExpensesriskStmp = sngAIExpensesriskStmp + Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)

        End If

        ' Row 0 holds Others only when that total is not 0. Otherwise the 115BBDA or patent line
        ' moves up to row 0.
        If sngAIExpensesriskStmp <> 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 2).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = sngAIExpensesriskStmp
            intRow = intRow + 1
        End If
        If sngSection115BBDA > 0 Then
            ' The sheet is grown whenever the next row is its last one, so a spare row always
            ' remains. Example: with RowCount 2 and Others in row 0, intRow is 1, so RowCount
            ' becomes 3 and row 1 is written.
            If intRow >= sprOSOther_Sheet1.RowCount - 1 Then sprOSOther_Sheet1.RowCount += 1
            sprOSOther_Sheet1.Cells(intRow, 0).Text = "115BBDA -Dividend income from domestic company"
            sprOSOther_Sheet1.Cells(intRow, 1).Value = sngSection115BBDA
            intRow = intRow + 1
        End If
        If sngPatentIncome > 0 Then
            If intRow >= sprOSOther_Sheet1.RowCount - 1 Then sprOSOther_Sheet1.RowCount += 1
            sprOSOther_Sheet1.Cells(intRow, 0).Text = "115BBF -Tax on income from patent"
            sprOSOther_Sheet1.Cells(intRow, 1).Value = sngPatentIncome
            intRow = intRow + 1
        End If

        'Schedule OS-other
        sprOtherGross_Sheet1.Cells(0, 1).Value = sngWinningInc
        txtExpensesSec57.Text = sngOtherDivdndExp
        txtDepreciationSec57.Text = sngRaceHorseDeprecn
        txtReceiptRaceHorse.Text = sngFrmOwnRaceHorse
        txtDeductionSec57RaceHorse.Text = sngRaceHorseOtherExp

        ' The Change handlers are called last, so their totals see the winnings, expenses and
        ' Others rows written above.
        sprOtherGross_Change(Nothing, Nothing)
        sprOSOther_Change(Nothing, Nothing)

    End Sub


End Class
