/*
 * Event handlers for one part of a partial form keep derived text boxes and spreadsheet cells in
 * step with what the user types. Text-change handlers total groups of amounts and split a
 * difference into a payable or a refund amount. Spread handlers grow a sheet by a row or column
 * when the user advances past its edge. A change in any data column of sprHouseProperty
 * recalculates that column's rows and re-totals every column into summary text boxes. txtHPTotal
 * then feeds its result into the sprCurrYearSetoff sheet. MouseDown handlers record the spread
 * last clicked in the shared static TPITRMod1.activeSpread.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		private void txtInt234A_TextChanged(object sender, EventArgs e)
		{
			// Conversion.Val reads each box's leading number, so blank or non-numeric text counts
			// as 0 rather than throwing.
			this.txtTotalInterest.Text = Conversions.ToString(Conversion.Val(this.txtInt234A.Text) + Conversion.Val(this.txtInt234B.Text) + Conversion.Val(this.txtInt234C.Text) + Conversion.Val(this.txtInt234F.Text));
		}

		private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
		{
			// At most one of payable and refund is non-zero: liability 1000 against 700 paid gives
			// payable 300 and refund 0; the reverse gives refund 300; equal values give 0 for
			// both.
			this.txtTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtAggregateLiability.Text) > Conversion.Val(this.txtTotalTaxesPaid.Text), Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text), 0)));
			this.txtRefund.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtAggregateLiability.Text) < Conversion.Val(this.txtTotalTaxesPaid.Text), Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text), 0)));
		}

		private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
		{
			// Sums all four boxes again on every change instead of adjusting by a delta, so the
			// total cannot drift.
			this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
		}

		private void sprITR2CoOwnerProp_Advance(object sender, AdvanceEventArgs e)
		{
			// Grows the sheet only when the user moves forward; moving backward past the edge adds
			// nothing.
			if (e.AdvanceNext)
			{
				SheetView sprITR2CoOwnerProp_Sheet = this.sprITR2CoOwnerProp_Sheet1;
				SheetView sheetView = sprITR2CoOwnerProp_Sheet;
				// The new row count is computed in a checked context, so it throws rather than
				// wrapping on overflow.
				sprITR2CoOwnerProp_Sheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprTenantDetails_Sheet = this.sprTenantDetails_Sheet1;
				SheetView sheetView = sprTenantDetails_Sheet;
				sprTenantDetails_Sheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// House property entries run across columns rather than rows, so advancing adds a
				// column instead of a row.
				this.HPAdvanceNext();
			}
		}

		private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
		{
			// Each click flips visibility; the group is brought to the front on showing so other
			// controls do not cover it.
			bool visible = this.grpITR2CoOwnProperty.Visible;
			if (!visible)
			{
				this.grpITR2CoOwnProperty.Visible = true;
				this.grpITR2CoOwnProperty.BringToFront();
			}
			else
			{
				this.grpITR2CoOwnProperty.Visible = false;
			}
		}

		private void btnTenantDetails_Click(object sender, EventArgs e)
		{
			bool visible = this.grbTenant.Visible;
			if (!visible)
			{
				// The group is moved to the same fixed position each time it is shown.
				this.grbTenant.Visible = true;
				this.grbTenant.Location = new Point(11, 56);
				this.grbTenant.BringToFront();
			}
			else
			{
				this.grbTenant.Visible = false;
			}
		}

		private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
		{
			// Whichever spread was last clicked is stored in the shared field, replacing any
			// earlier one.
			TPITRMod1.activeSpread = this.sprHouseProperty;
		}

		private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprTenantDetails;
		}

		private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2CoOwnerProp;
		}

		/// <summary>
		/// Adds one column modelled on the current last column, so at least one column must already
		/// exist to copy from.
		/// </summary>
		private void HPAdvanceNext()
		{
			SheetView sprHouseProperty_Sheet = this.sprHouseProperty_Sheet1;
			SheetView sheetView = sprHouseProperty_Sheet;
			sprHouseProperty_Sheet.ColumnCount = checked(sheetView.ColumnCount + 1);
			this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Width = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Width;
			// Labels the new column with its own index: a sheet growing from 3 to 4 columns labels
			// index 3 as "3".
			this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString((double)this.sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(Conversions.ToString(1)));
			this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Font = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Font;
			// Copies font, cell type and formula for rows up to the last non-empty row, so the new
			// column behaves like its neighbour.
			int num = checked(this.sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Font = this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Font;
				this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].CellType = this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].CellType;
				this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Formula = this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Formula;
			}
		}

		private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
		{
			// Column 0 is skipped for recalculation; only columns 1 and up hold entries.
			bool flag = e.Column > 0;
			if (flag)
			{
				this.HPCalculation(checked((short)e.Column));
			}
			// Runs for every changed column, including 0: when row 4 holds the text "False", row 5
			// is reset to 1.
			bool flag2 = Operators.ConditionalCompareObjectEqual(this.sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false);
			if (flag2)
			{
				this.sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
			}
		}

		/// <summary>
		/// Each column is one property: rows 9 to 11 are inputs, and rows 12 to 15, 17 and 19 are
		/// written from them and from rows 5, 16 and 18.
		/// </summary>
		private void HPCalculation(short intCol)
		{
			double num = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[9, (int)intCol].Value));
			double num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[10, (int)intCol].Value));
			double num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[11, (int)intCol].Value));
			double num4 = num2 + num3;
			this.sprHouseProperty_Sheet1.Cells[12, (int)intCol].Value = num4;
			// Row 13 is row 9 less row 12, floored at 0 just below. Example: 100000, 10000 and
			// 5000 give 15000 in row 12 and 85000 in row 13.
			this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = num - num4;
			bool flag = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)) < 0.0;
			if (flag)
			{
				this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = 0;
			}
			// When row 4 equals "True", row 13 is scaled by row 5: 85000 times 0.5 gives 42500 in
			// row 14; otherwise row 14 is row 13 rounded.
			bool flag2 = Operators.ConditionalCompareObjectEqual(this.sprHouseProperty_Sheet1.Cells[4, (int)intCol].Value, "True", false);
			if (flag2)
			{
				this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[5, (int)intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)));
			}
			else
			{
				this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)));
			}
			// Row 15 is 30 percent of a positive row 14, so 42500 gives 12750; zero or negative
			// gives 0.
			bool flag3 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) > 0.0;
			if (flag3)
			{
				this.sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) * 0.3);
			}
			else
			{
				this.sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value = 0;
			}
			// Row 17 adds row 16: with 20000 there, row 17 is 32750 and row 19 is 42500 - 32750 +
			// row 18, which is 9750 when row 18 is 0.
			this.sprHouseProperty_Sheet1.Cells[17, (int)intCol].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[16, (int)intCol].Value));
			this.sprHouseProperty_Sheet1.Cells[19, (int)intCol].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[17, (int)intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[18, (int)intCol].Value));
			// The totals are cleared first because the loop adds onto each box's current text;
			// leftover values would be counted twice.
			this.txtTotalAnnualLetableValue.Text = "";
			this.txtRentUnrealised.Text = "";
			this.txtTaxesPaidToLA.Text = "";
			this.txtTotalBPlusC.Text = "";
			this.txtTotalBalance.Text = "";
			this.txTownedPropertyValue.Text = "";
			this.txtTotal30Perct.Text = "";
			this.txtTotalInterestPayable.Text = "";
			this.txtTotalHPIncome.Text = "";
			this.txtHPArrears.Text = "";
			this.txtTotalHousePropIncome.Text = "";
			// Sums columns 1 to NonEmptyColumnCount - 1, so every column is re-totalled, not only
			// the one just recalculated.
			int num5 = checked(this.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
			for (int i = 1; i <= num5; i = checked(i + 1))
			{
				this.txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(this.txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[9, i].Value)));
				this.txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(this.txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[10, i].Value)));
				this.txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(this.txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[11, i].Value)));
				this.txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(this.txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[12, i].Value)));
				this.txtTotalBalance.Text = Conversions.ToString(Conversion.Val(this.txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[13, i].Value)));
				// Rows 14, 18 and 19 are rounded before adding, using Math.Round's default
				// round-half-to-even.
				this.txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(this.txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[14, i].Value))));
				this.txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(this.txtTotal30Perct.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[15, i].Value)));
				this.txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(this.txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[16, i].Value)));
				this.txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalHPIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[17, i].Value)));
				this.txtHPArrears.Text = Conversions.ToString(Conversion.Val(this.txtHPArrears.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[18, i].Value))));
				this.txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[19, i].Value))));
			}
		}

		private void txtArrearRent25B_TextChanged(object sender, EventArgs e)
		{
			// This and the next handler compute the same sum, so a change to either input
			// recomputes txtHPTotal.
			this.txtHPTotal.Text = Conversions.ToString(Conversion.Val(this.txtTotalHousePropIncome.Text) + Conversion.Val(this.txtArrearRent25B.Text));
		}

		private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtHPTotal.Text = Conversions.ToString(Conversion.Val(this.txtTotalHousePropIncome.Text) + Conversion.Val(this.txtArrearRent25B.Text));
		}

		private void txtHPTotal_TextChanged(object sender, EventArgs e)
		{
			// A negative total shows as 0 income; the magnitude goes into txtHPLoss below.
			this.txtHPIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtHPTotal.Text) < 0.0, 0, Conversion.Val(this.txtHPTotal.Text))));
			bool flag = Conversion.Val(this.txtHPTotal.Text) < 0.0;
			if (flag)
			{
				// Val of the negated total makes it positive: -5000 becomes "5000".
				this.txtHPLoss.Text = Conversions.ToString(Conversion.Val((object)(-Conversion.Val(this.txtHPTotal.Text))));
				// A loss puts 0 into the setoff cell; a non-negative total copies the total's text
				// there.
				this.sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = 0;
			}
			else
			{
				this.txtHPLoss.Text = "";
				this.sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = this.txtHPTotal.Text;
			}
			// Calls the setoff sheet's change handler directly with a made-up event for row 0,
			// column 0, instead of waiting for the spread to raise its own Change event.
			this.sprCurrYearSetoff_Change(RuntimeHelpers.GetObjectValue(sender), new ChangeEventArgs(new SpreadView(this.sprCurrYearSetoff), 0, 0));
		}

		private void sprHouseProperty_ButtonClicked(object sender, EditorNotifyEventArgs e)
		{
			// Only clicks in row 4 matter; when that cell's value equals false, row 5 becomes 1,
			// otherwise 0.
			bool flag = e.Row == 4;
			if (flag)
			{
				bool flag2 = Operators.ConditionalCompareObjectEqual(this.sprHouseProperty_Sheet1.Cells[4, e.Column].Value, false, false);
				if (flag2)
				{
					this.sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
				}
				else
				{
					this.sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 0;
				}
			}
		}
	}
}
