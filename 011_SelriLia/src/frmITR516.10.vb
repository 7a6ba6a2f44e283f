' Keeps the totals on this tax return form in step with the grids and text boxes the user edits.
' Most handlers sum a grid column or a few text boxes with Val and write the result into another
' control, whose own TextChanged or Change handler then works out the next figure. Edits therefore
' ripple along a chain: schedule grids feed totals, totals feed the income from other sources
' figures, and those feed the current-year set-off grid and then the brought-forward set-off grid.
' CalculateTotalCG moves fixed rows of the short and long term capital gains grids into the
' set-off of losses grid and then calls CGSetOff. Advance handlers add a row when the user moves
' past a grid's last cell, and MouseDown handlers record the clicked grid in the shared
' activeSpread.
Imports System.Data.OleDb

Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic, System.Collections
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System

Imports System.IO.Directory
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win

Imports System.Drawing.Color
Imports System.Security
Imports System.Runtime.CompilerServices
Imports SelriLia.TPITRMod1
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads fixed rows of column 4 of the STCG and LTCG grids and files each figure in the set-off
    ''' grid by its sign. A negative figure is negated into row 0 of its own column (3 to 7), and a
    ''' zero or positive one goes into column 2 of its row (1 to 5). The other cell is blanked, so
    ''' only one side holds a value. For example, if STCG rows 24 and 29 sum to -500, cell (0,3)
    ''' becomes 500 and (1,2) is cleared.
    ''' </summary>
    Private Sub CalculateTotalCG()
        '*********CALCULATING TOTAL CAPITAL GAIN BROUGHT FORWARD STARTS HERE'********
        Dim TotLTGainCurYr, TotLTLossCurYr, TotSTGainCurYr, TotSTLossCurYr As Double

        TotLTGainCurYr = 0
        TotLTLossCurYr = 0
        TotSTGainCurYr = 0
        TotSTLossCurYr = 0
        '******STCG*****
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(58, 4).Value)


        '15 PERCENT
        TotSTGainCurYr = Val(sprSTCG_Sheet1.Cells(24, 4).Value) + Val(sprSTCG_Sheet1.Cells(29, 4).Value)
        '30 PERCENT
        TotLTGainCurYr = Val(sprSTCG_Sheet1.Cells(40, 4).Value)
        ' Sum of six STCG rows that feeds row 3 and column 5 of the set-off grid.
        TotSTLossCurYr = Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(30, 4).Value) + Val(sprSTCG_Sheet1.Cells(52, 4).Value) + Val(sprSTCG_Sheet1.Cells(56, 4).Value) + Val(sprSTCG_Sheet1.Cells(57, 4).Value)

        If TotSTGainCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -TotSTGainCurYr
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = TotSTGainCurYr
        End If

        If TotLTGainCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -TotLTGainCurYr
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = TotLTGainCurYr
        End If

        If TotSTLossCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -TotSTLossCurYr
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = TotSTLossCurYr
        End If

        '*****LTCG*****
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(70, 4).Value)

        ' Sum of six LTCG rows that feeds row 5 and column 7. The outer Val only parses the
        ' already numeric sum again.
        TotLTLossCurYr = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(18, 4).Value) + Val(sprLTCG_Sheet1.Cells(28, 4).Value) + Val(sprLTCG_Sheet1.Cells(64, 4).Value) + Val(sprLTCG_Sheet1.Cells(68, 4).Value) + Val(sprLTCG_Sheet1.Cells(69, 4).Value))
        ' The variable is reused for LTCG row 38. Its STCG value was already written to the grid
        ' above, so overwriting it here does not change that cell.
        TotSTLossCurYr = Val(sprLTCG_Sheet1.Cells(38, 4).Value)

        If TotSTLossCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -TotSTLossCurYr
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = TotSTLossCurYr
        End If

        If TotLTLossCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -TotLTLossCurYr
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = TotLTLossCurYr
        End If

        ' Runs only after all five set-off rows have been written, so it works on the figures from
        ' this pass.
        Call CGSetOff()

        '*********END OF CALCULATING TOTAL CAPITAL GAIN BROUGHT FORWARD STARTS HERE'********

    End Sub
    ''' <summary>
    ''' Starts from 0 so the old total is not added in again, then sums column 1 over every row up
    ''' to the last non-empty one.
    ''' </summary>
    Private Sub sprCGDeduct_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduct.Change
        Dim iRow As Integer

        txtTotalDeductClaim.Text = 0
        For iRow = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            txtTotalDeductClaim.Text = Val(txtTotalDeductClaim.Text) + Val(sprCGDeduct_Sheet1.Cells(iRow, 1).Value)
        Next

    End Sub

    Private Sub sprCGDeduct_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduct.MouseDown
        ' Records the clicked grid in the shared activeSpread so code acting on the current grid
        ' works on this one.
        activeSpread = sprCGDeduct
    End Sub

    ''' <summary>
    ''' Copies column 8 of set-off rows 1 to 5 into five text boxes and into column 1 of the
    ''' current-year set-off grid. Set-off row n lands in current-year row n+3, so row 1 goes to row
    ''' 4 and row 5 goes to row 8.
    ''' </summary>
    Private Sub sprCGSetOffLOsses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTGCAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtLTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)

        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)

    End Sub

    ''' <summary>
    ''' One handler for all four income boxes, so an edit to any of them recomputes the total.
    ''' Writing that total fires txtTotalOtherSourcesIncome_TextChanged.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDividendsIncome.TextChanged, txtRentalIncome.TextChanged, txtOtherGrossIncome.TextChanged, txtInterestIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    ''' <summary>
    ''' AdvanceNext is set when the user moves forward past the last cell. Adding a blank row lets
    ''' entry continue instead of stopping at the grid's end.
    ''' </summary>
    Private Sub sprOSOther_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext Then
            sprOSOther_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' Sorts each row by the exact text in column 0. Lottery rows add to txtWinningFromLotteries,
    ''' "Others" rows add to neither special total, and any other label adds to txtOthIncomeUndXIIA.
    ''' Every row adds to the gross total. Because the match is on exact text, a changed dropdown
    ''' label would fall into the Case Else branch. Example: an "Others" row of 1000 and a lottery
    ''' row of 200 give lottery 200, the XIIA box blank, and gross 1200.
    ''' </summary>
    Private Sub sprOSOther_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        Dim iRow As Integer
        Dim CellVal As String

        txtWinningFromLotteries.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtOtherGrossIncome.Text = ""
        For iRow = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            CellVal = sprOSOther_Sheet1.Cells(iRow, 0).Text

            Select Case CellVal
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + Val(sprOSOther_Sheet1.Cells(iRow, 1).Value)

                ' Empty on purpose: "Others" rows count only toward the gross total below.
                Case "Others"
                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(iRow, 1).Value)

            End Select

            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(iRow, 1).Value)
        Next

    End Sub

    ''' <summary>
    ''' Takes the special-rate amount out of the total, then takes off the section 57 deductions,
    ''' and counts a negative remainder as zero. Example: total 10000, special 3000 and deductions
    ''' 8000 give a balance of 7000 and income of -1000, so txtOtherIncomeOthSource becomes 3000 + 0
    ''' = 3000.
    ''' </summary>
    Private Sub txtTotalOtherSourcesIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        ' Writing txtBalanceOtherSources just above already fires
        ' txtBalanceOtherSources_TextChanged with this same formula, so both paths give the same
        ' value.
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
    End Sub

    ''' <summary>
    ''' Any of the three special-rate parts changing rebuilds their total. That in turn fires
    ''' txtTotalOtherSourcesIncome_TextChanged.
    ''' </summary>
    Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOthIncomeUndXIIA.TextChanged, txtDTAA.TextChanged, txtWinningFromLotteries.TextChanged
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub

    Private Sub sprOS2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext Then
            sprOS2_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' Totals column 6 of the DTAA grid into txtDTAA, which feeds the special-rate total.
    ''' </summary>
    Private Sub sprOS2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim iRow As Short = 0

        txtDTAA.Text = 0

        For iRow = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(iRow, 6).Value)
        Next

    End Sub

    ''' <summary>
    ''' When the chosen combo text contains a hyphen, the part before it stays in column 0 and the
    ''' next part goes to column 1. Only the first two pieces are kept, so "A - B - C" gives "A" and
    ''' "B".
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim fieldVal As String = ""

        If (sprOS2_Sheet1.Cells(e.Row, 0).Text.Contains("-")) Then
            fieldVal = sprOS2_Sheet1.Cells(e.Row, 0).Text
            sprOS2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(fieldVal, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(fieldVal, "-")(1))
        End If

    End Sub

    ''' <summary>
    ''' Re-derives the net figure whenever either the balance or the section 57 total changes.
    ''' </summary>
    Private Sub txtBalanceOtherSources_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBalanceOtherSources.TextChanged, txtTotalSec57.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    ''' <summary>
    ''' Section 57 total = expenses + depreciation. It fires txtBalanceOtherSources_TextChanged.
    ''' </summary>
    Private Sub txtExpensesSec57_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExpensesSec57.TextChanged, txtDepreciationSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    ''' <summary>
    ''' A positive net figure becomes income in txtOtherIncome and row 9 of the current-year grid.
    ''' Zero or negative puts its size in txtOSLoss and zeros elsewhere, so -1000 gives an income of
    ''' 0 and a loss of 1000. The race horse balance goes to row 10 only when it is positive.
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncomeFrmOthSrc.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) > 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = Val(txtIncomeFrmOthSrc.Text)
            txtOSLoss.Text = ""
        Else
            txtOtherIncome.Text = 0
            txtOSLoss.Text = Val(-Val(txtIncomeFrmOthSrc.Text))
            sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = 0
        End If

        If Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(10, 1).Text = txtBalanceRaceHorseIncome.Text
        Else
            sprCurrYearSetoff_Sheet1.Cells(10, 1).Text = 0
        End If

        ' Called directly with a placeholder event at cell (0,0), which the handler does not read.
        ' This reruns the current-year set-off and its copy into the brought-forward grid after
        ' rows 9 and 10 were written from code.
        sprCurrYearSetoff_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprCurrYearSetoff), 0, 0))
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        ' Adds the unclamped race horse balance, while txtRaceHorseIncome above clamps it at zero.
        ' A negative balance therefore lowers this sum.
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Receipts minus deductions. The result fires txtIncomeFrmOthSrc_TextChanged, which passes it
    ''' on to row 10.
    ''' </summary>
    Private Sub txtReceiptRaceHorse_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptRaceHorse.TextChanged, txtDeductionSec57RaceHorse.TextChanged
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text)
    End Sub

    ''' <summary>
    ''' SchLossRemCYLA runs first so the last column holds fresh figures before it is copied row by
    ''' row into column 1 of the brought-forward grid.
    ''' </summary>
    Private Sub sprCurrYearSetoff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        SchLossRemCYLA()

        For iRow As Integer = 0 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1
            sprSetoffBfLosses_Sheet1.Cells(iRow, 1).Text = sprCurrYearSetoff_Sheet1.Cells(iRow, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next

        ' Row 11, columns 2 to 4, is summed, and txtLossesOfCurrentYear is written only when that
        ' sum is positive. A zero or negative sum leaves the previous text in place.
        If Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value)
        End If

    End Sub

    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        ' Total of row 11, columns 2 to 4, of the brought-forward set-off grid.
        txtBfLossesSetOff.Text = Val(Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value))
    End Sub

    ''' <summary>
    ''' Sums row 10 from column 2 to the last non-empty column, skipping cells that hold no value.
    ''' </summary>
    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        txtLossesOfCrYear.Text = 0
        For iCol = 2 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1
            If sprBfCfLosses_Sheet1.Cells(10, iCol).Value <> Nothing Then
                txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, iCol).Value)

            End If
        Next

    End Sub
    ''' <summary>
    ''' Adds a row when the user moves past the last cell.
    ''' </summary>
    Private Sub sprSchUD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext Then
            sprSchUD_Sheet1.RowCount += 1

        End If
    End Sub

    ''' <summary>
    ''' Clears the six totals, then sums each of columns 1 to 6 over the filled rows. It reads the
    ''' cells' displayed text rather than their values.
    ''' </summary>
    Private Sub sprSchUD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change
        Dim iRow As Integer

        txtUD1.Text = ""
        txtUD2.Text = ""
        txtUD3.Text = ""
        txtUD4.Text = ""
        txtUD5.Text = ""
        txtUD6.Text = ""
        For iRow = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 1).Text)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 2).Text)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 3).Text)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 4).Text)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 5).Text)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 6).Text)
        Next
    End Sub
    ''' <summary>
    ''' Records this grid as activeSpread.
    ''' </summary>
    Private Sub sprSchUD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchUD.MouseDown
        activeSpread = sprSchUD
    End Sub

    ''' <summary>
    ''' Adds a row when the user moves past the last cell.
    ''' </summary>
    Private Sub sprSch10A_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10A.Advance
        If e.AdvanceNext Then
            sprSch10A_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 1 of the 10A grid, starting from 0. The result fires txtTotal10A_TextChanged.
    ''' </summary>
    Private Sub sprSch10A_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10A.Change
        txtTotal10A.Text = 0
        For iRow = 0 To sprSch10A_Sheet1.NonEmptyRowCount - 1
            txtTotal10A.Text = Val(txtTotal10A.Text) + Val(sprSch10A_Sheet1.Cells(iRow, 1).Value)
        Next
    End Sub
    ''' <summary>
    ''' Records this grid as activeSpread.
    ''' </summary>
    Private Sub sprSch10A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10A.MouseDown
        activeSpread = sprSch10A
    End Sub

    ''' <summary>
    ''' Adds a row when the user moves past the last cell.
    ''' </summary>
    Private Sub sprSch10AA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext Then
            sprSch10AA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 1 of the 10AA grid, starting from 0. The result fires txtTotal10A_TextChanged.
    ''' </summary>
    Private Sub sprSch10AA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change
        txtTotal10AA.Text = 0
        For iRow = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotal10AA.Text = Val(txtTotal10AA.Text) + Val(sprSch10AA_Sheet1.Cells(iRow, 1).Value)
        Next
    End Sub
    ''' <summary>
    ''' Records this grid as activeSpread.
    ''' </summary>
    Private Sub sprSch10AA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10AA.MouseDown
        activeSpread = sprSch10AA
    End Sub

    ''' <summary>
    ''' Deduction = 10A total + 10AA total, recomputed when either one changes.
    ''' </summary>
    Private Sub txtTotal10A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal10A.TextChanged, txtTotal10AA.TextChanged
        txtDeduction10A.Text = Val(txtTotal10A.Text) + Val(txtTotal10AA.Text)
    End Sub
    ''' <summary>
    ''' Adds a row when the user moves past the last cell.
    ''' </summary>
    Private Sub spr80GA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext Then
            spr80GA_Sheet1.RowCount += 1

        End If
    End Sub

End Class
