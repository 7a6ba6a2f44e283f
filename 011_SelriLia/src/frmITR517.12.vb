' Keeps this return form's derived totals in step with what the user types into its spreadsheet
' grids and text boxes. Capital-gains figures are read from fixed cells of the STCG and LTCG
' sheets and placed in the set-off grid, and then CGSetOff runs. The TextChanged handlers feed
' into one another, so one edited figure flows on through special-rate income, balances, section
' 57 deductions and the current-year set-off grid. Several grids add a row when the user advances
' past the last one, and their Change handlers re-sum the non-empty rows into a total box.
Imports FarPoint.Win.Spread
Imports System.Math
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads column 4 of fixed rows on the STCG and LTCG sheets and sorts each net figure into the
    ''' set-off grid. A negative figure goes into row 0 as a positive loss amount. Any other figure
    ''' goes into column 2 of that category's own row. The opposite cell is blanked, so a value from
    ''' an earlier run cannot linger. A net of exactly 0 is written on the gain side as "0".
    ''' </summary>
    Private Sub CalculateTotalCG()
        Dim CurrYearLoss As Double
        Dim stcg_lossset As Double
        Dim ltcg_lossset As Double
        Dim acg_lossset As Double
        Dim BfLosses As Double, strsql As String

        CurrYearLoss = 0
        BfLosses = 0
        stcg_lossset = 0
        ltcg_lossset = 0
        acg_lossset = 0

        'STCG Total calc
        Me.txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(58, 4).Value)

        ' Short-term figure sums rows 24 and 29. Example: -5000 and 2000 give -3000, so row 0
        ' column 3 shows 3000 and row 1 column 2 is blanked.
        stcg_lossset = Val(sprSTCG_Sheet1.Cells(24, 4).Value) + Val(sprSTCG_Sheet1.Cells(29, 4).Value)
        ltcg_lossset = Val(sprSTCG_Sheet1.Cells(40, 4).Value)
        ' This category combines six separate cells of the STCG sheet; it is placed in row 3 and
        ' in row 0 column 5.
        acg_lossset = Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(30, 4).Value) + Val(sprSTCG_Sheet1.Cells(52, 4).Value) + Val(sprSTCG_Sheet1.Cells(56, 4).Value) + Val(sprSTCG_Sheet1.Cells(57, 4).Value)

        If stcg_lossset < 0 Then : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -stcg_lossset : Me.sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = "" : Else : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = "" : Me.sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = stcg_lossset : End If
        If ltcg_lossset < 0 Then : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -ltcg_lossset : Me.sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = "" : Else : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = "" : Me.sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ltcg_lossset : End If
        If acg_lossset < 0 Then : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -acg_lossset : Me.sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = "" : Else : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = "" : Me.sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = acg_lossset : End If

        ''''''''''''''''''LTCG'''''''''''''''''
        Me.txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(70, 4).Value)

        ' Six LTCG cells are combined into the figure placed in row 5, or in row 0 column 7 when
        ' it is negative.
        BfLosses = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(18, 4).Value) + Val(sprLTCG_Sheet1.Cells(28, 4).Value) + Val(sprLTCG_Sheet1.Cells(64, 4).Value) + Val(sprLTCG_Sheet1.Cells(68, 4).Value) + Val(sprLTCG_Sheet1.Cells(69, 4).Value))
        CurrYearLoss = Val(sprLTCG_Sheet1.Cells(38, 4).Value)

        ' The single row-38 LTCG figure maps to row 4 of the set-off grid, or to row 0 column 6 as
        ' a loss.
        If CurrYearLoss < 0 Then : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -CurrYearLoss : Me.sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = "" : Else : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = "" : Me.sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = CurrYearLoss : End If
        If BfLosses < 0 Then : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -BfLosses : Me.sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = "" : Else : Me.sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = "" : Me.sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = BfLosses : End If
        ' Runs last, so CGSetOff sees the cells just written above.
        Call CGSetOff()
    End Sub
    ''' <summary>
    ''' Recomputes the deduction total from column 1 of every row up to the last non-empty one. The
    ''' running sum is written back into the text box on each pass.
    ''' </summary>
    Private Sub sprCGDeduct_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduct.Change
        Dim i As Integer

        ' The reset is needed because every Change event re-adds all rows from scratch.
        Me.txtTotalDeductClaim.Text = 0
        For i = 0 To Me.sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            Me.txtTotalDeductClaim.Text = Val(Me.txtTotalDeductClaim.Text) + Val(Me.sprCGDeduct_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Records this grid as the one most recently clicked, in the form-level activeSpread field.
    ''' </summary>
    Private Sub sprCGDeduct_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduct.MouseDown
        activeSpread = sprCGDeduct
    End Sub

    ''' <summary>
    ''' Copies column 8 of set-off rows 1–5 into five rate text boxes. The same values go into
    ''' column 1 of the current-year grid, shifted down three rows, so set-off row 1 lands in
    ''' current-year row 4.
    ''' </summary>
    Private Sub sprCGSetOffLOsses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        Me.txtSTCG15Per.Text = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        Me.txtSTCG30Per.Text = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        Me.txtSTGCAppRate.Text = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        Me.txtLTCG15Per.Text = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        Me.txtLTCG20Per.Text = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        Me.sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        Me.sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        Me.sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        Me.sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        Me.sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(Me.sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
    End Sub


    ''' <summary>
    ''' One handler serves all four income boxes. Writing the total raises
    ''' txtTotalOtherSourcesIncome's TextChanged, which continues the chain.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDividendsIncome.TextChanged, txtInterestIncome.TextChanged, txtRentalIncome.TextChanged, txtOtherGrossIncome.TextChanged
        Me.txtTotalOtherSourcesIncome.Text = Val(Me.txtDividendsIncome.Text) + Val(Me.txtInterestIncome.Text) + Val(Me.txtRentalIncome.Text) + Val(Me.txtOtherGrossIncome.Text)
    End Sub

    ''' <summary>
    ''' When the user advances past the last cell, one more row is appended so entry can continue.
    ''' </summary>
    Private Sub sprOSOther_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Routes each row's amount by the exact label text in column 0. The 115BBDA label adds to
    ''' txtOS115BBDA. "Others" adds to no special-rate box. Any other label adds to
    ''' txtOthIncomeUndXIIA. Every row also adds to the gross total. Example: rows ("Others", 1000)
    ''' and (115BBDA, 500), with sprOtherGross cells 200 and 0, give gross 1700 and 115BBDA 500.
    ''' txtOthIncomeUndXIIA stays blank in that case.
    ''' </summary>
    Private Sub sprOSOther_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        Dim i As Integer
        Dim name As String

        ' The boxes start blank rather than 0; Val of an empty string is 0, so the first addition
        ' still works.
        Me.txtOtherGrossIncome.Text = ""
        Me.txtOthIncomeUndXIIA.Text = ""
        Me.txtOS115BBDA.Text = ""
        Me.txtOS115BBF.Text = ""
        For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            name = sprOSOther_Sheet1.Cells(i, 0).Text
            Select Case name
                Case "115BBDA -Dividend income from domestic company"
                    txtOS115BBDA.Text = Val(txtOS115BBDA.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
                Case "Others"
                Case Else
                    Me.txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
            End Select
            ' This runs for every row, including those sent to a special-rate box.
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
        Next
        ' Rows 0 and 7 of sprOtherGross are added once, after the loop over the detailed rows.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub

    ''' <summary>
    ''' Splits the other-sources total into the special-rate part and the balance, then subtracts
    ''' the section 57 total. Only a positive remainder is added back to the special-rate part.
    ''' Example: total 10000, special 3000, sec 57 8000 gives balance 7000 and remainder -1000, so
    ''' the result is 3000 + 0 = 3000.
    ''' </summary>
    Private Sub txtTotalOtherSourcesIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged
        Me.txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        Me.txtBalanceOtherSources.Text = Val(Me.txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        Me.txtIncomeFrmOthSrc.Text = Val(Me.txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
        Me.txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
    End Sub

    ''' <summary>
    ''' Any change to these six boxes recomputes the special-rate income, which in turn raises the
    ''' handler above.
    ''' </summary>
    Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWinningFromLotteries.TextChanged, txtOS115BBDA.TextChanged, txtOS115BBE.TextChanged, txtOS115BBF.TextChanged, txtOthIncomeUndXIIA.TextChanged, txtDTAA.TextChanged
        Me.txtIncChrgAtSpecialRate.Text = Val(Me.txtWinningFromLotteries.Text) + Val(txtOS115BBDA.Text) + Val(txtOS115BBE.Text) + Val(txtOS115BBF.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub

    Private Sub sprOS2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 6 of all rows into the DTAA box. That box then feeds the special-rate total
    ''' through txtWinningFromLotteries_TextChanged.
    ''' </summary>
    Private Sub sprOS2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim i As Short
        i = 0
        Me.txtDTAA.Text = 0
        For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            Me.txtDTAA.Text = Val(Me.txtDTAA.Text) + Val(Me.sprOS2_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' When a pick of the form "code - text" closes, the part before the first hyphen stays in
    ''' column 0 and the part after it moves to column 1, both trimmed. Example: "X1 - Sample" gives
    ''' "X1" and "Sample". Text after a second hyphen is dropped. Because column 0 no longer holds a
    ''' hyphen afterwards, a later close-up leaves it alone.
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim typecd As String


        typecd = ""
        If sprOS2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            typecd = sprOS2_Sheet1.Cells(e.Row, 0).Text
            sprOS2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(typecd, "-", , CompareMethod.Binary)(0))
            sprOS2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(typecd, "-", , CompareMethod.Binary)(1))
        End If

    End Sub

    ''' <summary>
    ''' Repeats the subtraction done in txtTotalOtherSourcesIncome_TextChanged, so a change to
    ''' either input keeps the result current.
    ''' </summary>
    Private Sub txtBalanceOtherSources_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBalanceOtherSources.TextChanged, txtTotalSec57.TextChanged
        Me.txtIncomeFrmOthSrc.Text = Val(Me.txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    ''' <summary>
    ''' Section 57 total is expenses plus depreciation; writing it raises
    ''' txtBalanceOtherSources_TextChanged.
    ''' </summary>
    Private Sub txtExpensesSec57_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExpensesSec57.TextChanged, txtDepreciationSec57.TextChanged
        Me.txtTotalSec57.Text = Val(Me.txtExpensesSec57.Text) + Val(Me.txtDepreciationSec57.Text)
    End Sub

    ''' <summary>
    ''' A positive net goes to txtOtherIncome and to current-year row 9, and the loss box is
    ''' cleared. Zero or a negative net sets both of those to 0 and shows the loss as a positive
    ''' amount, so -1000 becomes "1000". Race-horse income goes to row 10 only when positive;
    ''' otherwise row 10 is set to 0.
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncomeFrmOthSrc.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        If Val(Me.txtIncomeFrmOthSrc.Text) > 0 Then
            Me.txtOtherIncome.Text = Val(Me.txtIncomeFrmOthSrc.Text)
            Me.sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = Val(Me.txtIncomeFrmOthSrc.Text)
            Me.txtOSLoss.Text = ""
        Else
            Me.txtOtherIncome.Text = 0
            Me.txtOSLoss.Text = Val(-(Val(Me.txtIncomeFrmOthSrc.Text)))
            Me.sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = 0
        End If
        If Val(Me.txtBalanceRaceHorseIncome.Text) > 0 Then
            Me.sprCurrYearSetoff_Sheet1.Cells(10, 1).Text = Me.txtBalanceRaceHorseIncome.Text
        Else
            Me.sprCurrYearSetoff_Sheet1.Cells(10, 1).Text = 0
        End If

        ' Calls the set-off handler directly, with a constructed event argument for cell (0,0), so
        ' the set-off is recomputed once rows 9 and 10 hold their new values.
        Call sprCurrYearSetoff_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New SpreadView(sprCurrYearSetoff), 0, 0))

        ' The special-rate part is always counted, but a negative other-source result is counted
        ' as 0. Race-horse income is shown clamped at 0. The final sum adds the unclamped
        ' race-horse balance.
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)

    End Sub

    ''' <summary>
    ''' Race-horse balance is receipts less deductions; writing it raises
    ''' txtIncomeFrmOthSrc_TextChanged.
    ''' </summary>
    Private Sub txtReceiptRaceHorse_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptRaceHorse.TextChanged, txtDeductionSec57RaceHorse.TextChanged
        Me.txtBalanceRaceHorseIncome.Text = Val(Me.txtReceiptRaceHorse.Text) - Val(Me.txtDeductionSec57RaceHorse.Text)
    End Sub
    ''' <summary>
    ''' Runs SchLossRemCYLA first. It then copies the last column of each current-year row into
    ''' column 1 of the brought-forward grid, so the brought-forward set-off starts from what
    ''' remains after the current year.
    ''' </summary>
    Private Sub sprCurrYearSetoff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        Dim c As Integer


        Call SchLossRemCYLA()
        For c = 0 To Me.sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1
            Me.sprSetoffBfLosses_Sheet1.Cells(c, 1).Text = Me.sprCurrYearSetoff_Sheet1.Cells(c, Me.sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
        ' Row 11, columns 2–4, is summed. The loss box is only updated when that sum is positive;
        ' otherwise its previous text stays.
        If Val(Me.sprCurrYearSetoff_Sheet1.Cells(11, 2).Value) + Val(Me.sprCurrYearSetoff_Sheet1.Cells(11, 3).Value) + Val(Me.sprCurrYearSetoff_Sheet1.Cells(11, 4).Value) > 0 Then
            Me.txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value)
        End If
    End Sub

    ''' <summary>
    ''' Total brought-forward set-off is the sum of row 11, columns 2–4.
    ''' </summary>
    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        Me.txtBfLossesSetOff.Text = Val(Val(Me.sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(Me.sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(Me.sprSetoffBfLosses_Sheet1.Cells(11, 4).Value))
    End Sub

    ''' <summary>
    ''' Sums row 10 from column 2 up to the last non-empty column and skips cells whose value is
    ''' Nothing. The total is reset to 0 first so repeated events do not accumulate.
    ''' </summary>
    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        Dim j As Integer

        txtLossesOfCrYear.Text = 0
        For j = 2 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1
            If sprBfCfLosses_Sheet1.Cells(10, j).Value <> Nothing Then txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, j).Value)
        Next
    End Sub
    Private Sub sprSchUD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext Then
            sprSchUD_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Re-sums columns 1–6 of every row into six boxes, reading cell Text rather than Value.
    ''' Example: rows with column 1 equal to 100 and 250 give txtUD1 350.
    ''' </summary>
    Private Sub sprSchUD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change
        Dim i As Integer

        txtUD1.Text = ""
        txtUD2.Text = ""
        txtUD3.Text = ""
        txtUD4.Text = ""
        txtUD5.Text = ""
        txtUD6.Text = ""
        For i = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(i, 1).Text)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(i, 2).Text)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(i, 3).Text)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(i, 4).Text)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(i, 5).Text)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(i, 6).Text)
        Next
    End Sub

    Private Sub sprSchUD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchUD.MouseDown
        activeSpread = sprSchUD
    End Sub

    ''' <summary>
    ''' Same row-growth behaviour as the other grids: advancing past the end appends one row.
    ''' </summary>
    Private Sub sprSch10A_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10A.Advance
        If e.AdvanceNext Then
            sprSch10A_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Section 10A total is column 1 summed over all rows, rebuilt from 0 on each change.
    ''' </summary>
    Private Sub sprSch10A_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10A.Change
        Dim i As Integer

        txtTotal10A.Text = 0
        For i = 0 To sprSch10A_Sheet1.NonEmptyRowCount - 1
            Me.txtTotal10A.Text = Val(Me.txtTotal10A.Text) + Val(Me.sprSch10A_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    Private Sub sprSch10A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10A.MouseDown
        activeSpread = sprSch10A
    End Sub

    ''' <summary>
    ''' Appends a row when the user advances past the last one.
    ''' </summary>
    Private Sub sprSch10AA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext Then
            sprSch10AA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Section 10AA total is column 1 summed over all rows, rebuilt from 0 on each change.
    ''' </summary>
    Private Sub sprSch10AA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change
        Dim i As Integer

        txtTotal10AA.Text = 0
        For i = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            Me.txtTotal10AA.Text = Val(Me.txtTotal10AA.Text) + Val(Me.sprSch10AA_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Records this grid in activeSpread when it is clicked.
    ''' </summary>
    Private Sub sprSch10AA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10AA.MouseDown
        activeSpread = sprSch10AA
    End Sub

End Class
