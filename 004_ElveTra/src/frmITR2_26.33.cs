/*
 * Keeps the income-tax return form's derived totals in step with what the user types into text
 * boxes and FarPoint grids. Most handlers recompute one total from scratch: they reset it to zero,
 * then add up grid rows or sibling boxes through Conversion.Val, which reads an empty box as 0. A
 * handler that writes a Text property can raise that box's own TextChanged, so totals feed one
 * another: salary boxes flow into net salary and salary income, and donation grids flow into
 * per-category and overall donation totals. Some handlers call others with null arguments to force
 * a recomputation. Grid Advance handlers add a row when the user moves past the end.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Security;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.Office.Interop.Word;
using Message = System.Windows.Forms.Message;
using Font = Microsoft.Office.Interop.Word.Font;
using System.Xml.Serialization;

namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Rebuilds the other-sources total: first the sum of column 1 over the grid's rows, then
		/// six fixed income boxes added on top.
		/// </summary>
		private void sprOSOther_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short i;
			// Starts from 0 so repeated edits never accumulate onto an old total; with no
			// non-empty rows the loop is skipped and only the fixed boxes count.
			txtOSOthers.Text = System.Convert.ToString(0);
			for (i = 0; i <= (sprOSOther_Sheet1.NonEmptyRowCount - 1); i++)
				{
				// The running sum is kept in the box's own text and re-read through Val on each
				// row, so every step writes a partial total to the box.
				txtOSOthers.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSOthers.Text) + Microsoft.VisualBasic.Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
			}
			
			// Example: grid rows 1000 and 500, family pension 2000 and the other five boxes empty
			// gives 1500 + 2000 = 3500.
			txtOSOthers.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSOthers.Text) + Microsoft.VisualBasic.Conversion.Val(txtFamilyPension.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSNotified89A.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSOthNotified89A.Text) + Microsoft.VisualBasic.Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) + Microsoft.VisualBasic.Conversion.Val(txtSec562XII.Text) + Microsoft.VisualBasic.Conversion.Val(txtSec562XIII.Text));
			
		}
		
		/// <summary>
		/// The grid total includes family pension, so a change here reruns the whole grid sum; null
		/// sender and args are fine because that handler reads neither.
		/// </summary>
		private void txtFamilyPension_TextChanged(System.Object sender, System.EventArgs e)
		{
			sprOSOther_Change(null, null);
		}
		
		private void txtOS68_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Sums the six section boxes into txtOSTot115BBE; empty boxes count as 0.
			txtOSTot115BBE.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOS68.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69A.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69B.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69C.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69D.Text));
		}
		
		private void sprOSSI_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short i = 0;
			// Reset before summing column 1 of every row up to NonEmptyRowCount.
			txtIncChrgAtSpecialRate.Text = System.Convert.ToString(0);
			for (i = 0; i <= (sprOSSI_Sheet1.NonEmptyRowCount - 1); i++)
			{
				txtIncChrgAtSpecialRate.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtIncChrgAtSpecialRate.Text) + Microsoft.VisualBasic.Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
			}
		}
		
		private void txtOtherGrossIncome_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Signs as written: minus txtTotalSec57, plus txtOSDed58 and txtOSDed59, minus relief
			// and DTAA. Example: gross 100000, sec57 20000, ded59 5000, others empty gives 85000.
			txtIncomeFrmOthSrc.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOtherGrossIncome.Text) - Microsoft.VisualBasic.Conversion.Val(txtTotalSec57.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSDed58.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSDed59.Text) - Microsoft.VisualBasic.Conversion.Val(txtIncreliefus89AOS.Text) - Microsoft.VisualBasic.Conversion.Val(txtDTAATotal1.Text));
		}
		
		private void txtDTAA_TextChanged(System.Object sender, System.EventArgs e)
		{
			// A DTAA change affects both derived incomes, so both handlers run again,
			// other-sources income first.
			txtOtherGrossIncome_TextChanged(null, null);
			txtWinningFromLotteries_TextChanged(null, null);
		}
		
		private void spr80GA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// The four donation totals for this grid are zeroed, then rebuilt from columns 6 to 9:
			// cash, other mode, amount, eligible amount.
			short i = 0;
			txtAmtDonationA.Text = System.Convert.ToString(0);
			txtELgAmtDonationA.Text = System.Convert.ToString(0);
			txtCashDonationA.Text = System.Convert.ToString(0);
			txtOthDonationA.Text = System.Convert.ToString(0);
			
			for (i = 0; i <= (spr80GA_Sheet1.NonEmptyRowCount - 1); i++)
			{
				// Operators.AddObject adds the raw cell value to the running total with Visual
				// Basic late-bound addition, unlike the Val-wrapped cells used in other grids.
				txtCashDonationA.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 6].Value));
				txtOthDonationA.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
				txtAmtDonationA.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
				txtELgAmtDonationA.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
			}
		}
		
		private void spr80GA_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// While a row is edited, column 8 is set to column 6 plus column 7, so the amount
			// column is cash plus other mode.
			spr80GA_Sheet1.Cells[e.Row, 8].Value = Microsoft.VisualBasic.Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 6].Value) + Microsoft.VisualBasic.Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value);
		}
		
		private void spr80GB_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int i = 0;
			
			// Same reset-and-sum pattern as the A grid, over columns 6 to 9 of the B grid.
			txtAmtDonationB.Text = System.Convert.ToString(0);
			txtELgAmtDonationB.Text = System.Convert.ToString(0);
			txtCashDonationB.Text = System.Convert.ToString(0);
			txtOthDonationB.Text = System.Convert.ToString(0);
			
			for (i = 0; i <= (spr80GB_Sheet1.NonEmptyRowCount - 1); i++)
			{
				txtCashDonationB.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
				txtOthDonationB.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
				txtAmtDonationB.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
				txtELgAmtDonationB.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
			}
		}
		
		private void spr80GB_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Row amount in column 8 = column 6 + column 7, recomputed on each edit.
			spr80GB_Sheet1.Cells[e.Row, 8].Value = Microsoft.VisualBasic.Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 6].Value) + Microsoft.VisualBasic.Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value);
		}
		
		private void spr80GC_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int i = 0;
			
			// Same reset-and-sum pattern over columns 6 to 9 of the C grid.
			txtAmtDonationC.Text = System.Convert.ToString(0);
			txtELgAmtDonationC.Text = System.Convert.ToString(0);
			txtCashDonationC.Text = System.Convert.ToString(0);
			txtOthDonationC.Text = System.Convert.ToString(0);
			
			for (i = 0; i <= (spr80GC_Sheet1.NonEmptyRowCount - 1); i++)
			{
				txtCashDonationC.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
				txtOthDonationC.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
				txtAmtDonationC.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
				txtELgAmtDonationC.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
			}
		}
		
		private void spr80GC_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Row amount in column 8 = column 6 + column 7 for the C grid.
			spr80GC_Sheet1.Cells[e.Row, 8].Value = Microsoft.VisualBasic.Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 6].Value) + Microsoft.VisualBasic.Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value);
		}
		
		private void spr80GD_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int i = 0;
			
			// The D grid's layout is shifted one column right, so here the sums read columns 7 to
			// 10.
			txtAmtDonationD.Text = System.Convert.ToString(0);
			txtELgAmtDonationD.Text = System.Convert.ToString(0);
			txtCashDonationd.Text = System.Convert.ToString(0);
			txtOthDonationD.Text = System.Convert.ToString(0);
			
			for (i = 0; i <= (spr80GD_Sheet1.NonEmptyRowCount - 1); i++)
			{
				txtCashDonationd.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
				txtOthDonationD.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
				txtAmtDonationD.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
				txtELgAmtDonationD.Text = System.Convert.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
			}
		}
		
		private void spr80GD_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// For the D grid the row amount is column 9 = column 7 + column 8, matching the
			// shifted layout.
			spr80GD_Sheet1.Cells[e.Row, 9].Value = Microsoft.VisualBasic.Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Microsoft.VisualBasic.Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value);
		}
		
		private void txtAMTTotInc_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Adjusted total = total income + adjustments; it is copied unchanged into txtTI115JC.
			txtAMTTotAdj.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtAMTTotInc.Text) + Microsoft.VisualBasic.Conversion.Val(txtAMTAdj.Text));
			txtTI115JC.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtAMTTotAdj.Text));
			// Tax is charged only when the adjusted total exceeds 2000001 and the adjustment is
			// positive. Otherwise it is 0.
			if ((Microsoft.VisualBasic.Conversion.Val(txtAMTTotAdj.Text) > 2000001) & Microsoft.VisualBasic.Conversion.Val(txtAMTAdj.Text) > 0)
			{
				// Example: adjusted total 2510000 gives 2510000 * 0.185 = 464350. Math.Round
				// rounds halves to even by default.
				txtAMTJC.Text = System.Convert.ToString(Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAMTTotAdj.Text) * 0.185));
			}
			else
			{
				txtAMTJC.Text = System.Convert.ToString(0);
			}
		}
		
		private void txtDeemedSurcharge_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Education is round((income + surcharge) * 0.04). Example: 100000 + 10000 gives 4400.
			txtdeemedEducation.Text = System.Convert.ToString(System.Convert.ToInt32(Math.Round(Microsoft.VisualBasic.Conversion.Val(Microsoft.VisualBasic.Conversion.Val(txtdeemedIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtDeemedSurcharge.Text)) * 0.04)));
			// This must come after the education line because it reads the box just written.
			// Example continued: 100000 + 10000 + 4400 = 114400.
			txtdeemedTax.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtdeemedIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtDeemedSurcharge.Text) + Microsoft.VisualBasic.Conversion.Val(txtdeemedEducation.Text));
		}
		
		private void sprSchAMTC_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			
			// Row 20 column 1 gets row 0 minus row 1 (column 5), floored at 0. The loop below
			// reads row 20 column 1 again, so this must run first.
			if (Microsoft.VisualBasic.Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) > Microsoft.VisualBasic.Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value))
			{
				sprSchAMTC_Sheet1.Cells[20, 1].Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value));
			}
			else
			{
				sprSchAMTC_Sheet1.Cells[20, 1].Text = System.Convert.ToString(0);
			}
			
			// The comparison is binary and so case-sensitive: only exactly "Yes" takes this
			// branch.
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
			{
				short i = 0;
				for (i = 7; i <= 21; i++)
				{
					// With the new regime, column 5 is cleared for rows 7 to 21 and the column 3
					// values are left as they were.
					sprSchAMTC_Sheet1.Cells[i, 5].Value =  0;
				}
			}
			
			else
			{
				short i = 0;
				for (i = 7; i <= 21; i++)
				{
					// Column 3 = column 1 - column 2, then column 5 = column 3 - column 4. Column
					// 3 is written first because column 5 reads it back.
					sprSchAMTC_Sheet1.Cells[i, 3].Value = Operators.SubtractObject(sprSchAMTC_Sheet1.Cells[i, 1].Value, sprSchAMTC_Sheet1.Cells[i, 2].Value);
					sprSchAMTC_Sheet1.Cells[i, 5].Value = Operators.SubtractObject(sprSchAMTC_Sheet1.Cells[i, 3].Value, sprSchAMTC_Sheet1.Cells[i, 4].Value);
				}
			}
			
			// Row 22 column 5 is not written above; its current value becomes the tax-paid box.
			txtTaxPaid115JD.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchAMTC_Sheet1.Cells[22, 5].Value));
		}
		
		private void txtGrossTaxPayable_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Payable = gross minus tax paid, floored at 0. Example: gross 50000, paid 60000 gives
			// 0; paid 30000 gives 20000.
			if (Microsoft.VisualBasic.Conversion.Val(Microsoft.VisualBasic.Conversion.Val(txtGrossTaxPayable.Text) - Microsoft.VisualBasic.Conversion.Val(txtTaxPaid115JD.Text)) < 0)
			{
				txtTaxPayable115JD.Text = System.Convert.ToString(0);
			}
			else
			{
				txtTaxPayable115JD.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtGrossTaxPayable.Text) - Microsoft.VisualBasic.Conversion.Val(txtTaxPaid115JD.Text));
			}
		}
		
		private void txtTaxPayable115JD_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Net liability = payable minus total relief, floored at 0, in the same way as the
			// payable above.
			if (Microsoft.VisualBasic.Conversion.Val(Microsoft.VisualBasic.Conversion.Val(txtTaxPayable115JD.Text) - Microsoft.VisualBasic.Conversion.Val(txtTotalRelief.Text)) < 0)
			{
				txtNetTaxLiability.Text = System.Convert.ToString(0);
			}
			else
			{
				txtNetTaxLiability.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtTaxPayable115JD.Text) - Microsoft.VisualBasic.Conversion.Val(txtTotalRelief.Text));
			}
		}
		
		private void spr80GGA_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			FarPoint.Win.Spread.SheetView oSheet80GGA = null;
			// Only forward advance past the last cell grows the grid, by exactly one row each
			// time.
			if (e.AdvanceNext)
			{
				oSheet80GGA = spr80GGA_Sheet1;
				oSheet80GGA.RowCount = oSheet80GGA.RowCount + 1;
			}
		}
		
		private void spr80GGA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int i = 0;
			
			// All four 80GGA totals are zeroed, then rebuilt from columns 7 to 10.
			txt80GGACash.Text = System.Convert.ToString(0);
			txt80GGADonation.Text = System.Convert.ToString(0);
			txt80GGAEligibleDon.Text = System.Convert.ToString(0);
			txt80GGAOthMode.Text = System.Convert.ToString(0);
			
			
			for (i = 0; i <= (spr80GGA_Sheet1.NonEmptyRowCount - 1); i++)
			{
				// Cells here are read through Val and added as numbers, as in the other-sources
				// grids.
				txt80GGACash.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txt80GGACash.Text) + Microsoft.VisualBasic.Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
				txt80GGAOthMode.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txt80GGAOthMode.Text) + Microsoft.VisualBasic.Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
				txt80GGADonation.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txt80GGADonation.Text) + Microsoft.VisualBasic.Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
				txt80GGAEligibleDon.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txt80GGAEligibleDon.Text) + Microsoft.VisualBasic.Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
			}
		}
		
		private void sprEmtDTAA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short i;
			
			// Both boxes are blanked. Only txtExemptDTAA is reset to 0 and rebuilt, so
			// txtISchEITotal is left empty by this handler.
			txtExemptDTAA.Text = "";
			txtISchEITotal.Text = "";
			
			txtExemptDTAA.Text = System.Convert.ToString(0);
			
			for (i = 0; i <= (sprEmtDTAA_Sheet1.NonEmptyRowCount - 1); i++)
			{
				// Sums column 0, the only column read from this grid.
				txtExemptDTAA.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtExemptDTAA.Text) + Microsoft.VisualBasic.Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));
			}
		}
		
		private void sprOS2_Leave(System.Object sender, System.EventArgs e)
		{
			// On focus loss the grid is handed to TPITRMod1.MinimisedSprad; on focus gain to
			// MaximiseSpread below.
			TPITRMod1.MinimisedSprad(sprOS2);
		}
		
		private void sprOS2_Enter(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOS2);
		}
		
		private void sprOS2_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			
			FarPoint.Win.Spread.SheetView sOSIP = null;
			// A forward advance adds one row to the grid, as in the 80GGA grid.
			if (e.AdvanceNext)
			{
				sOSIP = sprOS2_Sheet1;
				sOSIP.RowCount = sOSIP.RowCount + 1;
			}
		}
		
		private void txtAmtDonationA_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Total donations is the sum of the four category amounts A to D; an empty box counts
			// as 0.
			txtTotalDonations.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtAmtDonationA.Text) + Microsoft.VisualBasic.Conversion.Val(txtAmtDonationB.Text) + Microsoft.VisualBasic.Conversion.Val(txtAmtDonationC.Text) + Microsoft.VisualBasic.Conversion.Val(txtAmtDonationD.Text));
		}
		
		private void txtELgAmtDonationA_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Total eligible donation is the sum of the four eligible amounts A to D.
			txtTotalElgDonation.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationA.Text) + Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationB.Text) + Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationC.Text) + Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationD.Text));
		}
		
		private void sprDirector_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			
			FarPoint.Win.Spread.SheetView sDirector = null;
			// A forward advance adds one row to the director grid.
			if (e.AdvanceNext)
			{
				sDirector = sprDirector_Sheet1;
				sDirector.RowCount = sDirector.RowCount + 1;
			}
		}
		
		private void btnCGBuyer_Click(System.Object sender, System.EventArgs e)
		{
			// Hides the buyer panel; its contents are left as they are.
			grbLTCGBuyer.Visible = false;
		}
		
		private void txtNetSalary_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Salary income = net salary minus the section 16 deductions total. Example: 850000 -
			// 50000 = 800000.
			txtSalaryIncome.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtNetSalary.Text) - Microsoft.VisualBasic.Conversion.Val(txtDeductionUS16.Text));
		}
		
		private void txtTotalGrossSalary_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Net salary = gross minus other allowances minus relief. Example: 900000 - 50000 - 0
			// = 850000; this write can in turn raise txtNetSalary's TextChanged.
			txtNetSalary.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotalGrossSalary.Text) - Microsoft.VisualBasic.Conversion.Val(txtTotalOtherAllowance.Text) - Microsoft.VisualBasic.Conversion.Val(txtIncreliefus89A.Text));
		}
		
		private void txtSal16ia_TextChanged(System.Object sender, System.EventArgs e)
		{
			// The deductions total is the sum of the three sub-boxes.
			txtDeductionUS16.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtSal16ia.Text) + Microsoft.VisualBasic.Conversion.Val(txtSal16ii.Text) + Microsoft.VisualBasic.Conversion.Val(txtSal16iii.Text));
		}
		
		private void sprSalary_ButtonClicked(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// The clicked button column chooses a detail panel; clicks in any other column do
			// nothing.
			switch(e.Column)
			{
			case 3 : 
					// Columns 3, 5 and 7 all put their panel at the same point and size, so they
					// occupy the same area of the form.
					grbSal171.Visible = true;
					grbSal171.Location = new System.Drawing.Point(3, 344);
                    grbSal171.Size = new System.Drawing.Size(724, 181);
					break;
			case 5 : 
					grbSal172.Visible = true;
					grbSal172.Location = new System.Drawing.Point(3, 344);
                    grbSal172.Size = new System.Drawing.Size(724, 181);
					break;
			case 7 : 
					grbSal173.Visible = true;
					grbSal173.Location = new System.Drawing.Point(3, 344);
                    grbSal173.Size = new System.Drawing.Size(724, 181);
					break;
			case 9 :
				// The details panel is added to TabPage4 and brought to front so it shows over
				// that page's controls.
				TabPage4.Controls.Add(grbITRDetails);
				grbITRDetails.BringToFront();
				grbITRDetails.Visible = true;
				// The tag is set before ITRDetailsSheet runs, so that call already sees "Sal_89A".
				ITRDetailsTag = "Sal_89A";
				ITRDetailsSheet();
				break;
			}
		}
		
		private void sprsal171_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short i = 0;
			int num = 0;
			
			// Column 2 of the salary grid is zeroed first, so re-running this handler rebuilds the
			// amounts instead of adding onto the previous ones.
			for (i = 0; i <= (sprSalary_Sheet1.NonEmptyRowCount - 1); i++)
			{
				sprSalary_Sheet1.Cells[i, 2].Value = 0;
			}
			
			for (i = 0; i <= (sprsal171_Sheet1.NonEmptyRowCount - 1); i++)
			{
				// Column 0 holds a 1-based salary-row number. Zero, or a number past the salary
				// grid's non-empty rows, sends the amount to row 0.
				if ((Microsoft.VisualBasic.Conversion.Val(sprsal171_Sheet1.Cells[i, 0].Value)) == 0 | Microsoft.VisualBasic.Conversion.Val(sprsal171_Sheet1.Cells[i, 0].Value) > sprSalary_Sheet1.NonEmptyRowCount)
				{
					num = 0;
				}
				else
				{
					// Otherwise the number is turned into a 0-based index: a value of 3 means
					// salary row 2.
					num = (int)Math.Round(Conversion.Val(sprsal171_Sheet1.Cells[i, 0].Value) - 1.0);
				}
				// Amounts for the same row add up. Example: two entries for row 2 with 500 and 300
				// give 800 in salary row 1, column 2.
				sprSalary_Sheet1.Cells[num, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprSalary_Sheet1.Cells[num, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprsal171_Sheet1.Cells[i, 2].Value);
			}
			// After column 2 is rebuilt, the salary grid's own Change handler runs so its
			// dependent totals are recomputed.
			sprSalary_Change(null, null);
		}
	}
}
