' Keeps the computed boxes of a tax return form in step with what the user types. Each TextChanged
' or Change handler reads its fields with Val, so blank or non-numeric text counts as zero, and
' writes a derived figure into another box. That write raises the target's own TextChanged, so one
' edit ripples down a chain. Gross income less deductions gives balance income, then normal-rate
' income; deemed income gives surcharge, 3% cess and deemed tax; the larger of deemed tax and
' gross liability becomes gross tax payable. Handlers assume the other fields they read already
' hold current values and do not recompute them.
Partial Class frmITR6
	Inherits System.Windows.Forms.Form

	Private Sub txtDeductVIAII_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeductVIAII.TextChanged
		' The Chapter VI-A deduction is the sum of its two parts; writing it fires
		' txtDeductionChapVIA_TextChanged, which recomputes balance income.
		txtDeductionChapVIA.Text = CStr(Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text))
	End Sub
	
	
	Private Sub txtGrossTotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossTotalIncome.TextChanged
		' Balance income is gross income minus both deductions, clamped at zero: gross 500000, 10A
		' 0 and VI-A 150000 give 350000, while gross 100000 with VI-A 150000 gives 0 rather than
		' -50000. The same formula appears in the 10A and VI-A handlers, so a rule change must be
		' made in all three.
		If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
			txtBalanceTotalIncome.Text = CStr(0)
		Else
			txtBalanceTotalIncome.Text = CStr(Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text))
		End If
	End Sub
	
	Private Sub txtDeduction10A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeduction10A.TextChanged
		If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
			txtBalanceTotalIncome.Text = CStr(0)
		Else
			txtBalanceTotalIncome.Text = CStr(Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text))
		End If
	End Sub
	
	Private Sub txtDeductionChapVIA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeductionChapVIA.TextChanged
		If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
			txtBalanceTotalIncome.Text = CStr(0)
		Else
			txtBalanceTotalIncome.Text = CStr(Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text))
		End If
	End Sub
	
	Private Sub txtBalanceTotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceTotalIncome.TextChanged
		' Assigning the rounded value raises this handler again; the chain stops once the rounded
		' text equals the current text, because a TextBox raises TextChanged only when its text
		' actually changes.
		txtBalanceTotalIncome.Text = CStr(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))
		
		' Normal-rate income is balance income less Schedule SI income, floored at zero; equal
		' values also give 0 through the Else branch.
		If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 0 Then
			txtIncChargeableNormalRate.Text = CStr(Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text))
		Else
			txtIncChargeableNormalRate.Text = CStr(0)
		End If
	End Sub
	
	Private Sub txtSchSITotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchSITotalIncome.TextChanged
		' Same formula as in the balance-income handler, so the result is current whichever of the
		' two inputs changes.
		If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 0 Then
			txtIncChargeableNormalRate.Text = CStr(Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text))
		Else
			txtIncChargeableNormalRate.Text = CStr(0)
		End If
	End Sub
	
	Private Sub txtdeemedIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdeemedIncome.TextChanged
		
		' CalSurcharge must run first so txtDeemedSurcharge holds the surcharge for this income.
		' Its write also fires txtDeemedSurcharge_TextChanged, but the lines below repeat the cess
		' and tax step so they still update when the surcharge text ends up unchanged.
		CalSurcharge()
		
		' Cess is 3% of income plus surcharge, rounded by Math.Round, which rounds halves to even:
		' income 1000000 and surcharge 0 give 30000 cess and 1030000 tax.
		txtdeemedEducation.Text = CStr(System.Math.Round((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03))
		txtdeemedTax.Text = CStr(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text))
	End Sub
	
	''' <summary>
	''' Picks a surcharge rate from the bracket of txtDeemedncome115JB and applies it to
	''' txtdeemedIncome. The two narrow bands are tested before the open-ended checks, because those
	''' checks would otherwise catch them. TotalSurcharge and KP are Long, so each Double assigned
	''' to them is rounded to a whole number.
	''' </summary>
	Private Sub CalSurcharge()
		
		Dim TotalSurcharge As Long
		Dim KP As Long
		
		If (Val(txtDeemedncome115JB.Text) >= 100000001 And Val(txtDeemedncome115JB.Text) <= 102238810) Then
			TotalSurcharge = CDbl(Val(txtdeemedIncome.Text) * 0.1)
			' In this band the 10% surcharge is capped by KP. For a txtDeemedncome115JB value of
			' 100500000 and deemed income 31000000, the surcharge is 3100000 and KP is 1500000 +
			' (500000 - 1000000) = 1000000, so 1000000 is used.
			KP = 1500000 + (Val(txtDeemedncome115JB.Text) - 100000000 - (Val(txtdeemedIncome.Text) - 30000000))
			If KP < TotalSurcharge Then
				TotalSurcharge = KP
			End If
			
		ElseIf Val(txtDeemedncome115JB.Text) > 100000000 Then 
			' Above the band, the full 10% applies with no cap.
			TotalSurcharge = CDbl(Val(txtdeemedIncome.Text) * 0.1)
			
		ElseIf (Val(txtDeemedncome115JB.Text) >= 10000001 And Val(txtDeemedncome115JB.Text) <= 10218980) Then 
			TotalSurcharge = CDbl(Val(txtdeemedIncome.Text) * 0.05)
			' In this band the 5% surcharge is capped at 70% of the excess over 10000000. For a
			' txtDeemedncome115JB value of 10100000 and deemed income 2000000, 5% is 100000 and KP
			' is 70000, so 70000 is used.
			KP = CDbl(Val(txtDeemedncome115JB.Text) - 10000000) * 0.7
			If KP < TotalSurcharge Then
				TotalSurcharge = KP
			End If
		ElseIf Val(txtDeemedncome115JB.Text) > 10000000 Then 
			TotalSurcharge = CDbl(Val(txtdeemedIncome.Text) * 0.05)
		Else
			' At or below 10000000, including a blank box, no surcharge is charged.
			TotalSurcharge = 0
		End If
		' Writing the surcharge fires txtDeemedSurcharge_TextChanged, which recomputes cess and
		' deemed tax.
		txtDeemedSurcharge.Text = CStr(TotalSurcharge)
	End Sub
	
	Private Sub txtDeemedSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeemedSurcharge.TextChanged
		' Also runs when the user edits the surcharge directly, so cess and deemed tax follow a
		' hand-entered surcharge.
		txtdeemedEducation.Text = CStr(System.Math.Round((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03))
		txtdeemedTax.Text = CStr(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text))
	End Sub
	
	Private Sub txtdeemedEducation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdeemedEducation.TextChanged
		' Writing txtdeemedTax fires its handler, which refreshes gross tax payable.
		txtdeemedTax.Text = CStr(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text))
	End Sub
	
	Private Sub txtNormalRateTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNormalRateTax.TextChanged
		' Tax on total income is normal-rate tax plus special-rate tax; writing it fires the
		' handler that derives cess and gross liability.
		txtTaxPayableOnTotalIncome.Text = CStr(Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text))
	End Sub
	
	Private Sub txtSplRateTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSplRateTax.TextChanged
		txtTaxPayableOnTotalIncome.Text = CStr(Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text))
	End Sub
	
	Private Sub txtTaxPayableOnTotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
		' Cess here is 3% of tax plus txtSurcharge, rounded as for the deemed cess, and gross
		' liability adds all three.
		txtEduCess.Text = CStr(System.Math.Round((Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text)) * 0.03))
		txtGrossTaxLiability.Text = CStr(Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text))
	End Sub
	
	Private Sub txtdeemedTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdeemedTax.TextChanged
		' Gross tax payable is the larger of deemed tax and gross liability; on a tie the
		' gross-liability value is taken. For example, 120000 against 95000 gives 120000. Deemed
		' tax is also copied to its current-year box.
		txtGrossTaxPayable.Text = CStr(IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text)))
		txtTaxUs115JBCurrAssYr.Text = CStr(Val(txtdeemedTax.Text))
	End Sub
	
	Private Sub txtGrossTaxLiability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossTaxLiability.TextChanged
		' Mirrors the deemed-tax handler, so the comparison reruns whichever side changes; gross
		' liability is copied to its own current-year box.
		txtGrossTaxPayable.Text = CStr(IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text)))
		txtTaxOthProvCurrAssYr.Text = CStr(Val(txtGrossTaxLiability.Text))
	End Sub
	
	
	Private Sub txtDividendsIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDividendsIncome.TextChanged
		' The other-sources total adds four incomes; the same sum is repeated in each of the four
		' input handlers.
		txtTotalOtherSourcesIncome.Text = CStr(Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text))
	End Sub
	
	
	Private Sub txtInterestIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterestIncome.TextChanged
		txtTotalOtherSourcesIncome.Text = CStr(Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text))
	End Sub
	
	Private Sub txtRentalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRentalIncome.TextChanged
		txtTotalOtherSourcesIncome.Text = CStr(Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text))
	End Sub
	
	Private Sub txtOtherGrossIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherGrossIncome.TextChanged
		txtTotalOtherSourcesIncome.Text = CStr(Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text))
	End Sub
	
	Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWinningFromLotteries.TextChanged
		' Special-rate income adds lotteries, Chapter XII-A income and txtDTAA.
		txtIncChrgAtSpecialRate.Text = CStr(Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text))
	End Sub
	
	
	Private Sub txtOthIncomeUndXIIA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOthIncomeUndXIIA.TextChanged
		txtIncChrgAtSpecialRate.Text = CStr(Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text))
	End Sub
	
	Private Sub txtTotalOtherSourcesIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged
		' Special-rate income is taken out of the other-sources total. Unlike balance income, this
		' result is not clamped and can go negative.
		txtBalanceOtherSources.Text = CStr(Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text))
	End Sub
	
	Private Sub txtExpensesSec57_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExpensesSec57.TextChanged
		' The Section 57 total is expenses plus depreciation, and changing it fires the handler
		' that recomputes income from other sources.
		txtTotalSec57.Text = CStr(Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text))
	End Sub
	
	Private Sub txtDepreciationSec57_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDepreciationSec57.TextChanged
		txtTotalSec57.Text = CStr(Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text))
	End Sub
	
	Private Sub txtBalanceOtherSources_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceOtherSources.TextChanged
		' Income from other sources is the balance less the Section 57 total, with no floor at
		' zero.
		txtIncomeFrmOthSrc.Text = CStr(Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text))
	End Sub
	
	Private Sub txtTotalSec57_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalSec57.TextChanged
		txtIncomeFrmOthSrc.Text = CStr(Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text))
	End Sub
	
	Private Sub txtReceiptRaceHorse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReceiptRaceHorse.TextChanged
		' Race-horse balance is receipts less the Section 57 deduction and may be negative.
		txtBalanceRaceHorseIncome.Text = CStr(Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text))
	End Sub
	
	Private Sub txtDeductionSec57RaceHorse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeductionSec57RaceHorse.TextChanged
		txtBalanceRaceHorseIncome.Text = CStr(Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text))
	End Sub
	
	Private Sub txtOtherIncomeOthSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherIncomeOthSource.TextChanged
		' Other source income adds the race-horse balance to other income.
		txtOtherSourceIncome.Text = CStr(Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text))
	End Sub
	
	''' <summary>
	''' Rebuilds both totals from scratch on every cell change: they are reset to 0, then rows 0 to
	''' NonEmptyRowCount - 1 are summed. Column 6 feeds the total box and column 7 the
	''' eligible-amount box. The running sum is kept in the text boxes, so each row's addition
	''' raises their TextChanged.
	''' </summary>
	Private Sub spr80GA_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
		Dim I As Integer
		
		txtTotal80GA.Text = CStr(0)
		txtElgAmtTotal80GA.Text = CStr(0)
		
		
		
		For I = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
			txtTotal80GA.Text = CStr(Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells(I, 6).Value)
			txtElgAmtTotal80GA.Text = CStr(Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells(I, 7).Value)
		Next 
	End Sub
	
	''' <summary>
	''' Same summing as the 80GA grid, over the 80GB grid and its boxes.
	''' </summary>
	Private Sub spr80GB_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
		Dim I As Integer
		
		txtTotal80GB.Text = CStr(0)
		txtElgAmtTotal80GB.Text = CStr(0)
		
		
		
		For I = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
			txtTotal80GB.Text = CStr(Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells(I, 6).Value)
			txtElgAmtTotal80GB.Text = CStr(Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells(I, 7).Value)
		Next 
	End Sub
	
	''' <summary>
	''' Same summing as the 80GA grid, over the 80GD grid and its boxes.
	''' </summary>
	Private Sub spr80GD_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
		Dim I As Integer
		
		txtTotal80GD.Text = CStr(0)
		txtElgAmtTotal80GD.Text = CStr(0)
		
		
		For I = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
			txtTotal80GD.Text = CStr(Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells(I, 6).Value)
			txtElgAmtTotal80GD.Text = CStr(Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells(I, 7).Value)
		Next 
	End Sub
	
	''' <summary>
	''' Same summing as the 80GA grid, over the 80GC grid and its boxes.
	''' </summary>
	Private Sub spr80GC_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
		Dim I As Integer
		
		txtTotal80GC.Text = CStr(0)
		txtElgAmtTotal80GC.Text = CStr(0)
		
		
		For I = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
			txtTotal80GC.Text = CStr(Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells(I, 6).Value)
			txtElgAmtTotal80GC.Text = CStr(Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells(I, 7).Value)
		Next 
	End Sub
	
	Private Sub txtInterestExmptIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterestExmptIncome.TextChanged, txtNetAgriIncome.TextChanged, txtLTCGExmptIncome.TextChanged, txtDividendExmptIncome.TextChanged, txtOtherExemptIncome.TextChanged, txtShareProfitFirm.TextChanged
		' A negative agricultural income is replaced with 0. Because this handler also handles
		' txtNetAgriIncome, that assignment re-enters it; both the inner and outer runs then total
		' with 0, so -5000 contributes nothing.
		If Val(txtNetAgriIncome.Text) < 0 Then
			txtNetAgriIncome.Text = CStr(0)
		End If
		txtISchEITotal.Text = CStr(Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtNetAgriIncome.Text) + Val(txtShareProfitFirm.Text) + Val(txtOtherExemptIncome.Text))
		' The schedule's agricultural income box mirrors the net figure after clamping.
		txtAgriIncome.Text = txtNetAgriIncome.Text
	End Sub
	
	Private Sub sprBusinessActivity_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusinessActivity.Advance
		' AdvanceNext is true when the user moves forward past the end of the sheet, so a blank
		' row is added to keep entry going.
		If e.AdvanceNext = True Then
			sprBusinessActivity_Sheet1.RowCount += 1
		End If
	End Sub
	
	''' <summary>
	''' When the code picker closes over column 0, the active row of the popup is copied back: its
	''' Code column (3) goes to column 0 and its SubSector column (2) goes to column 1. Nothing is
	''' copied when the popup has no selection or no rows.
	''' </summary>
	Private Sub sprBusinessActivity_SubEditorClosed(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed
		Dim objSpread As FarPoint.Win.Spread.FpSpread = e.SubEditor
		
		If objSpread.ActiveSheet.SelectionCount > 0 Then
			Select Case e.Column
				Case 0
					If objSpread.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub
					sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = objSpread.ActiveSheet.Cells(objSpread.ActiveSheet.ActiveRowIndex, 3).Text
					sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = objSpread.ActiveSheet.Cells(objSpread.ActiveSheet.ActiveRowIndex, 2).Text
					
			End Select
		End If
	End Sub
	
	''' <summary>
	''' Sets up the popup list for column 0 only: it hides the first column, labels and sizes
	''' Sector, SubSector and Code, and merges repeated Sector values. Any error skips the remaining
	''' formatting and exits without a message.
	''' </summary>
	Private Sub sprBusinessActivity_SubEditorOpening(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening
		On Error GoTo Err_sprBusinessActivity_SubEditorOpening
		
		Dim objSpread As FarPoint.Win.Spread.FpSpread
		
		If e.Column <> 0 Then Exit Sub
		
		objSpread = e.SubEditor
		objSpread.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		objSpread.Width = 545
		objSpread.Height = 0
		
		
		objSpread.ActiveSheet.Columns(0).Visible = False
		objSpread.ActiveSheet.ColumnHeader.Columns(1).ForeColor = System.Drawing.Color.Navy
		objSpread.ActiveSheet.ColumnHeader.Columns(2).ForeColor = System.Drawing.Color.Navy
		objSpread.ActiveSheet.ColumnHeader.Columns(3).ForeColor = System.Drawing.Color.Navy
		
		objSpread.ActiveSheet.Columns(1).Label = "Sector"
		objSpread.ActiveSheet.Columns(2).Label = "SubSector"
		objSpread.ActiveSheet.Columns(3).Label = "Code"
		
		objSpread.ActiveSheet.Columns(1).Width = 150
		objSpread.ActiveSheet.Columns(2).Width = 250
		objSpread.ActiveSheet.Columns(3).Width = 50
		
		objSpread.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always
		' Clearing the active cell means no row is preselected, so closing the popup without a
		' pick leaves no active row to copy.
		objSpread.ActiveSheet.ActiveRowIndex = -1
		objSpread.ActiveSheet.ActiveColumnIndex = -1
		
Exit_sprBusinessActivity_SubEditorOpening: 
		Exit Sub
		
Err_sprBusinessActivity_SubEditorOpening: 
		Resume Exit_sprBusinessActivity_SubEditorOpening
	End Sub
	
	''' <summary>
	''' Rows added by the Advance handler get the picker cell type only when a column-0 cell is
	''' entered.
	''' </summary>
	Private Sub sprBusinessActivity_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprBusinessActivity.EnterCell
		'If we are in the first column, then lets set the cell type of the cell to our special cell type.
		If e.Column = 0 Then
			sprBusinessActivity_Sheet1.Cells(e.Row, 0).CellType = mcbBusinessCode
		End If
	End Sub
	
	
	Private Sub sprDDT_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDDT.Advance
		If e.AdvanceNext = True Then
			DDTAdvanceNext()
		End If
	End Sub
	
	''' <summary>
	''' Grows the grid by one column that copies the previous column's header width and font, and
	''' each filled row's font, cell type and formula. The label is ColumnCount - 4 after the
	''' increment: going from 6 to 7 columns labels the new column "3".
	''' </summary>
	Private Sub DDTAdvanceNext()
		sprDDT_Sheet1.ColumnCount += 1
		sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Width = sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 2).Width
		sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Label = (sprDDT_Sheet1.ColumnCount - 4).ToString()
		sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Font = sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 2).Font
		
		Dim intRow As Integer
		For intRow = 0 To sprDDT_Sheet1.NonEmptyRowCount - 1
			sprDDT_Sheet1.Cells(intRow, sprDDT_Sheet1.ColumnCount - 1).Font = sprDDT_Sheet1.Cells(intRow, sprDDT_Sheet1.ColumnCount - 2).Font
			sprDDT_Sheet1.Cells(intRow, sprDDT_Sheet1.ColumnCount - 1).CellType = sprDDT_Sheet1.Cells(intRow, sprDDT_Sheet1.ColumnCount - 2).CellType
			sprDDT_Sheet1.Cells(intRow, sprDDT_Sheet1.ColumnCount - 1).Formula = sprDDT_Sheet1.Cells(intRow, sprDDT_Sheet1.ColumnCount - 2).Formula
		Next intRow
	End Sub
	
	Private Sub sprBBS_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBBS.Advance
		If e.AdvanceNext = True Then
			BBSAdvanceNext()
		End If
	End Sub
	
	''' <summary>
	''' Same column growth as DDTAdvanceNext, applied to the BBS grid.
	''' </summary>
	Private Sub BBSAdvanceNext()
		sprBBS_Sheet1.ColumnCount += 1
		sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Width = sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 2).Width
		sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Label = (sprBBS_Sheet1.ColumnCount - 4).ToString()
		sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Font = sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 2).Font
		
		Dim intRow As Integer
		For intRow = 0 To sprBBS_Sheet1.NonEmptyRowCount - 1
			sprBBS_Sheet1.Cells(intRow, sprBBS_Sheet1.ColumnCount - 1).Font = sprBBS_Sheet1.Cells(intRow, sprBBS_Sheet1.ColumnCount - 2).Font
			sprBBS_Sheet1.Cells(intRow, sprBBS_Sheet1.ColumnCount - 1).CellType = sprBBS_Sheet1.Cells(intRow, sprBBS_Sheet1.ColumnCount - 2).CellType
			sprBBS_Sheet1.Cells(intRow, sprBBS_Sheet1.ColumnCount - 1).Formula = sprBBS_Sheet1.Cells(intRow, sprBBS_Sheet1.ColumnCount - 2).Formula
		Next intRow
	End Sub
	
	
	Private Sub txtRelief90_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRelief90.TextChanged
		' Total relief is the sum of the three relief boxes.
		txtTotalRelief.Text = CStr(Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text))
	End Sub
End Class
