' Keeps the form's derived figures in step with what the user types. TextChanged handlers chain,
' so a change in an income box flows through the special-rate and deduction totals into
' other-sources income, and from there into cells of the current-year set-off sheet. BPSetOff
' splits a business profit or loss across the business set-off sheet and the current-year sheet,
' then reruns the current-year Change handler to refresh the brought-forward copy. Three spread
' Change handlers re-total columns into text boxes, and the tab handlers lock or unlock fixed rows
' by residential status and paint the captions. Val turns blank or non-numeric text into 0
' throughout.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every click of the tab strip, so row locking follows the status at the moment a tab
    ''' is clicked. Changing cboResStatus while a tab is open leaves its rows unchanged until that
    ''' tab is clicked again.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' The test is an exact text match, so any other status, including an empty box, takes the
        ' unlocking branch.
        If cboResStatus.Text = "Non-Resident" Then
            If TabControl1.SelectedIndex = 13 Then
                ' Fixed rows of sprSTCG_Sheet1 become read-only. The else branch unlocks the same
                ' list, so the two lists must be edited together.
                sprSTCG_Sheet1.Rows(29).Locked = True
                sprSTCG_Sheet1.Rows(30).Locked = True
                sprSTCG_Sheet1.Rows(32).Locked = True
                sprSTCG_Sheet1.Rows(34).Locked = True
                sprSTCG_Sheet1.Rows(35).Locked = True
                sprSTCG_Sheet1.Rows(36).Locked = True
                sprSTCG_Sheet1.Rows(37).Locked = True
                sprSTCG_Sheet1.Rows(38).Locked = True
                sprSTCG_Sheet1.Rows(39).Locked = True
                sprSTCG_Sheet1.Rows(40).Locked = True
                sprSTCG_Sheet1.Rows(57).Locked = True
            End If
            If TabControl1.SelectedIndex = 14 Then
                ' Same pattern for sprLTCG_Sheet1. Rows 46 and 55 are absent from both lists, so
                ' their lock state is never touched here.
                sprLTCG_Sheet1.Rows(41).Locked = True
                sprLTCG_Sheet1.Rows(42).Locked = True
                sprLTCG_Sheet1.Rows(43).Locked = True
                sprLTCG_Sheet1.Rows(44).Locked = True
                sprLTCG_Sheet1.Rows(45).Locked = True
                sprLTCG_Sheet1.Rows(47).Locked = True
                sprLTCG_Sheet1.Rows(48).Locked = True
                sprLTCG_Sheet1.Rows(49).Locked = True
                sprLTCG_Sheet1.Rows(50).Locked = True
                sprLTCG_Sheet1.Rows(51).Locked = True
                sprLTCG_Sheet1.Rows(52).Locked = True
                sprLTCG_Sheet1.Rows(53).Locked = True
                sprLTCG_Sheet1.Rows(54).Locked = True
                sprLTCG_Sheet1.Rows(56).Locked = True
                sprLTCG_Sheet1.Rows(57).Locked = True
                sprLTCG_Sheet1.Rows(58).Locked = True
                sprLTCG_Sheet1.Rows(59).Locked = True
                sprLTCG_Sheet1.Rows(60).Locked = True
                sprLTCG_Sheet1.Rows(61).Locked = True
                sprLTCG_Sheet1.Rows(76).Locked = True
            End If
        Else
            If TabControl1.SelectedIndex = 13 Then
                sprSTCG_Sheet1.Rows(29).Locked = False
                sprSTCG_Sheet1.Rows(30).Locked = False
                sprSTCG_Sheet1.Rows(32).Locked = False
                sprSTCG_Sheet1.Rows(34).Locked = False
                sprSTCG_Sheet1.Rows(35).Locked = False
                sprSTCG_Sheet1.Rows(36).Locked = False
                sprSTCG_Sheet1.Rows(37).Locked = False
                sprSTCG_Sheet1.Rows(38).Locked = False
                sprSTCG_Sheet1.Rows(39).Locked = False
                sprSTCG_Sheet1.Rows(40).Locked = False
                sprSTCG_Sheet1.Rows(57).Locked = False
            End If
            If TabControl1.SelectedIndex = 14 Then
                sprLTCG_Sheet1.Rows(41).Locked = False
                sprLTCG_Sheet1.Rows(42).Locked = False
                sprLTCG_Sheet1.Rows(43).Locked = False
                sprLTCG_Sheet1.Rows(44).Locked = False
                sprLTCG_Sheet1.Rows(45).Locked = False
                sprLTCG_Sheet1.Rows(47).Locked = False
                sprLTCG_Sheet1.Rows(48).Locked = False
                sprLTCG_Sheet1.Rows(49).Locked = False
                sprLTCG_Sheet1.Rows(50).Locked = False
                sprLTCG_Sheet1.Rows(51).Locked = False
                sprLTCG_Sheet1.Rows(52).Locked = False
                sprLTCG_Sheet1.Rows(53).Locked = False
                sprLTCG_Sheet1.Rows(54).Locked = False
                sprLTCG_Sheet1.Rows(56).Locked = False
                sprLTCG_Sheet1.Rows(57).Locked = False
                sprLTCG_Sheet1.Rows(58).Locked = False
                sprLTCG_Sheet1.Rows(59).Locked = False
                sprLTCG_Sheet1.Rows(60).Locked = False
                sprLTCG_Sheet1.Rows(61).Locked = False
                sprLTCG_Sheet1.Rows(76).Locked = False
            End If
        End If
        ' Tab 27 runs its check whatever the residential status, after any locking above.
        If TabControl1.SelectedIndex = 27 Then
            CheckXMLFileForValidation(0)
        End If

    End Sub

    ''' <summary>
    ''' Raised only when the tab control's DrawMode is owner-draw. Each caption is painted here, so
    ''' caption styling lives in this handler.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tc As TabControl = sender
        Dim g As Graphics = e.Graphics
        Dim sText As String = tc.TabPages(e.Index).Text
        Dim sizeText As SizeF = g.MeasureString(sText, tc.Font)
        Dim x As Integer = e.Bounds.Left + 6
        ' Centres the text vertically by its measured height. Example: Bounds.Top 2, Bounds.Height
        ' 20 and text height 13 give 2 + 3.5 = 5.5, which becomes 6 when stored in the Integer,
        ' since halves round to even.
        Dim y As Integer = e.Bounds.Top + (e.Bounds.Height - sizeText.Height) / 2

        ' The selected tab is drawn bold and navy, centred vertically by StringFormat within the
        ' whole bounds. It therefore starts at the left edge, without the 6-pixel inset used for
        ' other tabs.
        If tc.SelectedIndex = e.Index Then
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim font As New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, font, Brushes.Navy, e.Bounds, New StringFormat(sf))

        Else
            ' Unselected tabs use the form's font at the computed x, y, although the measurement
            ' above used the tab control's font.
            g.DrawString(sText, Me.Font, Brushes.Black, x, y)
        End If
    End Sub

    ''' <summary>
    ''' First link of the other-sources chain. Writing the sum raises TextChanged on
    ''' txtTotalOtherSourcesIncome, which runs the next handler. Val counts blank or non-numeric
    ''' text as 0, so 1000, "", 250 and "x" give 1250.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDividendsIncome.TextChanged, txtInterestIncome.TextChanged, txtRentalIncome.TextChanged, _
            txtOtherGrossIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + _
                                      Val(txtInterestIncome.Text) + _
                                      Val(txtRentalIncome.Text) + _
                                       Val(txtOtherGrossIncome.Text)
    End Sub
    ''' <summary>
    ''' Runs when either the gross total or the special-rate total changes, so both upstream chains
    ''' meet here.
    ''' </summary>
    Private Sub txtTotalOtherSourcesIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        ' Order matters, because the next line reads the balance written here. Example: total
        ' 10000, special rate 3000 and Sec57 total 500 give a balance of 7000 and income of 6500.
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)

    End Sub

    Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWinningFromLotteries.TextChanged, _
          txtOthIncomeUndXIIA.TextChanged, txtOS115BBE.TextChanged, txtOS115BBDA.TextChanged, txtOS115BBF.TextChanged, txtDTAA.TextChanged
        ' Writing this sum re-runs the handler above, so the balance is recomputed.
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text) + Val(txtOS115BBDA.Text) + Val(txtOS115BBE.Text) + Val(txtOS115BBF.Text)
    End Sub

    Private Sub txtExpensesSec57_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExpensesSec57.TextChanged, txtDepreciationSec57.TextChanged
        ' Writing txtTotalSec57 raises its TextChanged, which is handled just below.
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    ''' <summary>
    ''' Repeats the net-income formula, so a change to the deductions alone updates the income
    ''' without passing through the gross total.
    ''' </summary>
    Private Sub txtTotalSec57_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalSec57.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub


    ''' <summary>
    ''' Splits the net figure by sign. A profit goes to txtOtherIncome and to row 11 column 1 of the
    ''' current-year sheet. A loss goes, as a positive amount, to row 0 column 4. The opposite side
    ''' is set to 0 so no stale value remains.
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIncomeFrmOthSrc.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) >= 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        Else
            txtOtherIncome.Text = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = 0
        End If

        ' Adds the special-rate income to the net figure floored at 0. Example: special rate 500
        ' and net -200 give 500, while row 0 column 4 holds 200. Writing this box triggers the
        ' race-horse handler below.
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))

    End Sub
    ''' <summary>
    ''' Reached from both the other-sources chain and the race-horse chain. txtRaceHorseIncome is
    ''' floored at 0, but txtOtherSourceIncome adds the unfloored balance: other-sources 500 and
    ''' balance -100 give 0 and 400.
    ''' </summary>
    Private Sub txtOtherIncomeOthSource_TextChansged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceRaceHorseIncome.TextChanged, txtOtherIncomeOthSource.TextChanged
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)
        ' Applies the same rule to row 0 column 4 as the handler above, so the cell agrees
        ' whichever chain ran last.
        If Val(txtIncomeFrmOthSrc.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        End If

        'Race horse income
        If Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            ' A positive race-horse balance goes to both set-off sheets; otherwise both cells are
            ' zeroed.
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Text = 0
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = 0
        End If

    End Sub

    Private Sub txtReceiptRaceHorse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReceiptRaceHorse.TextChanged, txtDeductionSec57RaceHorse.TextChanged
        ' The difference may be negative, and the handler above then counts no race-horse income.
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text)
    End Sub

    Private Sub sprCurrYearSetoff_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        ' Copies the last column of the current-year sheet into column 1 of the brought-forward
        ' sheet, shifted up one row. With NonEmptyRowCount 5, rows 1 to 4 feed rows 0 to 3. With
        ' one or no rows the loop does nothing.
        For i As Integer = 0 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2
            sprSetoffBfLosses_Sheet1.Cells(i, 1).Text = sprCurrYearSetoff_Sheet1.Cells(i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next

        ' txtLossesOfCurrentYear changes only when this sum is positive; otherwise it keeps its
        ' earlier text.
        If Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 4).Value)
        End If
    End Sub

    ''' <summary>
    ''' A negative NetProfitLoss is absorbed first by row 72 column 5 of the business schedule, then
    ''' by row 79 column 5, each only if positive. Example: -1000 with 300 and 500 records 1000,
    ''' uses 300, then 500, leaving 200. With 300 and 0, the second step is blanked and 700 remains.
    ''' </summary>
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)
        Dim PGFromSpecifiedBusiness As Double = sprSchBP_Sheet1.Cells(72, 5).Value
        Dim PFSpecifiedBusiness As Double = sprSchBP_Sheet1.Cells(79, 5).Value
        If NetProfitLoss < 0 Then
            sprBPSetOff_Sheet1.Cells(0, 3).Value = -Val(NetProfitLoss)
            Dim LossToCarryForward As Double = Val(-Val(NetProfitLoss))
            sprBPSetOff_Sheet1.Cells(3, 3).Value = LossToCarryForward
            If PGFromSpecifiedBusiness > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(PGFromSpecifiedBusiness)
                ' The amount used is the smaller of the remaining loss and the figure.
                If LossToCarryForward >= PGFromSpecifiedBusiness Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = PGFromSpecifiedBusiness
                    LossToCarryForward = LossToCarryForward - PGFromSpecifiedBusiness
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = LossToCarryForward
                    LossToCarryForward = 0
                End If
            Else
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If

            If (PFSpecifiedBusiness > 0) Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(PFSpecifiedBusiness)
                ' Skipped once the first step has used up the loss, so row 5 column 3 keeps
                ' whatever it held before.
                If LossToCarryForward > 0 Then
                    If LossToCarryForward >= PFSpecifiedBusiness Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = PFSpecifiedBusiness
                        LossToCarryForward = LossToCarryForward - PFSpecifiedBusiness
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = LossToCarryForward
                        LossToCarryForward = 0
                    End If
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If
            ' In the loss branch, the business amount comes from row 64, floored at 0; the profit
            ' branch uses row 67.
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(64, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(64, 5).Value)
            ' These set-off cells are only read here. Their text boxes update only when the value
            ' is positive and otherwise keep older text.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then
                txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If
            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then
                txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value
            End If
            If Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
            End If
        Else

            ' With no loss, the carry-forward cell is cleared. The three schedule amounts, each
            ' floored at 0, go into text boxes and column 2 of rows 4 and 5.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(67, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(67, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(72, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(72, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(79, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(79, 5).Value)
            sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
            sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text
        End If


        ' Row 67 enters unfloored, while rows 72 and 79 are floored at 0: -200, 300 and -50 give
        ' 100.
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(67, 5).Value) + IIf(Val(sprSchBP_Sheet1.Cells(72, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(72, 5).Value)) + IIf(Val(sprSchBP_Sheet1.Cells(79, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(79, 5).Value))


        ' Either a positive business amount goes to row 3 column 1 with the loss cell zeroed, or
        ' row 7 column 3 of the set-off sheet goes to row 0 column 3. This replaces whatever the
        ' loss branch wrote there.
        If Val(sprSchBP_Sheet1.Cells(67, 5).Value) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprSchBP_Sheet1.Cells(67, 5).Value)
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
        End If
        If Val(txtPFFromSpeculativeBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(txtPFFromSpeculativeBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = 0
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(txtPFFromSpecifiedBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = 0
        End If
        ' Called directly with Nothing, which the handler never reads, so the brought-forward copy
        ' and the loss total match the cells just written.
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub

    Private Sub sprSchUD_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change
        ' Blanking makes Val start each total at 0. Each row up to NonEmptyRowCount then adds
        ' columns 1 to 6 into txtUD1 to txtUD6; rows holding 100 and 50 in column 3 give txtUD3
        ' 150.
        txtUD1.Text = ""
        txtUD2.Text = ""
        txtUD3.Text = ""
        txtUD4.Text = ""
        txtUD5.Text = ""
        txtUD6.Text = ""
        For i As Integer = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(i, 1).Text)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(i, 2).Text)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(i, 3).Text)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(i, 4).Text)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(i, 5).Text)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(i, 6).Text)
        Next
    End Sub

    Private Sub sprSch10A_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10A.Change
        ' Same re-total for column 1 only, reading each cell's Value rather than its Text.
        txtTotalSch10A.Text = ""
        For i As Integer = 0 To sprSch10A_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10A.Text = Val(txtTotalSch10A.Text) + Val(sprSch10A_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    Private Sub sprSch10AA_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change
        ' Same column-1 total for the 10AA sheet.
        txtTotalSch10AA.Text = ""
        For i As Integer = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10AA.Text = Val(txtTotalSch10AA.Text) + Val(sprSch10AA_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
    Private Sub sprSTCG_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' Only buttons in column 4 on rows 11, 51, 54 and 57 open a panel. Rows 11 and 51 place a
        ' small panel 150 left of and 120 above the MousePosition point; rows 54 and 57 use a
        ' wider panel at a fixed spot.
        If e.Column = 4 Then
            Select Case e.Row
                Case 11
                    pnlSTCG1.Size = New Point(400, 92)
                    pnlSTCG1.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG1.Visible = True
                    pnlSTCG1.BringToFront()
                Case 51
                    pnlSTCG2.Size = New Point(400, 92)
                    pnlSTCG2.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG2.Visible = True
                    pnlSTCG2.BringToFront()
                Case 54
                    pnlSTCG3.BringToFront()
                    pnlSTCG3.Visible = True
                    pnlSTCG3.Location = New Point(158, 507)
                    pnlSTCG3.Size = New Point(735, 93)
                Case 57
                    pnlSTCG4.BringToFront()
                    pnlSTCG4.Visible = True
                    pnlSTCG4.Location = New Point(158, 507)
                    pnlSTCG4.Size = New Point(735, 93)
            End Select
        End If
    End Sub

    Private Sub sprBusinessActivity_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusinessActivity.Advance
        ' AdvanceNext marks forward movement, so a blank row is appended and entry continues past
        ' the last row. Backward movement leaves the row count alone.
        If e.AdvanceNext Then
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The sub-editor is handled as a spread. Picking a row copies its column 3 into column 0 and
    ''' its column 2 into column 1 of the edited row. Only column 0 edits are handled, and nothing
    ''' happens without a selection or when the picker sheet is empty.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorClosed(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed
        Dim abc As FarPoint.Win.Spread.FpSpread = e.SubEditor
        If abc.ActiveSheet.SelectionCount > 0 Then
            Select Case e.Column
                Case 0
                    If abc.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub
                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = abc.ActiveSheet.Cells(abc.ActiveSheet.ActiveRowIndex, 3).Text
                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = abc.ActiveSheet.Cells(abc.ActiveSheet.ActiveRowIndex, 2).Text
            End Select
        End If
    End Sub
End Class
