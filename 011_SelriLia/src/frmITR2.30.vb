' Fills the report preview for two pages of the form. Each step reads a text box or a grid cell
' and hands a report field name and its value to SetCrText on ReportToPreview. Amounts pass
' through Val, so blank or non-numeric text becomes 0, while labels are passed as text. Grid rows
' map to numbered report fields whose names are built from the row and column index. Both methods
' start with On Error Resume Next, so a lookup or write that fails is skipped and the remaining
' fields are still filled.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage5()
        On Error Resume Next
        SetCrText(ReportToPreview, "txtDividendsIncome", Val(txtDividendsIncome.Text))
        SetCrText(ReportToPreview, "txtInterestIncome", Val(txtInterestIncome.Text))
        SetCrText(ReportToPreview, "txtRentalIncome", Val(txtRentalIncome.Text))
        ' With up to three filled rows, the single txtOSOther object in DetailSection9 is hidden
        ' and each row goes to its own numbered pair of fields. For example, row index 0 fills
        ' txtOSDetail1 and txtOtherGrossIncome1d1. With four or more rows the object stays visible
        ' and no per-row fields are set.
        If sprOSOther_Sheet1.NonEmptyRowCount < 4 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection9").ReportObjects("txtOSOther").ObjectFormat.EnableSuppress = True
            For i As Integer = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtOSDetail" & (i + 1).ToString, sprOSOther_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtOtherGrossIncome1d" & (i + 1).ToString, Val(sprOSOther_Sheet1.Cells(i, 1).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection9").ReportObjects("txtOSOther").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtOtherGrossIncome", Val(txtOtherGrossIncome.Text))
        ' This follows the same switch with a limit of two rows. The country field joins the text
        ' of columns 0 and 1 with no separator between them.
        If sprOS2_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection55").ReportObjects("txtOS2").ObjectFormat.EnableSuppress = True
            For k As Integer = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleOS1fCountry" & (k + 1).ToString, sprOS2_Sheet1.Cells(k, 0).Text & sprOS2_Sheet1.Cells(k, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fArticle" & (k + 1).ToString, sprOS2_Sheet1.Cells(k, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fTax" & (k + 1).ToString, sprOS2_Sheet1.Cells(k, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fTRC" & (k + 1).ToString, sprOS2_Sheet1.Cells(k, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fSection" & (k + 1).ToString, sprOS2_Sheet1.Cells(k, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fAmount" & (k + 1).ToString, Val(sprOS2_Sheet1.Cells(k, 6).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection55").ReportObjects("txtOS2").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtScheduleOS1fiii", Val(txtDTAA.Text))
        SetCrText(ReportToPreview, "txtTotalOtherSourcesIncome", Val(txtTotalOtherSourcesIncome.Text))
        SetCrText(ReportToPreview, "txtWinningFromLotteries", Val(txtWinningFromLotteries.Text))
        SetCrText(ReportToPreview, "txtOthIncomeUndXIIA", Val(txtOthIncomeUndXIIA.Text))
        SetCrText(ReportToPreview, "txtIncChrgAtSpecialRate", Val(txtIncChrgAtSpecialRate.Text))
        SetCrText(ReportToPreview, "txtBalanceOtherSources", Val(txtBalanceOtherSources.Text))
        SetCrText(ReportToPreview, "txtExpensesSec57", Val(txtExpensesSec57.Text))
        SetCrText(ReportToPreview, "txtDepreciationSec57", Val(txtDepreciationSec57.Text))
        SetCrText(ReportToPreview, "txtTotalSec57", Val(txtTotalSec57.Text))
        SetCrText(ReportToPreview, "txtIncomeFrmOthSrc", Val(txtIncomeFrmOthSrc.Text))
        SetCrText(ReportToPreview, "txtOtherIncomeOthSource", Val(txtOtherIncomeOthSource.Text))
        SetCrText(ReportToPreview, "txtReceiptRaceHorse", Val(txtReceiptRaceHorse.Text))
        SetCrText(ReportToPreview, "txtDeductionSec57RaceHorse", Val(txtDeductionSec57RaceHorse.Text))
        SetCrText(ReportToPreview, "txtBalanceRaceHorseIncome", Val(txtBalanceRaceHorseIncome.Text))
        SetCrText(ReportToPreview, "txtOtherSourceIncome", Val(txtOtherSourceIncome.Text))


        ' Column 0 is skipped and only non-blank cells are written. The field name appends the
        ' 1-based row and the column index, so row index 2, column 3 sets txtCYLA33.
        For i As Integer = 0 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1
            For j As Integer = 1 To sprCurrYearSetoff_Sheet1.NonEmptyColumnCount - 1
                If sprCurrYearSetoff_Sheet1.Cells(i, j).Text <> "" Then
                    SetCrText(ReportToPreview, "txtCYLA" & (i + 1).ToString & j.ToString, Val(sprCurrYearSetoff_Sheet1.Cells(i, j).Value))
                End If
            Next
        Next
    End Sub
    Private Sub PreviewPage6()
        On Error Resume Next
        ' This uses the same naming scheme as the current-year grid, with txtBFLA as the prefix.
        For i As Integer = 0 To sprSetoffBfLosses_Sheet1.NonEmptyRowCount - 1
            For j As Integer = 1 To sprSetoffBfLosses_Sheet1.NonEmptyColumnCount - 1
                If sprSetoffBfLosses_Sheet1.Cells(i, j).Text <> "" Then
                    SetCrText(ReportToPreview, "txtBFLA" & (i + 1).ToString & j.ToString, Val(sprSetoffBfLosses_Sheet1.Cells(i, j).Value))
                End If
            Next
        Next

        ' Rows 0 to 7 are sent as cell text starting from column 1, while rows 8 to 11 below are
        ' sent as numbers starting from column 2. Both loops stop before the last non-empty
        ' column.
        For i As Integer = 0 To 7
            For j As Integer = 1 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 2
                SetCrText(ReportToPreview, "txtCFL" & (i + 1).ToString & j.ToString, sprBfCfLosses_Sheet1.Cells(i, j).Text)
            Next
        Next

        For i As Short = 8 To 11
            For j As Integer = 2 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 2
                SetCrText(ReportToPreview, "txtCFL" & (i + 1).ToString & j.ToString, Val(sprBfCfLosses_Sheet1.Cells(i, j).Value))
            Next
        Next

        For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                Dim textBoxName As String = ""
                ' Column 0 holds the deduction code that names the report field. Two codes map to
                ' fixed names, and any other code becomes txt plus the trimmed code, so 80C gives
                ' txt80C.
                Select Case sprDeduction_Sheet1.Cells(i, 0).Text
                    Case "80CCDEmployeeOrSE"
                        textBoxName = "txt80CCD1"
                    Case "80CCDEmployer"
                        textBoxName = "txt80CCD2"
                    Case Else
                        textBoxName = "txt" & sprDeduction_Sheet1.Cells(i, 0).Text.Trim
                End Select
                SetCrText(ReportToPreview, textBoxName, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
            End If
        Next

        ' The total comes from the form's txtTotalDeduction box rather than from summing the grid
        ' rows above.
        SetCrText(ReportToPreview, "txtTotalDeduction_AY2009", Val(txtTotalDeduction.Text))

    End Sub

End Class
