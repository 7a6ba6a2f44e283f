' Recalculates income figures live as the user edits text boxes and spread sheets on this form.
' Each TextChanged handler assigns a result to another box, and that assignment raises the next
' handler, so one edit cascades through the other-sources and race-horse totals into cells of the
' current-year set-off sheet. BPSetOff splits a business loss against speculative and specified
' profits, writes the results into that sheet, then calls its Change handler directly to copy its
' last column into the brought-forward-losses sheet. Detail buttons in the capital-gain sheets
' open panels whose OK buttons total a detail grid back into the button cell. Val is used
' throughout, so blank or non-numeric text counts as zero.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR3
    Inherits Form

    ''' <summary>
    ''' Owner-draws each tab header. The selected tab is drawn bold and navy, centred vertically by
    ''' a StringFormat over the full bounds. Other tabs are drawn in black at 6 pixels from the left
    ''' edge, with y centred by hand.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tbCtrl As TabControl
        Dim g As Graphics
        Dim tabName As String
        Dim x, y As Int32
        Dim textSize As SizeF

        tbCtrl = CType(sender, TabControl)
        g = e.Graphics
        tabName = tbCtrl.TabPages(e.Index).Text
        textSize = g.MeasureString(tabName, tbCtrl.Font)
        x = e.Bounds.Left + 6
        ' For example, bounds top 2, height 20 and text height 14 give y = 2 + (20 - 14) / 2 = 5.
        ' The Double result is rounded into the Int32.
        y = e.Bounds.Top + (e.Bounds.Height - textSize.Height) / 2

        If tbCtrl.SelectedIndex = e.Index Then
            Dim stringF As New StringFormat
            stringF.Alignment = StringAlignment.Near
            stringF.LineAlignment = StringAlignment.Center
            Dim sampleFont As New Font(TabControl1.Font, FontStyle.Bold)

            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, sampleFont, Brushes.Navy, CType(e.Bounds, RectangleF), New StringFormat(stringF))
        Else
            g.DrawString(tabName, Me.Font, Brushes.Black, x, y)
        End If
    End Sub

    Private Sub txtDividendsIncome_TextChanged(sender As Object, e As EventArgs) Handles txtDividendsIncome.TextChanged,
        txtInterestIncome.TextChanged, txtRentalIncome.TextChanged, txtOtherGrossIncome.TextChanged
        ' Val reads only the leading numeric part, so "" gives 0 and "12abc" gives 12. Assigning
        ' the sum raises txtTotalOtherSourcesIncome_TextChanged, which continues the cascade.
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    Private Sub txtTotalOtherSourcesIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        ' Same formula as txtTotalSec57_TextChanged, so the result refreshes whether the balance
        ' or the deductions change.
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    Private Sub txtWinningFromLotteries_TextChanged(sender As Object, e As EventArgs) Handles txtWinningFromLotteries.TextChanged, txtOthIncomeUndXIIA.TextChanged,
        txtDTAA.TextChanged, txtOS115BBDA.TextChanged, txtOS115BBE.TextChanged, txtOS115BBF.TextChanged
        ' The sum of the six special-rate inputs; assigning it raises the handler above, which
        ' subtracts it from the total.
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text) + Val(txtOS115BBDA.Text) + Val(txtOS115BBE.Text) + Val(txtOS115BBF.Text)
    End Sub

    Private Sub txtExpensesSec57_TextChanged(sender As Object, e As EventArgs) Handles txtExpensesSec57.TextChanged, txtDepreciationSec57.TextChanged
        ' Assigning the deduction total raises txtTotalSec57_TextChanged, which recomputes income
        ' from other sources.
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    Private Sub txtTotalSec57_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSec57.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    Private Sub txtIncomeFrmOthSrc_TextChanged(sender As Object, e As EventArgs) Handles txtIncomeFrmOthSrc.TextChanged
        ' Splits the result by sign. A non-negative amount goes to txtOtherIncome and current-year
        ' set-off cell (11,1). A negative amount is written as a positive loss to cell (0,4), and
        ' the income cells are set to zero. Example: -250 gives txtOtherIncome 0, cell (0,4) 250
        ' and cell (11,1) 0.
        If Val(txtIncomeFrmOthSrc.Text) >= 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        Else
            txtOtherIncome.Text = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = 0
        End If
        ' Special-rate income plus income floored at zero. Example: special-rate 300 and income
        ' -250 give 300.
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
    End Sub

    'Income from other sources+Balance hoarse race income
    Private Sub txtOtherIncomeOthSource_TextChansged(sender As Object, e As EventArgs) Handles txtOtherIncomeOthSource.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)

        'CY setoff cy income
        If Val(txtIncomeFrmOthSrc.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        End If
        'RaceHorse
        If Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Text = 0
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = 0
        End If

    End Sub
    Private Sub txtReceiptRaceHorse_TextChanged(sender As Object, e As EventArgs) Handles txtReceiptRaceHorse.TextChanged, txtDeductionSec57RaceHorse.TextChanged,
        txtOSDed58RaceHor.TextChanged, txtOSDed59RaceHor.TextChanged
        ' Example: receipts 1000, Sec57 deduction 200, then 50 and 30 in the two other boxes give
        ' 1000 - 200 + 50 + 30 = 880.
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text) + Val(txtOSDed58RaceHor.Text) + Val(txtOSDed59RaceHor.Text)
    End Sub

    Private Sub sprCurrYearSetoff_Change(sender As Object, e As ChangeEventArgs) Handles sprCurrYearSetoff.Change
        ' Copies the last column of current-year rows 1 onward into column 1 of brought-forward
        ' rows 0 onward, one row up. Example: 14 non-empty rows give RowCnt 12, so rows 1–13 go to
        ' rows 0–12. With one or no non-empty row, RowCnt is negative and nothing is copied.
        Dim RowCnt As Integer = sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2
        For i = 0 To RowCnt
            sprSetoffBfLosses_Sheet1.Cells(i, 1).Text = sprCurrYearSetoff_Sheet1.Cells(i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
        ' Row 13 columns 2–4 are summed. The box is written only when the sum is positive, so an
        ' earlier value stays when the sum drops to zero.
        If Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 4).Value)
        End If
    End Sub

    ''' <summary>
    ''' Sets off a business loss. Speculative profit (Schedule BP row 72) absorbs it first, then
    ''' specified profit (row 79). Example: loss 1000, speculative 600 and specified 800 give
    ''' (4,3)=600 and then (5,3)=400, leaving 0. A profit instead shows the floored profits in
    ''' column 2.
    ''' </summary>
    Private Sub BPSetOff(NetProfitLoss As Double)
        Dim PFSpeculative As Double = sprSchBP_Sheet1.Cells(72, 5).Value
        Dim PFSpecified As Double = sprSchBP_Sheet1.Cells(79, 5).Value
        ' Clears rows 3–6 from column 2 to the last column, so set-off amounts from an earlier
        ' call do not linger.
        For i As Int16 = 2 To sprBPSetOff_Sheet1.ColumnCount - 1
            sprBPSetOff_Sheet1.Cells(3, i).Value = 0
            sprBPSetOff_Sheet1.Cells(4, i).Value = 0
            sprBPSetOff_Sheet1.Cells(5, i).Value = 0
            sprBPSetOff_Sheet1.Cells(6, i).Value = 0
        Next
        If NetProfitLoss < 0 Then
            sprBPSetOff_Sheet1.Cells(0, 3).Value = -Val(NetProfitLoss)
            Dim CYBusi As Double = Val(-Val(NetProfitLoss))
            sprBPSetOff_Sheet1.Cells(3, 3).Value = CYBusi
            If PFSpeculative > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(PFSpeculative)
                If CYBusi >= PFSpeculative Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = PFSpeculative
                    CYBusi = CYBusi - PFSpeculative
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = CYBusi
                    CYBusi = 0
                End If
            Else
                ' Without a speculative profit, both its cells are blanked rather than zeroed.
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If
            If PFSpecified > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(PFSpecified)
                ' Only the loss left after the speculative set-off is applied here.
                If CYBusi > 0 Then
                    If CYBusi >= PFSpecified Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = PFSpecified
                        CYBusi = CYBusi - PFSpecified
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = CYBusi
                        CYBusi = 0
                    End If
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If

            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(67, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(67, 5).Value)
            ' Column 4 of rows 4 and 5 is not written in this method; it is read as the sheet
            ' holds it after the writes above.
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
            ' Profit path: clears the loss cell, floors the three Schedule BP figures at zero and
            ' mirrors the two profit figures into column 2.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(67, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(67, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(72, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(72, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(79, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(79, 5).Value)
            sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
            sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text
        End If
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(80, 5).Value)

        If Val(sprSchBP_Sheet1.Cells(67, 5).Value) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprSchBP_Sheet1.Cells(67, 5).Value)
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
        End If
        ' Speculative and specified profits go to current-year rows 4 and 5, with zero when not
        ' positive.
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
        ' The handler does not use its arguments, so Nothing is passed. The call pushes the
        ' updated set-off column into the brought-forward sheet and txtLossesOfCurrentYear.
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub

    Private Sub sprSchUD_Change(sender As Object, e As ChangeEventArgs) Handles sprSchUD.Change
        'Total Schedule UD
        txtUD1.Text = ""
        txtUD2.Text = ""
        txtUD3.Text = ""
        txtUD4.Text = ""
        txtUD5.Text = ""
        txtUD6.Text = ""
        ' Adds columns 1–6 of every non-empty row into the six boxes; each assignment raises any
        ' TextChanged handler on those boxes once per row.
        For i As Integer = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(i, 1).Text)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(i, 2).Text)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(i, 3).Text)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(i, 4).Text)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(i, 5).Text)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(i, 6).Text)
        Next
    End Sub

    Private Sub sprSch10AA_Change(sender As Object, e As ChangeEventArgs) Handles sprSch10AA.Change
        'Total Schedule 10AA
        txtTotalSch10AA.Text = ""
        For i As Integer = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10AA.Text = Val(txtTotalSch10AA.Text) + Val(sprSch10AA_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
    Private Sub sprSTCG_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' Only detail buttons in column 4 react. Rows 11 and 60 open a resized panel near the
        ' mouse; rows 63 and 66 open a panel at a fixed spot.
        If e.Column = 4 Then
            Select Case e.Row
                Case 11
                    pnlSTCG1.Size = New Point(400, 92)
                    pnlSTCG1.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG1.Visible = True
                    pnlSTCG1.BringToFront()
                Case 60
                    pnlSTCG2.Size = New Point(400, 92)
                    pnlSTCG2.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG2.Visible = True
                    pnlSTCG2.BringToFront()
                Case 63
                    pnlSTCG3.BringToFront()
                    pnlSTCG3.Visible = True
                    pnlSTCG3.Location = New Point(158, 507)
                Case 66
                    pnlSTCG4.BringToFront()
                    pnlSTCG4.Visible = True
                    pnlSTCG4.Location = New Point(158, 507)
            End Select
        End If
    End Sub

    Private Sub sprBusinessActivity_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBusinessActivity.Advance
        ' Moving forward past the last cell adds a row, so the sheet grows as the user tabs on.
        If e.AdvanceNext Then
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprBusinessActivity_SubEditorClosed(sender As Object, e As SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed
        Dim sprtemp As FpSpread = CType(e.SubEditor, FpSpread)
        If sprtemp.ActiveSheet.SelectionCount > 0 Then
            Select Case e.Column
                Case 0
                    ' An empty lookup has nothing to copy, so the target cells are left as they
                    ' are.
                    If sprtemp.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub
                    ' Copies Code (lookup column 3) into column 0 and SubSector (lookup column 2)
                    ' into column 1, using the labels set in SubEditorOpening.
                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = sprtemp.ActiveSheet.Cells(sprtemp.ActiveSheet.ActiveRowIndex, 3).Text
                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = sprtemp.ActiveSheet.Cells(sprtemp.ActiveSheet.ActiveRowIndex, 2).Text
                Case Else
            End Select
        End If
    End Sub

    Private Sub sprBusinessActivity_SubEditorOpening(sender As Object, e As SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening
        ' Only the column 0 lookup is configured. The hidden column 0 is never copied back by
        ' SubEditorClosed.
        If e.Column <> 0 Then Exit Sub
        Dim sprTemp As FpSpread = CType(e.SubEditor, FpSpread)
        sprTemp.BorderStyle = BorderStyle.FixedSingle
        sprTemp.Width = 545
        sprTemp.Height = 0
        sprTemp.ActiveSheet.Columns(0).Visible = False
        sprTemp.ActiveSheet.ColumnHeader.Columns(1).ForeColor = Color.Navy
        sprTemp.ActiveSheet.ColumnHeader.Columns(2).ForeColor = Color.Navy
        sprTemp.ActiveSheet.ColumnHeader.Columns(3).ForeColor = Color.Navy
        sprTemp.ActiveSheet.Columns(1).Label = "Sector"
        sprTemp.ActiveSheet.Columns(2).Label = "SubSector"
        sprTemp.ActiveSheet.Columns(3).Label = "Code"
        sprTemp.ActiveSheet.Columns(1).Width = 150
        sprTemp.ActiveSheet.Columns(2).Width = 250
        sprTemp.ActiveSheet.Columns(3).Width = 50
        sprTemp.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Restricted
        ' Resetting the active row and column to -1 leaves no row preselected when the lookup
        ' opens.
        sprTemp.ActiveSheet.ActiveRowIndex = -1
        sprTemp.ActiveSheet.ActiveColumnIndex = -1
    End Sub

    Private Sub sprSchBP_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        'Schedule BP
        If e.Column = 3 And e.Row = 14 Then
            pnlBP1.Visible = True
            pnlBP1.BringToFront()
        ElseIf e.Row = 39 Then
            If grbBPSec.Visible Then
                grbBPSec.Visible = False
            Else
                grbBPSec.Visible = True
            End If
        ElseIf e.Row = 42 Then
            grbOtherInc.Visible = True
        End If
    End Sub

    Private Sub btnBP1_Click(sender As Object, e As EventArgs) Handles btnBP1.Click
        'Schedule BP - Presumptive Income u/s 44AD
        Dim TotalBP1 As Double

        ' Sums column 1 of the non-empty rows into Schedule BP cell (14,5). sprSchBP_Change is
        ' then invoked with Nothing arguments before the panel is hidden.
        For i As Integer = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            TotalBP1 = TotalBP1 + Val(sprBP1_Sheet1.Cells(i, 1).Value)
        Next
        sprSchBP_Sheet1.Cells(14, 5).Value = TotalBP1
        sprSchBP_Change(Nothing, Nothing)
        pnlBP1.Visible = False
    End Sub

    Private Sub btnSTCG1_Click(sender As Object, e As EventArgs) Handles btnSTCG1.Click
        ' Writes the total back into STCG row 11 column 4, the same button cell that opened
        ' pnlSTCG1.
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        pnlSTCG1.Visible = False
    End Sub

    Private Sub TotalSTCGDetails(Spread As SheetView, DetailRow As Integer, DetailCol As Integer)
        Dim mybtn As New ButtonCellType
        Dim TableTotal As Double = 0
        ' Sums column 1 of the detail sheet. A new button cell type replaces the old one: its
        ' caption is "Details" when the total is 0 (an empty sheet or entries that cancel out),
        ' otherwise the total. The cell Value keeps the number, and CalculateTotalCG runs
        ' afterwards.
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            TableTotal = TableTotal + Val(Spread.Cells(i, 1).Value)
        Next
        If TableTotal = 0 Then
            mybtn.Text = "Details"
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = mybtn
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            mybtn.Text = TableTotal
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = mybtn
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = TableTotal
        End If
        CalculateTotalCG()
    End Sub

    Private Sub btnSTCG2_Click(sender As Object, e As EventArgs) Handles btnSTCG2.Click
        ' Totals into STCG row 60 column 4, the cell whose button opens pnlSTCG2.
        TotalSTCGDetails(sprSTCG2_Sheet1, 60, 4)
        pnlSTCG2.Visible = False
    End Sub

    Private Sub sprLTCG_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Dim PanelName As Panel = Nothing
        ' Maps the clicked row to its detail panel.
        Select Case e.Row
            Case 11
                PanelName = pnlLTCG1
            Case 17
                PanelName = pnlLTCG2
            Case 27
                PanelName = pnlLTCG6
            Case 37
                PanelName = pnlLTCG31
            Case 42
                PanelName = pnlLTCG4
            Case 57
                PanelName = pnlLTCG51
            Case 80
                PanelName = pnlLTCG7
            Case 83
                PanelName = pnlLTCG8
            Case 86
                PanelName = pnlLTCG9
        End Select
        ' pnlLTCG8 and pnlLTCG9 open at a fixed spot at their own size; all others are resized and
        ' placed near the mouse.
        If PanelName.Name = "pnlLTCG8" Or PanelName.Name = "pnlLTCG9" Then
            PanelName.Location = New Point(175, 389)
            PanelName.Visible = True
            PanelName.BringToFront()
        Else
            PanelName.Size = New Point(300, 92)
            PanelName.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
            PanelName.Visible = True
            PanelName.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as TotalSTCGDetails, but it writes into the LTCG sheet.
    ''' </summary>
    Private Sub TotalLTCGDetails(Spread As SheetView, DetailRow As Integer, DetailCol As Integer)
        Dim mybtn As New ButtonCellType
        Dim TableTotal As Double = 0
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            TableTotal = TableTotal + Val(Spread.Cells(i, 1).Value)
        Next
        If TableTotal = 0 Then
            mybtn.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = mybtn
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            mybtn.Text = TableTotal
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = mybtn
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = TableTotal
        End If
        CalculateTotalCG()
    End Sub

    Private Sub btnLTCG1_Click(sender As Object, e As EventArgs) Handles btnLTCG1.Click
        ' Totals sprDeduct1 into LTCG row 11 column 4, the cell whose button opens pnlLTCG1.
        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        pnlLTCG1.Visible = False
    End Sub
End Class
