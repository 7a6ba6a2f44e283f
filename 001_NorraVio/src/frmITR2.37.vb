' Recomputes summary figures on this form whenever its spreadsheet grids or total textboxes
' change. Grid Change handlers sum rows or columns into textboxes, and TextChanged handlers copy
' those totals on to other fields, so one edit can cascade through several controls.
' CalculateTotalCG reads fixed cells of sprSTCG and sprLTCG, splits each net figure into a loss in
' row 0 or a gain in column 2 of sprCGSetOffLOsses, then calls CGSetOff. CGSetOff applies each
' loss against gains in a fixed order and copies column 8 into sprCurrYearSetoff and textboxes.
' Fixed cell coordinates tie these methods together, so moving a row in any sheet changes the
' results.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

	Private Sub sprIncChargebleIT3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change
        ' Blanking first makes Val return 0 for the first row, so each total is rebuilt rather
        ' than added onto the previous result.
        txtSchdSITotal.Text = ""
        txtSIincTot.Text = ""
        txtSITAXTotal.Text = ""
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Running sum kept in the text itself: Val reads it back as a number, e.g. "100" plus
            ' a cell of 50 gives "150". Each assignment raises TextChanged, so
            ' txtSITAXTotal_TextChanged runs on every pass and ends with the last totals.
            txtSIincTot.Text = Val(txtSIincTot.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 3).Value
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 4).Value
        Next
    End Sub

	Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        ' Starts at 0 so the loop sums only the current row 10.
        txtLossesOfCrYear.Text = 0
        ' Adds row 10 from column 2 to the last non-empty column, skipping columns 0 and 1; e.g.
        ' 500 and 300 give "800".
        For i = 2 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1
            txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, i).Value)
        Next
    End Sub
    ''' <summary>
    ''' Shared by all three totals, so a change in any one recopies all three.
    ''' </summary>
    Private Sub txtSITAXTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSITAXTotal.TextChanged, txtSIincTot.TextChanged, txtSchdSITotal.TextChanged
        ' A negative tax total is clamped to 0, e.g. -250 gives 0 and 400 gives 400; the two
        ' income totals are copied unclamped.
        txtSplRateTax.Text = IIf(Val(txtSITAXTotal.Text) < 0, 0, Val(txtSITAXTotal.Text))
        txtSplIncome.Text = Val(txtSIincTot.Text)
        txtSchSITotalIncome.Text = Val(txtSchdSITotal.Text)
    End Sub

    Private Sub txtTotIncDTANotAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        ' Copies the text as it stands, with no numeric conversion.
        txtRelief91.Text = txtTotIncDTANotAppl.Text
    End Sub

	Private Sub sprHouseProperty_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
		' Column 0 edits skip HPCalculation.
		If e.Column > 0 Then
			HPCalculation(e.Column)
		End If
		' Compared as the string "False"; when row 4 of the edited column holds it, row 5 is
		' forced to 1, and this runs for column 0 too.
		If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
			sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
		End If
	End Sub

	Private Sub sprOSOther_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
		' All six boxes are blanked so the loop rebuilds them from zero.
		txtOtherGrossIncome.Text = ""
		txtOthIncomeUndXIIA.Text = ""
		txtWinningFromLotteries.Text = ""
		txtOS115BBDA.Text = ""
		txtOS115BBF.Text = ""
		txtOS115BBG.Text = ""


		For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
			' Labels must match exactly, spacing and punctuation included; any other text falls
			' into Case Else.
			Select Case sprOSOther_Sheet1.Cells(i, 0).Text
				Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
					txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
				Case "115BBDA -Dividend income from domestic company"
					txtOS115BBDA.Text = Val(txtOS115BBDA.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
				Case "115BBF -Tax on income from patent"
					txtOS115BBF.Text = Val(txtOS115BBF.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
                Case "115BBG -Tax on income from transfer of carbon credits"
                    txtOS115BBG.Text = Val(txtOS115BBG.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
                ' Rows labelled exactly "Others" go to no specific box but are still added to the
                ' gross total below.
                Case "Others"
				Case Else
					txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
			End Select
			' Every row adds to the gross total whatever its label.
			txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)

		Next
		' Adds rows 6 and 13 of sprOtherGross column 1 after the loop; e.g. rows summing to 1000
		' with 200 and 50 there give 1250.
		txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value) + Val(sprOtherGross_Sheet1.Cells(13, 1).Value)
	End Sub
	Private Sub CalculateTotalCG()
		' Any runtime error jumps to L1, which logs, reports and resumes at L0 to exit, so a
		' failure part-way leaves the set-off sheet partly filled and CGSetOff may not run.
		On Error GoTo L1
		Dim STCG, LTCG, SetoffBalanceEM, SetoffLTBalanceEM, SetOffBookProfit_1, SetOffBookProfit_2, SetOffBookProfit_3 As Double
		STCG = 0
		LTCG = 0
		SetOffBookProfit_1 = 0
		SetOffBookProfit_2 = 0
		SetOffBookProfit_3 = 0
		' Blanks rows 0 to 5 from column 1 to the second-last column; the last column is left
		' alone.
		For i As Int16 = 1 To sprCGSetOffLOsses_Sheet1.ColumnCount - 2
			sprCGSetOffLOsses_Sheet1.Cells(0, i).Text = ""
			sprCGSetOffLOsses_Sheet1.Cells(1, i).Text = ""
			sprCGSetOffLOsses_Sheet1.Cells(2, i).Text = ""
			sprCGSetOffLOsses_Sheet1.Cells(3, i).Text = ""
			sprCGSetOffLOsses_Sheet1.Cells(4, i).Text = ""
			sprCGSetOffLOsses_Sheet1.Cells(5, i).Text = ""
		Next i

		txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(61, 4).Value)
		' Rows 22 and 24 of column 4 are netted into one figure.
		SetoffBalanceEM = Val(sprSTCG_Sheet1.Cells(22, 4).Value) + Val(sprSTCG_Sheet1.Cells(24, 4).Value)
		SetOffBookProfit_1 = Val(sprSTCG_Sheet1.Cells(40, 4).Value)
		SetOffBookProfit_2 = Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(25, 4).Value) + Val(sprSTCG_Sheet1.Cells(55, 4).Value) + Val(sprSTCG_Sheet1.Cells(59, 4).Value)

        ' Sign split: -300 puts "300" in row 0 column 3 and blanks row 1 column 2, while 300 does
        ' the reverse; zero lands on the gain side as "0".
        If SetoffBalanceEM < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -SetoffBalanceEM
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = SetoffBalanceEM
        End If
        ' Same split for row 40, into row 0 column 4 or row 2 column 2.
        If SetOffBookProfit_1 < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -SetOffBookProfit_1
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = SetOffBookProfit_1
        End If
        ' Same split for the four-row sum, into row 0 column 5 or row 3 column 2.
        If SetOffBookProfit_2 < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -SetOffBookProfit_2
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = SetOffBookProfit_2
        End If

        '---------Long Term
        txtTotalLTCG.Text = Val(Val(sprLTCG_Sheet1.Cells(79, 4).Value))

		' Long-term nets from rows 32, 51 and 55 of sprLTCG column 4.
		SetoffLTBalanceEM = Val(sprLTCG_Sheet1.Cells(32, 4).Value) + Val(sprLTCG_Sheet1.Cells(51, 4).Value) + Val(sprLTCG_Sheet1.Cells(55, 4).Value)
		' SetOffBookProfit_2 is reused here; its short-term value was already written to the sheet
		' above.
		SetOffBookProfit_2 = Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(22, 4).Value) + Val(sprLTCG_Sheet1.Cells(36, 4).Value) + Val(sprLTCG_Sheet1.Cells(58, 4).Value) + Val(sprLTCG_Sheet1.Cells(73, 4).Value) + Val(sprLTCG_Sheet1.Cells(77, 4).Value)

        ' Loss goes to row 0 column 6, gain to row 4 column 2.
        If SetoffLTBalanceEM < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -SetoffLTBalanceEM
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = SetoffLTBalanceEM
        End If

        ' Loss goes to row 0 column 7, gain to row 5 column 2.
        If SetOffBookProfit_2 < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -SetOffBookProfit_2
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = SetOffBookProfit_2
        End If

        ' Must follow the writes above, because CGSetOff reads the row 0 losses and column 2
        ' gains.
        Call CGSetOff()
L0:
		Exit Sub
L1:
		ClsError.LogError("frmITR3 - CalculateTotalCG")
		ClsError.ReportErrors()
		Resume L0
	End Sub
	Private Sub CGSetOff()
		Dim STCG1, STCG2, STCG3 As Double
		Dim LTCG2, LTCG3 As Double

		Dim STCGSetoffLoss1, STCGSetoffLoss2, STCGSetoffLoss3 As Double
		Dim LTCGSetoffLoss1, LTCGSetoffLoss3 As Double
		Dim WorkingCGTobeSetoff As Double
		STCG1 = 0
		STCG2 = 0
		STCG3 = 0
		LTCG2 = 0
		LTCG3 = 0
		STCGSetoffLoss1 = 0
		STCGSetoffLoss2 = 0
		STCGSetoffLoss3 = 0
		LTCGSetoffLoss1 = 0
		LTCGSetoffLoss3 = 0
		WorkingCGTobeSetoff = 0

		' Losses come from row 0 columns 3 to 7, gains from column 2 of rows 1, 3, 4 and 5; row 2
		' is not read as a gain.
		STCGSetoffLoss1 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
		STCGSetoffLoss2 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
		STCGSetoffLoss3 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
		LTCGSetoffLoss1 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
		LTCGSetoffLoss3 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)
		STCG1 = sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value
		STCG2 = sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value
		LTCG2 = sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value
		LTCG3 = sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value
		' Blanks the allocation cells of each gain row before reallocating, so earlier results do
		' not linger.
		For k As Integer = 1 To 5
			If k = 1 Then
				sprCGSetOffLOsses_Sheet1.Cells(k, 3).Text = ""
				sprCGSetOffLOsses_Sheet1.Cells(k, 6).Text = ""
				sprCGSetOffLOsses_Sheet1.Cells(k, 7).Text = ""

			ElseIf k = 2 Then
				sprCGSetOffLOsses_Sheet1.Cells(k, 4).Text = ""
				sprCGSetOffLOsses_Sheet1.Cells(k, 6).Text = ""
				sprCGSetOffLOsses_Sheet1.Cells(k, 7).Text = ""
			ElseIf k = 3 Then
				sprCGSetOffLOsses_Sheet1.Cells(k, 5).Text = ""
				sprCGSetOffLOsses_Sheet1.Cells(k, 6).Text = ""
				sprCGSetOffLOsses_Sheet1.Cells(k, 7).Text = ""
			ElseIf k = 4 Then
				sprCGSetOffLOsses_Sheet1.Cells(k, 6).Text = ""
			ElseIf k = 5 Then
				sprCGSetOffLOsses_Sheet1.Cells(k, 7).Text = ""
			End If
		Next

		' The column 3 loss is applied to rows 3, 5 then 4; each step takes the smaller of loss
		' and gain and carries the rest. E.g. a loss of 500, row 3 gain 200 and row 5 gain 1000
		' put 200 in row 3, 300 in row 5 and nothing in row 4.
		If STCGSetoffLoss1 > 0 Then
			If STCG2 > 0 Then
				WorkingCGTobeSetoff = STCG2
				If WorkingCGTobeSetoff >= STCGSetoffLoss1 Then
					sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCGSetoffLoss1
					STCGSetoffLoss1 = 0
				Else
					sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = WorkingCGTobeSetoff
					STCGSetoffLoss1 = STCGSetoffLoss1 - WorkingCGTobeSetoff
				End If
			End If
			If STCGSetoffLoss1 > 0 Then
				If LTCG3 > 0 Then
					WorkingCGTobeSetoff = LTCG3
					If WorkingCGTobeSetoff >= STCGSetoffLoss1 Then
						sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCGSetoffLoss1
						STCGSetoffLoss1 = 0
					Else
						sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = WorkingCGTobeSetoff
						STCGSetoffLoss1 = STCGSetoffLoss1 - WorkingCGTobeSetoff
					End If
				End If
			End If
			If STCGSetoffLoss1 > 0 Then
				If LTCG2 > 0 Then
					WorkingCGTobeSetoff = LTCG2
					If WorkingCGTobeSetoff >= STCGSetoffLoss1 Then
						sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = STCGSetoffLoss1
						STCGSetoffLoss1 = 0
					Else
						sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = WorkingCGTobeSetoff
						STCGSetoffLoss1 = STCGSetoffLoss1 - WorkingCGTobeSetoff
					End If
				End If
			End If
		End If

		' The column 5 loss is applied to rows 5, 1 then 4 in that order.
		If STCGSetoffLoss3 > 0 Then
			If STCGSetoffLoss3 > 0 Then
				If LTCG3 > 0 Then
					WorkingCGTobeSetoff = LTCG3
					If WorkingCGTobeSetoff >= STCGSetoffLoss3 Then
						sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = STCGSetoffLoss3
						STCGSetoffLoss3 = 0
					Else
						sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = WorkingCGTobeSetoff
						STCGSetoffLoss3 = STCGSetoffLoss3 - WorkingCGTobeSetoff
					End If
				End If
			End If
			' This step has no remaining-loss check, so when row 5 absorbed the whole loss and row
			' 1 has a gain, row 1 column 5 gets 0.
			If STCG1 > 0 Then
				WorkingCGTobeSetoff = STCG1
				If WorkingCGTobeSetoff >= STCGSetoffLoss3 Then
					sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = STCGSetoffLoss3
					STCGSetoffLoss3 = 0
				Else
					sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = WorkingCGTobeSetoff
					STCGSetoffLoss3 = STCGSetoffLoss3 - WorkingCGTobeSetoff
				End If
			End If
			If STCGSetoffLoss3 > 0 Then
				If LTCG2 > 0 Then
					WorkingCGTobeSetoff = LTCG2
					If WorkingCGTobeSetoff >= STCGSetoffLoss3 Then
						sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = STCGSetoffLoss3
						STCGSetoffLoss3 = 0
					Else
						sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = WorkingCGTobeSetoff
						STCGSetoffLoss3 = STCGSetoffLoss3 - WorkingCGTobeSetoff
					End If
				End If
			End If
		End If

		' The column 6 loss is set only against row 5; with no gain, 0 is written, and any
		' remainder is not carried elsewhere.
		If LTCGSetoffLoss1 > 0 Then
			If LTCG3 > 0 Then
				WorkingCGTobeSetoff = LTCG3
				If WorkingCGTobeSetoff >= LTCGSetoffLoss1 Then
					sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = LTCGSetoffLoss1
					LTCGSetoffLoss1 = 0
				Else
					sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = WorkingCGTobeSetoff
					LTCGSetoffLoss1 = LTCGSetoffLoss1 - WorkingCGTobeSetoff
				End If
			Else
				sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
			End If
		End If

		' The column 7 loss is set only against row 4; with no gain, 0 is written.
		If LTCGSetoffLoss3 > 0 Then
			If LTCG2 > 0 Then
				WorkingCGTobeSetoff = LTCG2
				If WorkingCGTobeSetoff >= LTCGSetoffLoss3 Then
					sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = LTCGSetoffLoss3
					LTCGSetoffLoss3 = 0
				Else
					sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = WorkingCGTobeSetoff
					LTCGSetoffLoss3 = LTCGSetoffLoss3 - WorkingCGTobeSetoff
				End If
			Else
				sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
			End If
		End If
		' Column 8 of rows 1 to 5 feeds rows 3 to 7 of sprCurrYearSetoff and five textboxes; this
		' method reads column 8 but never writes it.
		sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
		txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
		sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
		txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
		sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
		txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
		sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
		txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
		sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
		txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
    End Sub
End Class
