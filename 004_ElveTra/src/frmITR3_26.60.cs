/*
 * Recalculates derived grid columns and summary text boxes whenever the tax-return grids on this
 * form change, and opens a details panel from the ESOP grid. The ESOP handler writes each row's
 * column 1 minus column 6, floored at zero, into column 7 and sums those into one total box. The
 * four donation grids (A to D) share one pattern: each row total is cash plus other, and four
 * boxes hold the running sums of cash, other, row total and eligible amount. Every handler zeroes
 * its boxes first and rebuilds them from the rows, so repeated events never double-count.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

// End of VB project level imports

namespace ElveTra
{
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Takes the Tag of the ESOP grid's column 5 on each button click in that grid; it is set
		/// before ITRDetailsSheet is called.
		/// </summary>
		private string ITRDetailsTag;

		/// <summary>
		/// Moves grbITRDetails onto TabPage13 and brings it to the front before showing it, so it
		/// is not hidden behind other controls on that tab, then fills it via ITRDetailsSheet.
		/// </summary>
		private void sprESOP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			TabPage13.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			ITRDetailsTag = Conversions.ToString(sprESOP_Sheet1.Columns[5].Tag);
			ITRDetailsSheet();
		}

		private void sprESOP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Reset so the loop below can rebuild the total from scratch; with no non-empty rows
			// the total stays 0.
			txtTotalTaxAttributedAmt.Text = Conversions.ToString(0);
			var loopTo = (short)(sprESOP_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= loopTo; i++)
			{
				// Column 7 is column 1 minus column 6, read through Val so blank or text cells
				// count as 0; e.g. 500 and 800 give -300.
				sprESOP_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(sprESOP_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprESOP_Sheet1.Cells[i, 6].Value));
				// A negative difference is floored to 0 before it is added to the total, so the
				// -300 above adds nothing.
				if (Conversion.Val(sprESOP_Sheet1.Cells[i, 7].Value) < 0.0d)
				{
					sprESOP_Sheet1.Cells[i, 7].Value = 0;
				}

				txtTotalTaxAttributedAmt.Text = Conversions.ToString(Conversion.Val(txtTotalTaxAttributedAmt.Text) + Conversion.Val(sprESOP_Sheet1.Cells[i, 7].Value));
			}
		}

		private void spr80GD_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			// All four totals restart at 0 because each cell edit triggers a full recount of every
			// non-empty row.
			txtAmtDonationD.Text = Conversions.ToString(0);
			txtELgAmtDonationD.Text = Conversions.ToString(0);
			txtCashDonationd.Text = Conversions.ToString(0);
			txtOthDonationD.Text = Conversions.ToString(0);
			var loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= loopTo; i++)
			{
				// In this grid the row total lands in column 9 as column 7 (cash) plus column 8
				// (other); e.g. 100 and 50 give 150.
				spr80GD_Sheet1.Cells[i, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value);
				txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
				txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
				txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
				// The eligible amount in column 10 is summed as entered; this handler never
				// computes it.
				txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
			}
		}

		private void spr80GC_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			txtAmtDonationC.Text = Conversions.ToString(0);
			txtELgAmtDonationC.Text = Conversions.ToString(0);
			txtCashDonationC.Text = Conversions.ToString(0);
			txtOthDonationC.Text = Conversions.ToString(0);
			var loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= loopTo; i++)
			{
				// Grid C is laid out one column left of grid D: cash 6, other 7, row total 8,
				// eligible 9.
				spr80GC_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value);
				txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
				txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
				txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
				// Eligible amounts come from column 9 as typed and are only accumulated here.
				txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
			}
		}

		private void spr80GB_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			txtAmtDonationB.Text = Conversions.ToString(0);
			txtELgAmtDonationB.Text = Conversions.ToString(0);
			txtCashDonationB.Text = Conversions.ToString(0);
			txtOthDonationB.Text = Conversions.ToString(0);
			var loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= loopTo; i++)
			{
				// Same layout as grid C: column 8 gets cash (6) plus other (7) before the totals
				// read it.
				spr80GB_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value);
				txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
				txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
				// This sum reads column 8 after the line above has just written it, so the total
				// reflects the fresh row value.
				txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
				txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
			}
		}

		private void spr80GA_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			txtAmtDonationA.Text = Conversions.ToString(0);
			txtELgAmtDonationA.Text = Conversions.ToString(0);
			txtCashDonationA.Text = Conversions.ToString(0);
			txtOthDonationA.Text = Conversions.ToString(0);
			// Unlike grids B to D, the row count here is cast to short, as in the ESOP handler.
			var loopTo = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= loopTo; i++)
			{
				// Column 8 is set to cash plus other ahead of the accumulation lines that read it.
				spr80GA_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value);
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 6].Value));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
			}
		}

		private void btnITRDetails_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
		{
		}
	}
}
