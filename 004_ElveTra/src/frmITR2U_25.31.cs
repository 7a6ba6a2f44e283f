/*
 * Recomputes derived amounts on a tax-return entry form as the user edits text boxes and
 * spreadsheet grids, and hands saving to clsSaveData.SaveToDataBase. Text-box handlers add up
 * several boxes and write the sum, as text, into a total box. Grid Change handlers reset their
 * totals to zero and re-add whole columns row by row, while EditChange handlers fill a computed
 * cell on the edited row. Totals chain into one another: interest, dividend and other-income boxes
 * are read again into other gross income, the four donation category totals are added into grand
 * totals, and the tax paid read from sprSchAMTC is subtracted in the tax payable handlers. Most
 * amounts pass through Conversion.Val as doubles, so blank or non-numeric text counts as zero.
 */
using System;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		
		/// <summary>
		/// Fills column 15 of the edited row from columns 5, 6 and 8, less columns 9 and 11; e.g.
		/// 1000 + 200 + 50 - 100 - 30 gives 1120. Only e.Row is touched, so other rows keep
		/// whatever column 15 they already hold.
		/// </summary>
		private void sprTDS26QB_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			sprTDS26QB_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 11].Value);
		}
		
		/// <summary>
		/// Works as a pair with sprOSOther_Leave: entering the grid calls TPITRMod1.MaximiseSpread
		/// and leaving it calls TPITRMod1.MinimisedSprad on the same control.
		/// </summary>
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}
		
		/// <summary>
		/// Interest income is the sum of nine boxes, including the four Sec10XI and Sec10XII
		/// proviso boxes. txtDividendsIncome_TextChanged reads txtInterestIncome, so this total
		/// must be current before other gross income is rebuilt.
		/// </summary>
		private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
		{
			txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text) + Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
		}
		
		private void btnSaveToComputation_Click(object sender, EventArgs e)
		{
			
			// On import the save runs at once, with no confirmation and no success message.
			// Otherwise the user must answer Yes to the replace prompt, and only then is the data
			// saved and a confirmation shown. Both paths pass the same argument "2".
			if (TPITRMod1.blnImportITR)
			{

                clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
			}
			else if (System.Windows.Forms.MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
			{
				clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
				Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly, null);
			}
		}
		
		/// <summary>
		/// Clearing the sub-status list and disabling grbnonResident first means each selection
		/// starts from a blank state. Only index 1 re-enables the group, and an index outside 0 to
		/// 2, including -1 when nothing is selected, leaves the list empty and the group disabled.
		/// </summary>
		private void cboResStatus_SelectedIndexChanged(object sender, EventArgs e)
		{
			
			cboSubResident.Items.Clear();
			grbnonResident.Enabled = false;
			
			switch (cboResStatus.SelectedIndex)
			{
				case 0:
					clsITRItems.SubResident(0, cboSubResident);
					
					break;
				case 1:
					clsITRItems.SubResident(1, cboSubResident);
					grbnonResident.Enabled = true;
					break;
				case 2:
					clsITRItems.SubResident(2, cboSubResident);
					break;
			}
		}
		
		/// <summary>
		/// Dividend income adds the three dividend boxes; e.g. 500, 300 and 0 give 800.
		/// </summary>
		private void txtDividend22e_TextChanged(object sender, EventArgs e)
		{
			txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22f.Text));
		}
		
		/// <summary>
		/// Other gross income adds dividends, interest, rental income, the 562x total and
		/// txtOSOthers, so it depends on the handlers in this class that fill those totals.
		/// </summary>
		private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
		{
			txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
		}
		
		/// <summary>
		/// Adds the five 562x receipt boxes into txtTot562x, which is one of the inputs to other
		/// gross income.
		/// </summary>
		private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
		{
			txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
		}
		
		/// <summary>
		/// Resets txtOSOthers to 0, adds column 1 of each row up to NonEmptyRowCount, then adds
		/// family pension and five more boxes. With rows of 100 and 250 and a family pension of 50,
		/// the box ends at 400. An empty grid gives a loop bound of -1, so only the box amounts are
		/// summed. sender and e are never read, which lets other handlers call this method with
		/// nulls.
		/// </summary>
		private void sprOSOther_Change(object sender, ChangeEventArgs e)
		{
			txtOSOthers.Text = Conversions.ToString(0);
            object objTemp;
			// The running total lives in the text box itself and is re-parsed with Val on each
			// pass, so the reset to 0 above must come first.
			for (short intRow = 0; intRow <= ((short) (sprOSOther_Sheet1.NonEmptyRowCount - 1)); intRow++) {
				txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(objTemp = sprOSOther_Sheet1.Cells[intRow, 1].Value));
			}

			txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtFamilyPension.Text) + Conversion.Val(txtOSNotified89A.Text) + Conversion.Val(txtOSOthNotified89A.Text) + Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) + Conversion.Val(txtSec562XII.Text) + Conversion.Val(txtSec562XIII.Text));
        }
		
		/// <summary>
		/// Family pension is part of the txtOSOthers total, so a change to it rebuilds that whole
		/// total by reusing the grid handler.
		/// </summary>
		private void txtFamilyPension_TextChanged(object sender, EventArgs e)
		{
			sprOSOther_Change(null, null);
		}
		
		/// <summary>
		/// Adds the six boxes from txtOS68 to txtOS69D into txtOSTot115BBE.
		/// </summary>
		private void txtOS68_TextChanged(object sender, EventArgs e)
		{
			txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
		}
		
		/// <summary>
		/// Rebuilds txtIncChrgAtSpecialRate from zero as the sum of column 1 over the grid's
		/// non-empty rows.
		/// </summary>
		private void sprOSSI_Change(object sender, ChangeEventArgs e)
		{
			txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            object objTemp;
			for (short intRow = 0; intRow <= ((short) (sprOSSI_Sheet1.NonEmptyRowCount - 1)); intRow++) {
				txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(objTemp = sprOSSI_Sheet1.Cells[intRow, 1].Value));
			}
        }
		
		/// <summary>
		/// Income from other sources is gross income less Sec57, plus the Sec58 and Sec59 amounts,
		/// less 89A relief and the DTAA amount; e.g. 10000 - 1500 + 0 + 0 - 200 - 300 gives 8000.
		/// No floor at zero is applied, so the result can be negative.
		/// </summary>
		private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
		{
			txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text) - Conversion.Val(txtIncreliefus89AOS.Text) - Conversion.Val(txtDTAA.Text));
		}
		
		/// <summary>
		/// A DTAA change reruns the other-sources calculation, which subtracts txtDTAA, and also
		/// txtWinningFromLotteries_TextChanged. Nulls are passed for sender and e, which
		/// txtOtherGrossIncome_TextChanged never reads.
		/// </summary>
		private void txtDTAA_TextChanged(object sender, EventArgs e)
		{
			txtOtherGrossIncome_TextChanged(null, null);
			txtWinningFromLotteries_TextChanged(null, null);
		}
		
		/// <summary>
		/// Resets the four A totals and re-adds columns 7, 8, 9 and 10 over the non-empty rows into
		/// the cash, other, amount and eligible boxes. The raw cell value, not its Val, is added to
		/// the running total through late-bound VB addition, so the cell's own value type takes
		/// part in the sum.
		/// </summary>
		private void spr80GA_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationA.Text = Conversions.ToString(0);
			txtELgAmtDonationA.Text = Conversions.ToString(0);
			txtCashDonationA.Text = Conversions.ToString(0);
			txtOthDonationA.Text = Conversions.ToString(0);
			for (short intRow = 0; intRow <= ((short) (spr80GA_Sheet1.NonEmptyRowCount - 1)); intRow++)
			{
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[intRow, 7].Value));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[intRow, 8].Value));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[intRow, 9].Value));
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[intRow, 10].Value));
			}
        }
		
		/// <summary>
		/// Keeps column 9 of the edited row equal to column 7 plus column 8, e.g. 2000 plus 3000
		/// gives 5000. This way the amount total summed in spr80GA_Change matches the two mode
		/// columns.
		/// </summary>
		private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(TempValue=spr80GA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(TempValue=spr80GA_Sheet1.Cells[e.Row, 8].Value);
		}
		
		/// <summary>
		/// Same columns and totals as spr80GA_Change for the B grid, here with an int row counter.
		/// </summary>
		private void spr80GB_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationB.Text = Conversions.ToString(0);
			txtELgAmtDonationB.Text = Conversions.ToString(0);
			txtCashDonationB.Text = Conversions.ToString(0);
			txtOthDonationB.Text = Conversions.ToString(0);
			for (int intRow = 0; intRow <= (spr80GB_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[intRow, 7].Value));
				txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[intRow, 8].Value));
				txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[intRow, 9].Value));
				txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[intRow, 10].Value));
			}
        }
		
		/// <summary>
		/// Column 9 of the edited row becomes column 7 plus column 8, as in the A grid.
		/// </summary>
		private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			spr80GB_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(TempValue=spr80GB_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(TempValue=spr80GB_Sheet1.Cells[e.Row, 8].Value);
		}
		
		/// <summary>
		/// Same column-to-box mapping as the A and B grids, filling the C totals.
		/// </summary>
		private void spr80GC_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationC.Text = Conversions.ToString(0);
			txtELgAmtDonationC.Text = Conversions.ToString(0);
			txtCashDonationC.Text = Conversions.ToString(0);
			txtOthDonationC.Text = Conversions.ToString(0);
			for (int intRow = 0; intRow <= (spr80GC_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[intRow, 7].Value));
				txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[intRow, 8].Value));
				txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[intRow, 9].Value));
				txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[intRow, 10].Value));
			}
        }
		
		/// <summary>
		/// Row total in column 9 for the C grid, computed as in the A grid.
		/// </summary>
		private void spr80GC_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			spr80GC_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(TempValue=spr80GC_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(TempValue=spr80GC_Sheet1.Cells[e.Row, 8].Value);
		}
		
		/// <summary>
		/// Same mapping for the D grid; its cash total goes into txtCashDonationd, spelled with a
		/// lower-case d.
		/// </summary>
		private void spr80GD_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationD.Text = Conversions.ToString(0);
			txtELgAmtDonationD.Text = Conversions.ToString(0);
			txtCashDonationd.Text = Conversions.ToString(0);
			txtOthDonationD.Text = Conversions.ToString(0);
			for (int intRow = 0; intRow <= (spr80GD_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[intRow, 7].Value));
				txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[intRow, 8].Value));
				txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[intRow, 9].Value));
				txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[intRow, 10].Value));
			}
        }
		
		/// <summary>
		/// Row total in column 9 for the D grid, computed as in the A grid.
		/// </summary>
		private void spr80GD_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(TempValue=spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(TempValue=spr80GD_Sheet1.Cells[e.Row, 8].Value);
		}
		
		/// <summary>
		/// The adjusted total is income plus adjustments, and it is copied into txtTI115JC. AMT at
		/// 18.5 percent applies only when that total exceeds 2000001 and the adjustment is
		/// positive. For example, 3000000 + 100000 gives 3100000 and AMT of 573500, while a total
		/// of exactly 2000001 or a zero adjustment gives 0.
		/// </summary>
		private void txtAMTTotInc_TextChanged(object sender, EventArgs e)
		{
			txtAMTTotAdj.Text = Conversions.ToString(Conversion.Val(txtAMTTotInc.Text) + Conversion.Val(txtAMTAdj.Text));
			txtTI115JC.Text = Conversions.ToString(Conversion.Val(txtAMTTotAdj.Text));
			if (Conversion.Val(txtAMTTotAdj.Text) > 2000001 & Conversion.Val(txtAMTAdj.Text) > 0)
			{
				// Math.Round without a mode rounds halves to the nearest even number, so 0.5
				// becomes 0 and 1.5 becomes 2.
				txtAMTJC.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtAMTTotAdj.Text) * 0.185));
			}
			else
			{
				txtAMTJC.Text = Conversions.ToString(0);
			}
		}
		
		/// <summary>
		/// Education cess is 4 percent of income plus surcharge, rounded. It is written before
		/// deemed tax because that line reads it back; e.g. 100000 + 10000 gives cess 4400 and
		/// deemed tax 114400.
		/// </summary>
		private void txtDeemedSurcharge_TextChanged(object sender, EventArgs e)
		{
			txtdeemedEducation.Text = Conversions.ToString(System.Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04));
			txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
		}
		
		/// <summary>
		/// Row 19 column 1 gets row 0 minus row 1 of column 5, floored at zero. Rows 7 to 20 are
		/// then recomputed: when cboNewTaxRegime is "Yes", compared case-sensitively, column 5 is
		/// zeroed. Because row 19 lies in that range, the value just written to its column 1 flows
		/// on into its columns 3 and 5. Finally, column 5 of row 21 is copied into txtTaxPaid115JD.
		/// </summary>
		private void sprSchAMTC_Change(object sender, ChangeEventArgs e)
		{
			if (Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value))
			{
				sprSchAMTC_Sheet1.Cells[19, 1].Text = Conversions.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value));
			}
			else
			{
				sprSchAMTC_Sheet1.Cells[19, 1].Text = Conversions.ToString(0);
			}
			
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
			{
				for (short intRow = 7; intRow <= 20; intRow++)
				{
					sprSchAMTC_Sheet1.Cells[intRow, 5].Value = 0;
				}
            }
            else
			{
				for (short intRow = 7; intRow <= 20; intRow++)
				{
					// Otherwise column 3 is column 1 less column 2, and column 5 is column 3 less
					// column 4; e.g. 500, 100 and 150 give 400 and 250. Column 3 is written first
					// because column 5 reads it, and both subtractions are late-bound on the raw
					// cell objects.
					sprSchAMTC_Sheet1.Cells[intRow, 3].Value = Operators.SubtractObject(sprSchAMTC_Sheet1.Cells[intRow, 1].Value, sprSchAMTC_Sheet1.Cells[intRow, 2].Value);
					sprSchAMTC_Sheet1.Cells[intRow, 5].Value = Operators.SubtractObject(sprSchAMTC_Sheet1.Cells[intRow, 3].Value, sprSchAMTC_Sheet1.Cells[intRow, 4].Value);
				}
            }
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[21, 5].Value));
		}
		
		/// <summary>
		/// Tax payable is gross tax less txtTaxPaid115JD, floored at zero. For example, 50000
		/// against 60000 paid gives 0, and against 20000 paid gives 30000.
		/// </summary>
		private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)) < 0)
			{
				txtTaxPayable115JD.Text = Conversions.ToString(0);
			}
			else
			{
				txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
			}
		}
		
		/// <summary>
		/// Net liability is tax payable less total relief, floored at zero in the same way.
		/// </summary>
		private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)) < 0)
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);
			}
			else
			{
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
			}
		}
		
		/// <summary>
		/// On a forward advance one row is appended, so the grid grows as entry moves on.
		/// </summary>
		private void spr80GGA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				spr80GGA_Sheet1.RowCount++;
			}
		}
		
		/// <summary>
		/// Works like the 80G grids, but each cell is passed through Val before adding. Columns 7,
		/// 8, 9 and 10 go to txt80GGACash, txt80GGAOthMode, txt80GGADonation and
		/// txt80GGAEligibleDon.
		/// </summary>
		private void spr80GGA_Change(object sender, ChangeEventArgs e)
		{
			object TempValue;
			
			txt80GGACash.Text = Conversions.ToString(0);
			txt80GGADonation.Text = Conversions.ToString(0);
			txt80GGAEligibleDon.Text = Conversions.ToString(0);
			txt80GGAOthMode.Text = Conversions.ToString(0);
			for (short intRow = 0; intRow <= ((short) (spr80GGA_Sheet1.NonEmptyRowCount - 1)); intRow++)
			{
				txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(TempValue = spr80GGA_Sheet1.Cells[intRow, 7].Value));
				txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(TempValue = spr80GGA_Sheet1.Cells[intRow, 8].Value));
				txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(TempValue = spr80GGA_Sheet1.Cells[intRow, 9].Value));
				txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(TempValue = spr80GGA_Sheet1.Cells[intRow, 10].Value));
			}
        }
		
		/// <summary>
		/// Both boxes are blanked first. txtExemptDTAA is then reset to 0 and rebuilt from column 0
		/// of the non-empty rows, while txtISchEITotal stays blank after this handler.
		/// </summary>
		private void sprEmtDTAA_Change(object sender, ChangeEventArgs e)
		{
			txtExemptDTAA.Text = "";
			txtISchEITotal.Text = "";
			txtExemptDTAA.Text = Conversions.ToString(0);
            object objTemp;
			for (short intRow = 0; intRow <= ((short) (sprEmtDTAA_Sheet1.NonEmptyRowCount - 1)); intRow++)
			{
				txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(objTemp = sprEmtDTAA_Sheet1.Cells[intRow, 0].Value));
			}
        }
		private void sprOS2_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOS2);
		}
		
		/// <summary>
		/// Pairs with sprOS2_Leave in the same way as the sprOSOther handlers.
		/// </summary>
		private void sprOS2_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOS2);
		}
		
		/// <summary>
		/// Same forward row growth as spr80GGA_Advance, here for sprOS2.
		/// </summary>
		private void sprOS2_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprOS2_Sheet1.RowCount++;
			}
		}
		
		/// <summary>
		/// Grand total of the four category amount totals, each of which one spr80G Change handler
		/// resets and refills; e.g. 5000, 0, 2000 and 1000 give 8000.
		/// </summary>
		private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
		{
			txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
		}
		
		/// <summary>
		/// Same grand total, built from the four eligible-amount boxes.
		/// </summary>
		private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
		{
			txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
		}
	}
}
