' Copies values from the form's text boxes and spreadsheet grids into named text objects of the
' Crystal report held in ReportToPreview, with one private routine per schedule. Each routine
' calls SetCrText with object names built by appending row and column numbers to a fixed prefix.
' For grids with only a few filled rows, the rows go into fixed report slots and an attachment
' notice object is suppressed. Otherwise the notice is shown and the rows are not copied. Amounts
' pass through Val, so blank or non-numeric text becomes 0, and every routine needs
' ReportToPreview to already hold a report that defines these objects.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Preview Schedules"

    Private Sub PreviewScheduleOS()
        Dim I As Integer
        Dim k As Integer

        ' Val reads only the leading numeric part of the text, so "12.5x" is written as 12.5 and
        ' an empty box as 0.
        SetCrText(ReportToPreview, "txtDividendsIncome", CStr(Val(txtDividendsIncome.Text)))
        SetCrText(ReportToPreview, "txtInterestIncome", CStr(Val(txtInterestIncome.Text)))
        SetCrText(ReportToPreview, "txtRentalIncome", CStr(Val(txtRentalIncome.Text)))

        With sprOSOther_Sheet1
            ' Zero to three filled rows fit the fixed slots txtOSDetail1 to txtOSDetail3, so the
            ' txtOS1 notice is hidden. With four or more rows the notice is shown and no rows are
            ' written. For example, two rows fill slots 1 and 2.
            If .NonEmptyRowCount < 4 Then
                ReportToPreview.ReportDefinition.ReportObjects("txtOS1").ObjectFormat.EnableSuppress = True
                For I = 0 To .NonEmptyRowCount - 1
                    SetCrText(ReportToPreview, "txtOSDetail" & I + 1, .Cells(I, 0).Text)
                    ' Column 1 holds the amount, so it goes through Val while column 0 is copied
                    ' as plain text.
                    SetCrText(ReportToPreview, "txtOtherGrossIncome1d" & I + 1, CStr(Val(.Cells(I, 1).Value)))
                Next
            Else
                ReportToPreview.ReportDefinition.ReportObjects("txtOS1").ObjectFormat.EnableSuppress = False
            End If

        End With

        SetCrText(ReportToPreview, "txtOtherGrossIncomeTotal", CStr(Val(txtOtherGrossIncome.Text)))
        SetCrText(ReportToPreview, "txtTotalOtherSourcesIncome", CStr(Val(txtTotalOtherSourcesIncome.Text)))
        SetCrText(ReportToPreview, "txtWinningFromLotteries", CStr(Val(txtWinningFromLotteries.Text)))
        SetCrText(ReportToPreview, "txtOthIncomeUndXIIA", CStr(Val(txtOthIncomeUndXIIA.Text)))

        With sprOS2_Sheet1
            ' This grid has only two report slots. One or two filled rows are written, and three
            ' or more switch on the txtOS2 notice instead.
            If .NonEmptyRowCount < 3 Then
                ReportToPreview.ReportDefinition.ReportObjects("txtOS2").ObjectFormat.EnableSuppress = True
                For k = 0 To .NonEmptyRowCount - 1
                    ' Columns 0 and 1 are joined with no separator into a single country slot.
                    SetCrText(ReportToPreview, "txtScheduleOS1fCountry" & k + 1, .Cells(k, 0).Text & .Cells(k, 1).Text)
                    SetCrText(ReportToPreview, "txtScheduleOS1fArticle" & k + 1, .Cells(k, 2).Text)
                    SetCrText(ReportToPreview, "txtScheduleOS1fTax" & k + 1, .Cells(k, 3).Text)
                    SetCrText(ReportToPreview, "txtScheduleOS1fTRC" & k + 1, .Cells(k, 4).Text)
                    SetCrText(ReportToPreview, "txtScheduleOS1fSection" & k + 1, .Cells(k, 5).Text)
                    SetCrText(ReportToPreview, "txtScheduleOS1fAmount" & k + 1, CStr(Val(.Cells(k, 6).Value)))
                Next
            Else
                ReportToPreview.ReportDefinition.ReportObjects("txtOS2").ObjectFormat.EnableSuppress = False
            End If
        End With

        SetCrText(ReportToPreview, "txtScheduleOS1fiii", CStr(Val(txtDTAA.Text)))
        SetCrText(ReportToPreview, "txtIncChrgAtSpecialRate", CStr(Val(txtIncChrgAtSpecialRate.Text)))

        SetCrText(ReportToPreview, "txtBalanceOtherSources", CStr(Val(txtBalanceOtherSources.Text)))
        SetCrText(ReportToPreview, "txtExpensesSec57", CStr(Val(txtExpensesSec57.Text)))
        SetCrText(ReportToPreview, "txtDepreciationSec57", CStr(Val(txtDepreciationSec57.Text)))
        SetCrText(ReportToPreview, "txtTotalSec57", CStr(Val(txtTotalSec57.Text)))
        SetCrText(ReportToPreview, "txtIncomeFrmOthSrc", CStr(Val(txtIncomeFrmOthSrc.Text)))
        SetCrText(ReportToPreview, "txtOtherIncomeOthSource", CStr(Val(txtOtherIncomeOthSource.Text)))
        SetCrText(ReportToPreview, "txtReceiptRaceHorse", CStr(Val(txtReceiptRaceHorse.Text)))
        SetCrText(ReportToPreview, "txtDeductionSec57RaceHorse", CStr(Val(txtDeductionSec57RaceHorse.Text)))
        SetCrText(ReportToPreview, "txtBalanceRaceHorseIncome", CStr(Val(txtBalanceRaceHorseIncome.Text)))
        SetCrText(ReportToPreview, "txtOtherSourceIncome1", CStr(Val(txtOtherSourceIncome.Text)))

    End Sub


    Private Sub PreviewScheduleCYLA()
        Dim CntRow As Integer
        Dim CntCol As Integer
        Dim nr As Integer
        Dim nl As Integer

        With sprCurrYearSetoff_Sheet1
            ' The inner loop starts at column 1, so column 0 is never sent.
            For nr = 0 To .NonEmptyRowCount - 1
                For nl = 1 To .NonEmptyColumnCount - 1
                    If .Cells(nr, nl).Text <> "" Then
                        ' The object name is the prefix followed by the 1-based row and the raw
                        ' column index. For example, nr=0 and nl=3 give "txtCYLA13". An empty cell
                        ' is skipped, so its report object keeps whatever text the report already
                        ' had.
                        SetCrText(ReportToPreview, "txtCYLA" & CStr(nr + 1) + nl.ToString, CStr(Val(.Cells(nr, nl).Value)))
                    End If
                Next
            Next nr
        End With
    End Sub

    Private Sub PreviewScheduleBFLA()
        Dim CntRow As Integer
        Dim CntCol As Integer
        Dim nr As Integer
        Dim nl As Integer

        With sprSetoffBfLosses_Sheet1
            For nr = 0 To .NonEmptyRowCount - 1
                For nl = 1 To .NonEmptyColumnCount - 1
                    If .Cells(nr, nl).Text <> "" Then
                        ' The naming follows the CYLA routine: row 2, column 4 (nr=1, nl=4)
                        ' becomes "txtBFLA24".
                        SetCrText(ReportToPreview, "txtBFLA" & CStr(nr + 1) + nl.ToString, CStr(Val(.Cells(nr, nl).Value)))
                    End If
                Next
            Next nr
        End With
    End Sub

    Private Sub PreviewScheduleCFL()
        Dim nr As Integer
        Dim ncF As Integer
        Dim nrF As Short
        Dim ndf As Integer

        With sprBfCfLosses_Sheet1
            ' Rows 0 to 7 are read whatever the grid's filled-row count is. Columns run from 1 to
            ' NonEmptyColumnCount-2, so the last filled column is not copied, and cell text goes
            ' across unchanged.
            For nr = 0 To 7
                For ncF = 1 To .NonEmptyColumnCount - 2
                    SetCrText(ReportToPreview, "txtCFL" & CStr(nr + 1) + ncF.ToString, .Cells(nr, ncF).Text)
                Next
            Next
            ' Rows 8 to 11 are sent as numbers and start at column 2. For example, nrF=8 and ndf=2
            ' give "txtCFL92".
            For nrF = 8 To 11
                For ndf = 2 To .NonEmptyColumnCount - 2
                    SetCrText(ReportToPreview, "txtCFL" & CStr(nrF + 1) + ndf.ToString, CStr(Val(.Cells(nrF, ndf).Value)))
                Next
            Next
        End With
    End Sub

    Private Sub PreviewScheduleUD()
        ' Any runtime error in this routine, such as a report object name the report lacks, is
        ' passed over and execution continues with the next statement.
        On Error Resume Next
        Dim I As Integer
        Dim rc As Integer
        Dim cc As Integer
        Dim l As Integer

        With sprSchUD_Sheet1
            ' Up to four filled rows are written. Both row and column are 1-based in the name, so
            ' rc=0 and cc=0 give "txtUD11". Five or more rows show the txtUDAttach notice instead.
            If .NonEmptyRowCount < 5 Then
                ReportToPreview.ReportDefinition.ReportObjects("txtUDAttach").ObjectFormat.EnableSuppress = True
                For rc = 0 To .NonEmptyRowCount - 1
                    For cc = 0 To .NonEmptyColumnCount - 1
                        If .Cells(rc, cc).Text <> "" Then
                            SetCrText(ReportToPreview, "txtUD" & CStr(rc + 1) + (cc + 1).ToString, .Cells(rc, cc).Text)
                        End If
                    Next
                Next
            Else
                ReportToPreview.ReportDefinition.ReportObjects("txtUDAttach").ObjectFormat.EnableSuppress = False
            End If
        End With

        ' The six summary boxes map to fixed names txtU72 to txtU77, whatever the grid size.
        SetCrText(ReportToPreview, "txtU72", CStr(Val(txtUD1.Text)))
        SetCrText(ReportToPreview, "txtU73", CStr(Val(txtUD2.Text)))
        SetCrText(ReportToPreview, "txtU74", CStr(Val(txtUD3.Text)))
        SetCrText(ReportToPreview, "txtU75", CStr(Val(txtUD4.Text)))
        SetCrText(ReportToPreview, "txtU76", CStr(Val(txtUD5.Text)))
        SetCrText(ReportToPreview, "txtU77", CStr(Val(txtUD6.Text)))

    End Sub

    Private Sub PreviewSchedule10A()
        On Error Resume Next
        Dim CntRow As Integer
        Dim CntCol As Integer

        With sprSch10A_Sheet1
            ' The notice is looked up inside the "SchCG_OS" section. More than four rows show it,
            ' and up to four rows are copied into slots 1 to 4.
            If .NonEmptyRowCount > 4 Then
                ReportToPreview.ReportDefinition.Sections("SchCG_OS").ReportObjects("txt10AAttach").ObjectFormat.EnableSuppress = False
            Else

                ReportToPreview.ReportDefinition.Sections("SchCG_OS").ReportObjects("txt10AAttach").ObjectFormat.EnableSuppress = True

                For CntRow = 0 To .NonEmptyRowCount - 1
                    ' CntCol is never assigned, so it stays 0 and a row is skipped only when its
                    ' first column is empty.
                    If .Cells(CntRow, CntCol).Text <> "" Then
                        SetCrText(ReportToPreview, "txtSec10AAY" & CStr(CntRow + 1), .Cells(CntRow, 0).Text)
                        SetCrText(ReportToPreview, "txtSec10ASTPark" & CStr(CntRow + 1), .Cells(CntRow, 1).Text)
                    End If
                Next
            End If

            ' The total is written in both branches, so it appears even when the rows go to the
            ' attachment.
            SetCrText(ReportToPreview, "txtTotalSec10ASEZone", CStr(Val(txtTotalSch10A.Text)))
        End With
    End Sub

    Private Sub PreviewSchedule10AA()
        On Error Resume Next
        Dim CntRow As Integer
        Dim CntCol As Integer

        With sprSch10AA_Sheet1
            ' The same four-row limit and the same "SchCG_OS" section lookup apply here as in the
            ' 10A schedule.
            If .NonEmptyRowCount > 4 Then
                ReportToPreview.ReportDefinition.Sections("SchCG_OS").ReportObjects("txt10AAAttach").ObjectFormat.EnableSuppress = False
            Else
                ReportToPreview.ReportDefinition.Sections("SchCG_OS").ReportObjects("txt10AAAttach").ObjectFormat.EnableSuppress = True

                For CntRow = 0 To .NonEmptyRowCount - 1
                    If .Cells(CntRow, CntCol).Text <> "" Then
                        SetCrText(ReportToPreview, "txtSec10AASEAY" & CStr(CntRow + 1), .Cells(CntRow, 0).Text)
                        SetCrText(ReportToPreview, "txtSec10AASEZone" & CStr(CntRow + 1), .Cells(CntRow, 1).Text)
                    End If
                Next
            End If

            ' As with 10A, the total is sent whatever the row count.
            SetCrText(ReportToPreview, "txtTotalSec10AASEZone", CStr(Val(txtTotalSch10AA.Text)))
        End With
    End Sub


#End Region

End Class
