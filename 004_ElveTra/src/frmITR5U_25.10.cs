/*
 * Keeps the running totals on the ITR form in step with its FarPoint grids. Each grid's Change
 * handler rescans the grid's rows and adds them up into summary text boxes, using Conversion.Val
 * so that blank or non-numeric cells count as zero. TextChanged handlers on some of those boxes
 * then copy or combine the totals into further boxes, so one cell edit can update several fields
 * in turn. Advance handlers add a row when the user moves forward past the last cell. MouseDown
 * handlers record the clicked grid in the static TPITRMod1.activeSpread.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5U_25 : Form
	{
		/// <summary>
		/// Stores this grid in TPITRMod1.activeSpread, replacing whichever grid was stored there
		/// before.
		/// </summary>
		private void spr80GD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GD;
		}

		private void sprDeduction_Advance(object sender, AdvanceEventArgs e)
		{
			// AdvanceNext is true only when moving forward, so moving backward never adds a row;
			// the checked increment would throw OverflowException at int.MaxValue.
			if (e.AdvanceNext)
			{
				SheetView _with1 = this.sprDeduction_Sheet1;
				_with1.RowCount = checked(_with1.RowCount + 1);
			}
		}

		/// <summary>
		/// Rebuilds four totals from scratch on every edit: all allowable amounts, all claimed
		/// amounts, and the allowable amounts split into two groups by deduction type.
		/// </summary>
		private void sprDeduction_Change(object sender, ChangeEventArgs e)
		{
			// Reset to zero first, because the loop below adds onto whatever each box already
			// holds.
			this.txtTotalDeduction.Text = Conversions.ToString(0);
			this.txtTotalDeductionAllowable.Text = Conversions.ToString(0);
			this.txtDeductVIAI.Text = Conversions.ToString(0);
			this.txtDeductVIAII.Text = Conversions.ToString(0);
			// NonEmptyRowCount runs up to the last row holding data, so an empty grid gives -1 and
			// the loop never runs, leaving the totals at 0.
			int checkpos1 = checked(this.sprDeduction_Sheet1.NonEmptyRowCount - 1);
			int loopctr1 = 0;
			while (true)
			{
				int loopend1 = checkpos1;
				int i = loopctr1;
				if (i > loopend1)
				{
					break;
				}
				{
					string dty = this.sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
					// The comparison is case-sensitive and exact after trimming, so "80g" falls
					// into the second group. Example: row "80G" with claimed 1000 and allowable
					// 500, plus another row with 200 and 200, gives VIAI 500, VIAII 200, total
					// 1200 and allowable 700.
					if (Operators.CompareString(dty, "80G", false) == 0 || Operators.CompareString(dty, "80GGA", false) == 0 || Operators.CompareString(dty, "80GGC", false) == 0)
					{
						this.txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAI.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[i, 2].Value)));
					}
					else
					{
						this.txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAII.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[i, 2].Value)));
					}
					// Column 1 feeds the claimed total and column 2 feeds the allowable total,
					// whatever the row type.
					this.txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[i, 1].Value)));
					this.txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeductionAllowable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[i, 2].Value)));
				}
				checked
				{
					++loopctr1;
				}
			}
		}

		private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDeduction;
		}

		/// <summary>
		/// Writes the excess of row 0 over row 1 (column 5) into cell [21,1], never less than zero:
		/// 500 and 300 give 200, while 300 and 500 give 0.
		/// </summary>
		private void sprSchAMTC_Change(object sender, ChangeEventArgs e)
		{
			this.sprSchAMTC_Sheet1.Cells[21, 1].Text = (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchAMTC_Sheet1.Cells[0, 5].Value)) <= Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchAMTC_Sheet1.Cells[1, 5].Value))) ? Conversions.ToString(0) : Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchAMTC_Sheet1.Cells[0, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchAMTC_Sheet1.Cells[1, 5].Value)));
			// Mirrors the value in cell [23,5] into the text box, read through Val.
			this.txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchAMTC_Sheet1.Cells[23, 5].Value)));
		}

		private void sprIncChargebleIT3_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView _with1 = this.sprIncChargebleIT3_Sheet1;
				_with1.RowCount = checked(_with1.RowCount + 1);
			}
		}

		/// <summary>
		/// Rebuilds two totals: income from column 2 into txtSchdSITotal and tax from column 3 into
		/// txtSITAXTotal.
		/// </summary>
		private void sprIncChargebleIT3_Change(object sender, ChangeEventArgs e)
		{
			// Cleared to an empty string, which Val reads as 0. Each write to txtSchdSITotal,
			// including this one, also runs txtSchdSITotal_TextChanged and copies the value
			// onward.
			this.txtSchdSITotal.Text = "";
			this.txtSITAXTotal.Text = "";
			int checkpos1 = checked(this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1);
			int loopctr1 = 0;
			while (true)
			{
				int loopend1 = checkpos1;
				int i = loopctr1;
				if (i > loopend1)
				{
					break;
				}
				{
					// Column 2's raw cell value is added with late-bound object addition, while
					// column 3 below goes through Val on the cell text.
					this.txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtSchdSITotal.Text), this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
					this.txtSITAXTotal.Text = Conversions.ToString(Conversion.Val(this.txtSITAXTotal.Text) + Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Text));
				}
				checked
				{
					++loopctr1;
				}
			}
		}

		/// <summary>
		/// After a section is picked from the column 0 drop-down, writes that row's rate as a
		/// fraction into column 1.
		/// </summary>
		private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			// Stays 0 for any text not matched below, so an unrecognised entry writes a rate of 0.
			int dblval = 0;
			// Acts only on a non-empty column 0 cell; closing a drop-down in any other column
			// changes nothing.
			if (Operators.CompareString(this.sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 && e.Column == 0)
			{
				string tp = this.sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
				// The match must be exact, because these strings are compared case-sensitively and
				// in full against the drop-down text.
				if (Operators.CompareString(tp, "111A (STCG on shares where STT paid)", false) == 0)
				{
					dblval = 15;
				}
				else if (Operators.CompareString(tp, "115AD (STCG for FIIs on securities where STT not paid)", false) == 0)
				{
					dblval = 30;
				}
				else if (Operators.CompareString(tp, "112 proviso (LTCG on listed securities/ units without indexation)", false) == 0)
				{
					dblval = 10;
				}
				else if (Operators.CompareString(tp, "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)", false) == 0)
				{
					dblval = 10;
				}
				else if (Operators.CompareString(tp, "115AC (LTCG for non-resident on bonds/GDR)", false) == 0)
				{
					dblval = 10;
				}
				else if (Operators.CompareString(tp, "115ACA (LTCG for an employee of specified company on GDR)", false) == 0)
				{
					dblval = 10;
				}
				else if (Operators.CompareString(tp, "115AD (LTCG for FIIs on securities)", false) == 0)
				{
					dblval = 10;
				}
				else if (Operators.CompareString(tp, "115E(b) - Income by way of long term capital gains", false) == 0)
				{
					dblval = 10;
				}
				else if (Operators.CompareString(tp, "112 (LTCG on others)", false) == 0)
				{
					dblval = 20;
				}
				else if (Operators.CompareString(tp, "115BB (Winnings from lotteries, puzzles, races, games etc.)", false) == 0)
				{
					dblval = 30;
				}
				else if (Operators.CompareString(tp, "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident", false) == 0)
				{
					dblval = 10;
				}
				else if (Operators.CompareString(tp, "115B - Profits and gains of life insurance business", false) == 0)
				{
					dblval = 12;
				}
				// The integer percentage is divided by 100.0 to give a double: 15 becomes "0.15"
				// and 12 becomes "0.12".
				this.sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(dblval / 100.0);
			}
		}

		private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprIncChargebleIT3;
		}

		/// <summary>
		/// Fans the special-income total out to two other boxes, so their text always equals
		/// txtSchdSITotal's text.
		/// </summary>
		private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
		{
			this.txtSplIncome.Text = this.txtSchdSITotal.Text;
			this.txtSchSITotalIncome.Text = this.txtSchdSITotal.Text;
		}

		private void txtSITAXTotal_TextChanged(object sender, EventArgs e)
		{
			this.txtSplRateTax.Text = this.txtSITAXTotal.Text;
		}

		/// <summary>
		/// Although this runs when the gross box changes, it reads only the net agricultural box.
		/// </summary>
		private void txtGrossAgri_TextChanged(object sender, EventArgs e)
		{
			// Clamps net agricultural income at zero: -500 shows as 0, and 800 stays 800.
			this.txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtNetAgriIncome.Text) < 0.0, 0, (object)Conversion.Val(this.txtNetAgriIncome.Text)));
			// This sum uses the net figure without clamping, so a negative net value lowers the
			// exempt-income total.
			this.txtISchEITotal.Text = Conversions.ToString(Conversion.Val(this.txtInterestExmptIncome.Text) + Conversion.Val(this.txtOtherExemptIncome.Text) + Conversion.Val(this.txtExemptDTAA.Text) + Conversion.Val(this.txtExemptPass.Text) + Conversion.Val(this.txtNetAgriIncome.Text));
		}

		private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView _with1 = this.sprAdvanceTax_Sheet1;
				_with1.RowCount = checked(_with1.RowCount + 1);
			}
		}

		/// <summary>
		/// Column 4 is the amount column, summed over all rows into txtTotalAdvanceTax.
		/// </summary>
		private void sprAdvanceTax_Change(object sender, ChangeEventArgs e)
		{
			this.txtTotalAdvanceTax.Text = "";
			int checkpos1 = checked(this.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
			int loopctr1 = 0;
			while (true)
			{
				int loopend1 = checkpos1;
				int i = loopctr1;
				if (i > loopend1)
				{
					break;
				}
				this.txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(this.txtTotalAdvanceTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
				checked
				{
					++loopctr1;
				}
			}
			// Only when blnAutoCalculate is set are the amounts also split by the type in column
			// 0.
			if (this.blnAutoCalculate)
			{
				this.txtAdvTaxPaid.Text = Conversions.ToString(0);
				this.txtSATaxPaid.Text = Conversions.ToString(0);
				int checkpos2 = checked(this.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
				int loopctr2 = 0;
				while (true)
				{
					int loopend2 = checkpos2;
					int i = loopctr2;
					if (i > loopend2)
					{
						break;
					}
					// Only rows whose type is exactly "Advance Tax" count as advance tax; every
					// other row, including one with a blank type, goes to txtSATaxPaid.
					if (Operators.CompareString(this.sprAdvanceTax_Sheet1.Cells[i, 0].Text, "Advance Tax", false) == 0)
					{
						this.txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
					}
					else
					{
						this.txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(this.txtSATaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
					}
					checked
					{
						++loopctr2;
					}
				}
			}
		}

		private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprAdvanceTax;
		}

		private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView _with1 = this.sprTDS16A_Sheet1;
				_with1.RowCount = checked(_with1.RowCount + 1);
			}
		}

		/// <summary>
		/// Sums column 9 of every row up to the last non-empty one into txtTotalTDS2.
		/// </summary>
		private void sprTDS16A_Change(object sender, ChangeEventArgs e)
		{
			this.txtTotalTDS2.Text = Conversions.ToString(0);
			int checkpos1 = checked(this.sprTDS16A_Sheet1.NonEmptyRowCount - 1);
			int loopctr1 = 0;
			while (true)
			{
				int loopend1 = checkpos1;
				int s = loopctr1;
				if (s > loopend1)
				{
					break;
				}
				this.txtTotalTDS2.Text = Conversions.ToString(Conversion.Val(this.txtTotalTDS2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[s, 9].Value)));
				checked
				{
					++loopctr1;
				}
			}
		}

		/// <summary>
		/// Enlarges the grid when it gets focus; the Leave handler below shrinks the same grid
		/// again.
		/// </summary>
		private void sprEIagri_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.sprEIagri);
		}

		/// <summary>
		/// Shrinks sprEIagri, pairing with sprEIagri_Enter above.
		/// </summary>
		private void sprEIagri6A_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.sprEIagri);
		}

		/// <summary>
		/// The TDS grids use the same pairing: MaximiseSpread on Enter and MinimisedSprad on Leave.
		/// </summary>
		private void sprTDS16A_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.sprTDS16A);
		}

		private void sprTDS16A_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.sprTDS16A);
		}

		private void sprTDS26QB_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.sprTDS26QB);
		}

		private void sprTDS26QB_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.sprTDS26QB);
		}

		private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTDS16A;
		}

		private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView _with1 = this.sprTDS26QB_Sheet1;
				_with1.RowCount = checked(_with1.RowCount + 1);
			}
		}

		/// <summary>
		/// Same pattern as the other TDS grid, but this grid keeps its amount in column 10.
		/// </summary>
		private void sprTDS26QB_Change(object sender, ChangeEventArgs e)
		{
			this.txtTotalTDS3.Text = Conversions.ToString(0);
			int checkpos1 = checked(this.sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
			int loopctr1 = 0;
			while (true)
			{
				int loopend1 = checkpos1;
				int r = loopctr1;
				if (r > loopend1)
				{
					break;
				}
				this.txtTotalTDS3.Text = Conversions.ToString(Conversion.Val(this.txtTotalTDS3.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QB_Sheet1.Cells[r, 10].Value)));
				checked
				{
					++loopctr1;
				}
			}
		}

		/// <summary>
		/// Recomputes column 16 for the edited row from that row's own cells.
		/// </summary>
		private void sprTDS26QB_EditChange(object sender, EditorNotifyEventArgs e)
		{
			// "O - Other PAN" rows use column 9 minus column 10. Other rows use columns 6 plus 7
			// minus 10, for example 400 + 100 - 150 = 350.
			if (Operators.CompareString(this.sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
			{
				this.sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QB_Sheet1.Cells[e.Row, 9].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
			}
			else
			{
				this.sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QB_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QB_Sheet1.Cells[e.Row, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
			}
		}

		/// <summary>
		/// Same rule as the other TDS grid, with columns shifted: 8 minus 9 for "O - Other PAN",
		/// otherwise 5 plus 6 minus 9, with the result in column 15.
		/// </summary>
		private void sprTDS16A_EditChange(object sender, EditorNotifyEventArgs e)
		{
			if (Operators.CompareString(this.sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
			{
				this.sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 8].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
			}
			else
			{
				this.sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
			}
		}

		private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTDS26QB;
		}

		/// <summary>
		/// Recombines both TDS totals each time txtTotalTDS3 changes, so txtTDSPaid always uses the
		/// current txtTotalTDS2 as well.
		/// </summary>
		private void txtTotalTDS3_TextChanged(object sender, EventArgs e)
		{
			this.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotalTDS2.Text) + Conversion.Val(this.txtTotalTDS3.Text));
		}

		private void sprTCS_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView _with1 = this.sprTCS_Sheet1;
				_with1.RowCount = checked(_with1.RowCount + 1);
			}
		}

		/// <summary>
		/// Totals TCS while also updating each row's column 10 within the same pass.
		/// </summary>
		private void sprTCS_Change(object sender, ChangeEventArgs e)
		{
			// An empty string starts the sum, since Val("") is 0.
			this.txtTotalTCS.Text = "";
			int checkpos1 = checked(this.sprTCS_Sheet1.NonEmptyRowCount - 1);
			int loopctr1 = 0;
			while (true)
			{
				int loopend1 = checkpos1;
				int r = loopctr1;
				if (r > loopend1)
				{
					break;
				}
				// Each row adds both column 7 and column 8 to the total.
				this.txtTotalTCS.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[r, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[r, 8].Value)));
				// For "S - Self" rows, column 10 is 4 + 5 - 7 - 8: values 100, 50, 30 and 20 give
				// 100.
				if (Operators.CompareString(this.sprTCS_Sheet1.Cells[r, 0].Text, "S - Self", false) == 0)
				{
					this.sprTCS_Sheet1.Cells[r, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[r, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[r, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[r, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[r, 8].Value));
				}
				// For "O - Other Person" rows, column 10 is column 6 minus column 7. Rows of any
				// other type keep their existing column 10.
				if (Operators.CompareString(this.sprTCS_Sheet1.Cells[r, 0].Text, "O - Other Person", false) == 0)
				{
					this.sprTCS_Sheet1.Cells[r, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[r, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[r, 7].Value));
				}
				// A negative column 10, whether just computed or already there, is reset to 0.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[r, 10].Value)) < 0.0)
				{
					this.sprTCS_Sheet1.Cells[r, 10].Value = 0;
				}
				checked
				{
					++loopctr1;
				}
			}
		}

		private void sprTCS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTCS;
		}

		/// <summary>
		/// Passes the TCS total on through Val, so an empty total shows as "0".
		/// </summary>
		private void txtTotalTCS_TextChanged(object sender, EventArgs e)
		{
			this.txtTCSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text));
		}

		/// <summary>
		/// Unlike the other grids, this one inserts the new row straight after the last non-empty
		/// row instead of growing RowCount at the end.
		/// </summary>
		private void sprITR2SchdFSI_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprITR2SchdFSI_Sheet1.AddRows(this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
			}
		}

		/// <summary>
		/// When the column 0 drop-down closes on text containing "-", splits it: the trimmed first
		/// part stays in column 0 and the second part goes to column 1. For "A - B", column 0
		/// becomes "A" and column 1 becomes "B".
		/// </summary>
		private void sprITR2SchdFSI_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string countryCd = "";
			// The check for "-" ensures the split has at least two parts, so index 1 exists.
			if (this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				countryCd = this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
				this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(countryCd, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(countryCd, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// While the cursor is in column 0, splits text containing "-" the other way round from
		/// ComboCloseUp: the first part goes to column 1 and the second part to column 0.
		/// </summary>
		private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
		{
			if (this.sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
			{
				string countryCd = "";
				if (this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
				{
					countryCd = this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
					this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(countryCd, "-", -1, CompareMethod.Binary)[0]);
					this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(countryCd, "-", -1, CompareMethod.Binary)[1]);
				}
			}
		}

		/// <summary>
		/// Does the same as KeyDown on key release. Once column 0 no longer contains "-", neither
		/// handler changes anything more.
		/// </summary>
		private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
		{
			if (this.sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
			{
				string countryCd = "";
				if (this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
				{
					countryCd = this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
					this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(countryCd, "-", -1, CompareMethod.Binary)[0]);
					this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(countryCd, "-", -1, CompareMethod.Binary)[1]);
				}
			}
		}

		private void sprITR2SchdFSI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchdFSI;
		}

		/// <summary>
		/// Also stores the grid on mouse movement, so merely hovering over it replaces the stored
		/// grid.
		/// </summary>
		private void sprITR2SchdFSI_MouseMove(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchdFSI;
		}

		private void sprITR2SchdTR_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView _with1 = this.sprITR2SchdTR_Sheet1;
				_with1.RowCount = checked(_with1.RowCount + 1);
			}
		}
	}
}
