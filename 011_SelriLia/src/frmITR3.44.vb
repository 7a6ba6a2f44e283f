' Copies the Schedule OS figures, the other-source and foreign-income (DTAA) rows, and the set-off
' and loss grids from this form's text boxes and spreadsheets into the report held in
' ReportToPreview, one named report field at a time through SetCrText. Numeric values go through
' Val first. Grid rows become numbered fields whose names are built from a prefix plus the row and
' column.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    '******************************************************************************************************
    'For printing the related  values in the report              
    '******************************************************************************************************

    Private Sub PreviewPage7()

        ' Any failing statement, such as a report object name not found in the layout, is skipped,
        ' and filling continues with the next field.
        On Error Resume Next

        'Schedule OS
        SetCrText(ReportToPreview, "txtDividendsIncome", Val(txtDividendsIncome.Text))
        SetCrText(ReportToPreview, "txtInterestIncome", Val(txtInterestIncome.Text))
        SetCrText(ReportToPreview, "txtRentalIncome", Val(txtRentalIncome.Text))

        Dim i, j As Integer
        ' With fewer than four non-empty rows, the combined txtOSOther object is hidden and each
        ' row is printed in its own numbered fields. With four or more rows, txtOSOther is shown
        ' and no per-row fields are written. For example, two rows give i = 0 and 1, filling
        ' txtOSDetail1/txtOtherGrossIncome1d1 and txtOSDetail2/txtOtherGrossIncome1d2.
        If sprOSOther_Sheet1.NonEmptyRowCount < 4 Then

            CType(ReportToPreview, ReportDocument).ReportDefinition.Sections("DetailSection6").ReportObjects("txtOSOther").ObjectFormat.EnableSuppress = True
            For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtOSDetail" & (i + 1).ToString & "", sprOSOther_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtOtherGrossIncome1d" & (i + 1).ToString & "", Val(sprOSOther_Sheet1.Cells(i, 1).Value))
            Next

        Else
            CType(ReportToPreview, ReportDocument).ReportDefinition.Sections("DetailSection6").ReportObjects("txtOSOther").ObjectFormat.EnableSuppress = False
        End If

        SetCrText(ReportToPreview, "txtOtherGrossIncome", Val(txtOtherGrossIncome.Text))

        'Schedule OS - Section II
        If sprOS2_Sheet1.NonEmptyRowCount < 3 Then
            For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
                ' The country field joins the text of columns 0 and 1 with no separator between
                ' them.
                SetCrText(ReportToPreview, "txtScheduleOS1fCountry" & (i + 1).ToString & "", sprOS2_Sheet1.Cells(i, 0).Text & sprOS2_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fArticle" & (i + 1).ToString & "", sprOS2_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fTax" & (i + 1).ToString & "", sprOS2_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fTRC" & (i + 1).ToString & "", sprOS2_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fSection" & (i + 1).ToString & "", sprOS2_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fAmount" & (i + 1).ToString & "", Val(sprOS2_Sheet1.Cells(i, 6).Value))

            Next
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

        Dim rows, cols As Integer
        ' Column 0 is skipped and blank cells are left out. The field name is prefix, then row
        ' number, then column. For example, row index 1, column 3 becomes "txtCYLA23".
        For rows = 0 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1
            For cols = 1 To sprCurrYearSetoff_Sheet1.NonEmptyColumnCount - 1
                If sprCurrYearSetoff_Sheet1.Cells(rows, cols).Text <> "" Then
                    SetCrText(ReportToPreview, "txtCYLA" & (rows + 1).ToString & "" & cols.ToString & "", Val(sprCurrYearSetoff_Sheet1.Cells(rows, cols).Value))
                End If
            Next
        Next

        For rows = 0 To sprSetoffBfLosses_Sheet1.NonEmptyRowCount - 1
            For cols = 1 To sprSetoffBfLosses_Sheet1.NonEmptyColumnCount - 1
                If sprSetoffBfLosses_Sheet1.Cells(rows, cols).Text <> "" Then
                    SetCrText(ReportToPreview, "txtBFLA" & (rows + 1).ToString & "" & cols.ToString & "", Val(sprSetoffBfLosses_Sheet1.Cells(rows, cols).Value))
                End If
            Next
        Next

        ' Exactly twelve rows are always sent, whatever the row count. Columns run from 1 to two
        ' less than the non-empty column count, so column 0 and the last non-empty column are
        ' excluded. Cell text is passed unconverted, blanks included.
        For rows = 0 To 11
            For cols = 1 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 2
                SetCrText(ReportToPreview, "txtCFL" & (rows + 1).ToString & "" & cols.ToString & "", sprBfCfLosses_Sheet1.Cells(rows, cols).Text)
            Next
        Next

    End Sub

End Class
