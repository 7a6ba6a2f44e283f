' Copies figures from the form's text boxes and spreadsheet grids into named text objects of the
' Crystal Reports document in ReportToPreview, with one procedure per report page. Most single
' figures pass through Val, so blank or non-numeric text is written as 0. Grid rows go to numbered
' report fields whose names are built from the row index and sometimes the column index. Some
' sections copy rows only when the grid is small enough, and otherwise show an "attached" object
' instead. Each procedure runs under On Error Resume Next, so a statement that fails is skipped
' and the rest still run.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the other-sources income page: fixed totals first, then up to two small grids, then
    ''' the section 57 and race-horse figures.
    ''' </summary>
    Private Sub PreviewPage12()

        On Error Resume Next
        SetCrText(ReportToPreview, "Text3171", Val(txtDividendsIncome.Text))
        SetCrText(ReportToPreview, "Text3172", Val(txtInterestIncome.Text))
        SetCrText(ReportToPreview, "Text3173", Val(txtRentalIncome.Text))
        ' Only 0 to 3 rows fit the numbered fields; with 4 or more rows the attached-details
        ' object stays visible and no rows are copied.
        If sprOSOther_Sheet1.NonEmptyRowCount < 4 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtOSDetailsAttached").ObjectFormat.EnableSuppress = True
            ' With no non-empty rows the loop runs 0 To -1 and does nothing.
            For intRow As Integer = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtOSDetail" & (intRow + 1).ToString, sprOSOther_Sheet1.Cells(intRow, 0).Text)
                ' The suffix is the row index plus one, so grid row 0 fills txtOSDetail1 and
                ' txtOtherGrossIncome1d1; column 0 is copied as text and column 1 through Val.
                SetCrText(ReportToPreview, "txtOtherGrossIncome1d" & (intRow + 1).ToString, Val(sprOSOther_Sheet1.Cells(intRow, 1).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtOSDetailsAttached").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "Text3177", Val(txtOtherGrossIncome.Text))

        SetCrText(ReportToPreview, "Text3178", Val(txtTotalOtherSourcesIncome.Text))

        SetCrText(ReportToPreview, "Text3207", Val(txtWinningFromLotteries.Text))
        SetCrText(ReportToPreview, "Text3208", Val(txtOthIncomeUndXIIA.Text))

        ' A lower threshold than the grid above: at most 2 rows are copied before the attached
        ' object is shown instead.
        If sprOS2_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtOSDetails2Attached").ObjectFormat.EnableSuppress = True
            For intRow As Integer = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
                ' Columns 0 and 1 are joined with no separator into one country field.
                SetCrText(ReportToPreview, "txtScheduleOS1fCountry" & (intRow + 1).ToString, sprOS2_Sheet1.Cells(intRow, 0).Text & sprOS2_Sheet1.Cells(intRow, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fArticle" & (intRow + 1).ToString, sprOS2_Sheet1.Cells(intRow, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fTax" & (intRow + 1).ToString, sprOS2_Sheet1.Cells(intRow, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fTRC" & (intRow + 1).ToString, sprOS2_Sheet1.Cells(intRow, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleOS1fSection" & (intRow + 1).ToString, sprOS2_Sheet1.Cells(intRow, 5).Text)
                ' Only the amount column is converted with Val; columns 2 to 5 go to the report as
                ' raw text.
                SetCrText(ReportToPreview, "txtScheduleOS1fAmount" & (intRow + 1).ToString, Val(sprOS2_Sheet1.Cells(intRow, 6).Value))
            Next

        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtOSDetails2Attached").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "Text2567", Val(txtDTAA.Text))
        SetCrText(ReportToPreview, "Text2565", Val(txtIncChrgAtSpecialRate.Text))
        SetCrText(ReportToPreview, "Text3210", Val(txtBalanceOtherSources.Text))
        SetCrText(ReportToPreview, "Text3211", Val(txtExpensesSec57.Text))
        SetCrText(ReportToPreview, "Text3212", Val(txtDepreciationSec57.Text))
        SetCrText(ReportToPreview, "Text3213", Val(txtTotalSec57.Text))

        SetCrText(ReportToPreview, "Text3214", Val(txtIncomeFrmOthSrc.Text))
        SetCrText(ReportToPreview, "Text3362", Val(txtOtherIncomeOthSource.Text))
        SetCrText(ReportToPreview, "Text3361", Val(txtReceiptRaceHorse.Text))
        SetCrText(ReportToPreview, "Text3360", Val(txtDeductionSec57RaceHorse.Text))
        SetCrText(ReportToPreview, "Text3363", Val(txtBalanceRaceHorseIncome.Text))
        SetCrText(ReportToPreview, "Text3364", Val(txtOtherSourceIncome.Text))

    End Sub
    ''' <summary>
    ''' Fills the loss set-off page from three grids and the UD schedule, naming each field by row
    ''' and column.
    ''' </summary>
    Private Sub PreviewPage13()
        On Error Resume Next
        ' Column 0 is skipped; the name joins row+1 and the column index directly, e.g. row 1,
        ' column 3 gives "txtCYLA23".
        For intRow As Integer = 0 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1
            For intCol As Integer = 1 To sprCurrYearSetoff_Sheet1.NonEmptyColumnCount - 1
                If sprCurrYearSetoff_Sheet1.Cells(intRow, intCol).Text <> "" Then
                    SetCrText(ReportToPreview, "txtCYLA" & (intRow + 1).ToString & intCol.ToString, Val(sprCurrYearSetoff_Sheet1.Cells(intRow, intCol).Text))
                End If
            Next
        Next

        For intRow As Integer = 0 To sprSetoffBfLosses_Sheet1.NonEmptyRowCount - 1
            For intCol As Integer = 1 To sprSetoffBfLosses_Sheet1.NonEmptyColumnCount - 1

                ' Unlocked cells are written even when empty, so input cells always get a value,
                ' while locked cells are written only when they show text.
                If sprSetoffBfLosses_Sheet1.Cells(intRow, intCol).Locked = False Or sprSetoffBfLosses_Sheet1.Cells(intRow, intCol).Text <> "" Then
                    SetCrText(ReportToPreview, "txtBFLA" & (intRow + 1).ToString & intCol.ToString, Val(sprSetoffBfLosses_Sheet1.Cells(intRow, intCol).Value))
                End If
            Next
        Next

        For intRow As Integer = 0 To sprBfCfLosses_Sheet1.NonEmptyRowCount - 1
            ' The upper bound NonEmptyColumnCount - 2 leaves out the last non-empty column as well
            ' as column 0, and cell text is passed without Val.
            For intCol As Integer = 1 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 2
                If sprBfCfLosses_Sheet1.Cells(intRow, intCol).Text <> "" Then
                    SetCrText(ReportToPreview, "txtCFL" & (intRow + 1).ToString & intCol.ToString, sprBfCfLosses_Sheet1.Cells(intRow, intCol).Text)
                End If
            Next
        Next

        ' The UD grid is copied only when the third or sixth UD box holds a positive amount; here
        ' columns start at 0 and both indexes are shifted by one, e.g. row 0, column 0 gives
        ' "txtUD11".
        If txtUD3.Text > 0 Or txtUD6.Text > 0 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("").ObjectFormat.EnableSuppress = True
            For intRow As Integer = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
                For intCol As Integer = 0 To sprSchUD_Sheet1.NonEmptyColumnCount - 1
                    If sprSchUD_Sheet1.Cells(intRow, intCol).Text <> "" Then
                        SetCrText(ReportToPreview, "txtUD" & (intRow + 1).ToString & (intCol + 1).ToString, sprSchUD_Sheet1.Cells(intRow, intCol).Text)
                    End If
                Next
            Next
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("").ObjectFormat.EnableSuppress = False
        End If
        ' The six UD totals are written as raw text, not through Val.
        SetCrText(ReportToPreview, "Text648", txtUD1.Text)
        SetCrText(ReportToPreview, "Text647", txtUD2.Text)
        SetCrText(ReportToPreview, "Text646", txtUD3.Text)
        SetCrText(ReportToPreview, "Text645", txtUD4.Text)
        SetCrText(ReportToPreview, "Text644", txtUD5.Text)
        SetCrText(ReportToPreview, "Text643", txtUD6.Text)

    End Sub
    ''' <summary>
    ''' Fills the page for the 10A and 10AA schedules; both attached objects are hidden and every
    ''' row with a year is copied.
    ''' </summary>
    Private Sub PreviewPage14()
        On Error Resume Next
        ReportToPreview.ReportDefinition.ReportObjects.Item("txt10AAttached").ObjectFormat.EnableSuppress = True
        For Row As Integer = 0 To sprSch10A_Sheet1.NonEmptyRowCount - 1
            ' Rows with a blank first cell are skipped, but numbering still follows the row index,
            ' so a skipped row leaves its numbered fields unset.
            If sprSch10A_Sheet1.Cells(Row, 0).Text <> "" Then
                SetCrText(ReportToPreview, "txtSec10AAY" & (Row + 1).ToString, sprSch10A_Sheet1.Cells(Row, 0).Text)
                SetCrText(ReportToPreview, "txtSec10ASEAmount" & (Row + 1).ToString, sprSch10A_Sheet1.Cells(Row, 1).Text)
            End If
        Next
        ' The total comes from its own text box and is not summed from the grid rows.
        SetCrText(ReportToPreview, "txtTotalSec10ASEZone", Val(txtTotalSch10A.Text))
        ReportToPreview.ReportDefinition.ReportObjects.Item("txt10AAAttached").ObjectFormat.EnableSuppress = True
        For Row As Integer = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            If sprSch10AA_Sheet1.Cells(Row, 0).Text <> "" Then
                SetCrText(ReportToPreview, "txtSec10AASEAY" & (Row + 1).ToString, sprSch10AA_Sheet1.Cells(Row, 0).Text)
                SetCrText(ReportToPreview, "txtSec10AASEAmount" & (Row + 1).ToString, sprSch10AA_Sheet1.Cells(Row, 1).Text)
            End If
        Next
        SetCrText(ReportToPreview, "txtTotalSec10AASEZone", Val(txtTotalSch10AA.Text))
    End Sub

  End Class
