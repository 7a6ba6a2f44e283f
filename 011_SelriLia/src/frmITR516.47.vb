' Fills the "other sources" income schedule and splits brought-forward capital losses across
' quarterly columns. FillScheduleOS reads the OthIncome and OthIncomeCommonExpenses tables for the
' current assessee and assessment year and sums the amounts by category. It writes the totals to
' text boxes and to the sprOSOther grid, then calls sprOSOther_Change so the totals that depend on
' that grid are recalculated. FillCGQuartlyBreakUp works only on the two set-off grids.
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleOS()


        ' Any runtime error, such as a DBNull added directly to a Double, is logged under L1 and
        ' the routine then leaves through Exitit.
        On Error GoTo L1
        Dim DivInc As Double = 0
        Dim IntInc As Double = 0
        Dim RentInc As Double = 0
        Dim RHInc As Double = 0
        Dim OthWinInc As Double = 0
        Dim TaxInc As Double = 0
        Dim TotExp As Double = 0
        Dim DepInc As Double = 0
        Dim RHExp As Double = 0
        Dim i As Integer
        Dim dtInc As DataTable = New DataTable
        Dim srcIncome As String
        Dim strOthIncomeOtherInfo As String
        ' MinorNo '0' keeps only the assessee's own rows; clubbed income is added later from
        ' dtTaxDetails.
        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        dtInc = Connect.GetTable(strsql)
        If dtInc.Rows.Count > 0 Then
            For i = 0 To dtInc.Rows.Count - 1
                srcIncome = UCase(dtInc.Rows(i).Item("strOthIncomeSource").ToString())
                strOthIncomeOtherInfo = IIf(IsDBNull(dtInc.Rows(i).Item("OthIncOthInfo")), "", dtInc.Rows(i).Item("OthIncOthInfo").ToString())
                ' The order of these branches matters. PPF interest, accrued Sukanya Samriddhi
                ' interest and rows whose other info contains "EXEMPT" are skipped before the
                ' general INTEREST, RENT and WINNINGS substring checks can count them.
                If srcIncome = "OTHER DIVIDEND" Then
                    DivInc += dtInc.Rows(i).Item("OthIncome")
                    TotExp += dtInc.Rows(i).Item("OthIncExpenses")
                ElseIf srcIncome = "PPF INTEREST" Then
                ElseIf srcIncome.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then
                ElseIf UCase(strOthIncomeOtherInfo).Contains("EXEMPT") Then
                ElseIf srcIncome = "FAMILY PENSION" Then
                    ' Family pension adds the OthIncTaxable column rather than the gross
                    ' OthIncome.
                    TaxInc += dtInc.Rows(i).Item("OthIncTaxable")
                    TotExp += dtInc.Rows(i).Item("OthIncExpenses")
                ElseIf srcIncome.Contains("INTEREST") Then
                    ' Only this branch goes through Val, so a null amount counts as 0 here instead
                    ' of raising an error.
                    IntInc += Val(dtInc.Rows(i).Item("OthIncome").ToString)
                    TotExp += Val(dtInc.Rows(i).Item("OthIncExpenses").ToString)
                ElseIf srcIncome.Contains("RENT") Then
                    RentInc += dtInc.Rows(i).Item("OthIncome")
                    TotExp += dtInc.Rows(i).Item("OthIncExpenses")
                ElseIf srcIncome = "INCOME FROM OWNING RACE HORSES" Then
                    ' Race-horse receipts and expenses are kept apart from TotExp and shown in
                    ' their own boxes.
                    RHInc += dtInc.Rows(i).Item("OthIncome")
                    RHExp += dtInc.Rows(i).Item("OthIncExpenses")
                ElseIf srcIncome.Contains("WINNINGS") Then
                    ' Winnings carry no expenses.
                    OthWinInc += dtInc.Rows(i).Item("OthIncome")
                ElseIf Val(dtInc.Rows(i).Item("OthIncTaxable").ToString) <> 0 And Not UCase(strOthIncomeOtherInfo).Contains("EXEMPT") Then
                    TaxInc += dtInc.Rows(i).Item("OthIncome")
                    TotExp += dtInc.Rows(i).Item("OthIncExpenses")
                End If
            Next
        End If

        strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtInc = Connect.GetTable(strsql)
        If dtInc.Rows.Count > 0 Then
            For i = 0 To dtInc.Rows.Count - 1
                srcIncome = dtInc.Rows(i).Item("ExpenseDescription")
                ' This comparison is case-sensitive, so only rows described exactly as
                ' "Depreciation" go to DepInc. Every other common expense is added to the general
                ' total.
                If srcIncome = "Depreciation" Then
                    DepInc += dtInc.Rows(i).Item("Amount")
                Else
                    TotExp += dtInc.Rows(i).Item("Amount")
                End If
            Next
        End If


        txtDividendsIncome.Text = DivInc
        txtInterestIncome.Text = IntInc
        txtRentalIncome.Text = RentInc

        Dim intRow As Int16 = 0
        If dtTaxDetails.Rows.Count > 0 Then
            TaxInc += IIf(IsDBNull(dtTaxDetails.Rows(0).Item("ClubbingIncome")), 0, Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString))

        End If

        ' Grid rows are filled in order. With both totals nonzero, "Others" takes row 0 and
        ' winnings take row 1; with no taxable total, winnings take row 0.
        If TaxInc <> 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = TaxInc
            intRow = intRow + 1
        End If
        If OthWinInc <> 0 Then
            sprOSOther_Sheet1.Cells(intRow, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprOSOther_Sheet1.Cells(intRow, 1).Value = OthWinInc
        End If

        txtExpensesSec57.Text = TotExp
        txtDepreciationSec57.Text = DepInc
        txtReceiptRaceHorse.Text = RHInc
        txtDeductionSec57RaceHorse.Text = RHExp
        sprOSOther_Change(Nothing, Nothing)

Exitit:
        Exit Sub
L1:

        Call ClsError.LogError("frmITR2 - FillScheduleOS")
        ClsError.ReportErrors()
        Resume Exitit
    End Sub
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Int16, ByVal intCGRow As Int16)
        Dim dblLoss As Double
        ' The loss in column 5 is spread across columns 1 to 4 of the capital-gain row, and each
        ' column is capped at the loss that remains. Example: a loss of 100 against 40, 30, 50 and
        ' 20 leaves 40 and 30, sets column 3 to 30 and column 4 to 0.
        dblLoss = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)
        If dblLoss > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value) Then
            dblLoss = dblLoss - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value)
        Else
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
        Else : sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0 : sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0 : sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
        If dblLoss > 0 Then
            If dblLoss > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblLoss = dblLoss - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblLoss
                dblLoss = 0
            End If
        Else : sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0 : sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
        If dblLoss > 0 Then
            ' Column 4 takes whatever loss remains even if that exceeds its old value. Example: a
            ' loss of 150 against 40, 30, 50 and 20 leaves 30 here.
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblLoss
            dblLoss = 0
        Else : sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
    End Sub
End Class
