/*
 * Recalculates the totals in column 6 of the profit and loss sheet whenever a cell changes, and
 * handles the detail buttons on several return sheets. The recalculation runs in a fixed order:
 * subtotals first, then the grand figures that subtract those subtotals, then the figures derived
 * from those. Each button handler moves the one shared grbITRDetails group box onto the clicked
 * sheet's tab page and shows it. It then stores a tag naming the clicked line in ITRDetailsTag and
 * calls ITRDetailsSheet. The capital gains sheets instead open a separate fixed-position panel
 * when the clicked cell's tag names the DTAA line.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Holds the tag of the line whose details were last requested; each button handler sets it
		/// just before calling ITRDetailsSheet, which takes no arguments.
		/// </summary>
		private string ITRDetailsTag;

		/// <summary>
		/// When true, each recalculation of the profit and loss sheet also pushes one of its values
		/// into the business schedule sheet.
		/// </summary>
		private bool blnAutoCalculate;

		/// <summary>
		/// Every value is read with Conversion.Val, so an empty cell or text not starting with a
		/// number counts as 0 and never throws. Results are written back as text into column 6.
		/// </summary>
		private void sprPLAccount_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Row 13 is the sum of rows 2 to 12. It must be written before row 14, which reads it
			// back; if the two statements were swapped, row 14 would add the previous row 13
			// value. Example: row 0 = 1000 and rows 2 to 12 summing to 250 give row 13 = 250, then
			// row 14 = 1250.
			sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value));

			sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value));

			// Rows 32, 40, 50, 54, 58, 80 and 87 are subtotals of the rows just above them. They
			// are all computed before row 90, which subtracts them.
			sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value));

			sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value));

			sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value));

			sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value));

			sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value));

			sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value));

			sprPLAccount_Sheet1.Cells[87, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value));

			// Row 90 is row 14 less a long list of rows. That list mixes plain input rows with the
			// subtotal rows filled in above, but leaves out the rows that make up those subtotals,
			// such as 22 to 31, so nothing is deducted twice.
			sprPLAccount_Sheet1.Cells[90, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) - (Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value)));

			// Row 95 is not part of this sum; only rows 93, 94, 96 and 97 are added.
			sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value));

			// Row 100 is row 90 less row 98 and row 99, and rows 103, 105 and 107 each build on
			// the row computed just before. The chain only stays current if these statements keep
			// this order.
			sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[90, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value));

			sprPLAccount_Sheet1.Cells[103, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[101, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[102, 6].Value));

			sprPLAccount_Sheet1.Cells[105, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[103, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value));

			sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value));

			sprPLAccount_Sheet1.Cells[112, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value));

			sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value));

			sprPLAccount_Sheet1.Cells[121, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[118, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[119, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[120, 6].Value));

			// Unlike the other totals, row 125 sums the two rows below it, 126 and 127.
			sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[126, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[127, 6].Value));

			// Row 130 is row 128 less row 129, and a negative result is then replaced by 0.
			// Example: 500 and 700 give -200, stored as 0.
			sprPLAccount_Sheet1.Cells[130, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[128, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[129, 6].Value));

			if (Conversion.Val(sprPLAccount_Sheet1.Cells[130, 6].Value) < 0d)
			{
				sprPLAccount_Sheet1.Cells[130, 6].Text = Conversions.ToString(0);
			}

			// Row 132 likewise sums the rows below it, 133 and 134.
			sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[133, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[134, 6].Value));

			// Row 137 follows the same floor-at-zero rule as row 130.
			sprPLAccount_Sheet1.Cells[137, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[135, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[136, 6].Value));
			if (Conversion.Val(sprPLAccount_Sheet1.Cells[137, 6].Value) < 0d)
			{
				sprPLAccount_Sheet1.Cells[137, 6].Text = Conversions.ToString(0);
			}

			// Row 138 adds the two figures after they have been floored. With row 130 clamped to 0
			// and row 137 = 300 - 100 = 200, row 138 is 200, not the 0 that the unclamped values
			// would give.
			sprPLAccount_Sheet1.Cells[138, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[130, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[137, 6].Value));

			// Row 143 is a plain difference with no floor, so it can be negative.
			sprPLAccount_Sheet1.Cells[143, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[141, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[142, 6].Value));
			if (blnAutoCalculate)
			{
				// Row 99 is an input row, not recalculated here. Its numeric value is copied into
				// row 45, column 5, of the business schedule sheet each time this sheet changes.
				sprSchBP_Sheet1.Cells[45, 5].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value);
			}
		}

		private void sprTrading_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Adding the group box to this tab page takes it off whichever tab page held it
			// before, since a WinForms control has only one parent. This is how one box serves
			// every sheet.
			TabPage28.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			// The tag of column 5 in the clicked row identifies the line; a null tag becomes an
			// empty string.
			ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
			ITRDetailsSheet();
		}

		private void sprPLAccount_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			TabPage25.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			// Same steps as the trading sheet, but the box is placed on TabPage25 and the tag
			// comes from this sheet.
			ITRDetailsTag = Conversions.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
			ITRDetailsSheet();
		}

		private void sprSchBP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			TabPage8.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			// Row 6 keeps its tag in column 4; every other row keeps it in column 3.
			if (e.Row == 6)
			{
				ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 4].Tag);
			}
			else
			{
				ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 3].Tag);
			}
			ITRDetailsSheet();
		}

		private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			TabPage6.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			// Only rows 12 and 14 get a fixed tag. A click on any other row leaves ITRDetailsTag
			// at its previous value but still shows the box and calls ITRDetailsSheet.
			if (e.Row == 12)
			{
				ITRDetailsTag = "STCG_LandDed";
			}
			else if (e.Row == 14)
			{
				ITRDetailsTag = "STCG_Land";
			}
			ITRDetailsSheet();
		}

		private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// The tag is compared with a binary, case-sensitive comparison. A match shows pnlSTCG4
			// at a fixed size and position and returns early, so the shared group box and
			// ITRDetailsTag are left untouched.
			if (Operators.ConditionalCompareObjectEqual(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag, "STCG_DTAA", false))
			{
				pnlSTCG4.BringToFront();
				pnlSTCG4.Visible = true;
				pnlSTCG4.Size = new Size(879, 196);
				pnlSTCG4.Location = new Point(119, 271);
				return;
			}
			TabPage6.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			// Here the tag comes from the clicked cell itself (row and column of the event), not
			// from a fixed column.
			ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
			ITRDetailsSheet();
		}

		private void sprLTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Mirrors the short-term handler, except that the panel is not brought to the front
			// and its width is 900 instead of 879.
			if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
			{
				pnlLTCG9.Visible = true;
				pnlLTCG9.Size = new Size(900, 196);
				pnlLTCG9.Location = new Point(119, 271);
				return;
			}
			// Non-DTAA lines open the shared box on TabPage15, with the tag taken from the clicked
			// cell.
			TabPage15.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
			ITRDetailsSheet();
		}
	}
}
