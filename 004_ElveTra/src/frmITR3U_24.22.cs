/*
 * Event handlers for a spreadsheet-style form. The first handler recomputes the derived totals in
 * column 6 of the sprPLAccount grid each time that grid changes. The second handler totals four
 * columns of the spr80RA grid into four text boxes. The ButtonClicked handlers move the one shared
 * grbITRDetails group box onto the tab of the clicked grid and set ITRDetailsTag from the clicked
 * row before calling ITRDetailsSheet. blnAutoCalculate decides whether the profit-and-loss
 * recalculation also writes a value into the sprSchBP grid.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra;

public partial class frmITR3U_24 : Form
{
	/// <summary>
	/// Rebuilds every computed cell in column 6 from the input cells. Each value is read through
	/// Conversion.Val, so a blank cell counts as 0 and text such as "12abc" counts as 12. Later
	/// lines read totals that earlier lines write, so moving a line above the one that fills its
	/// inputs would make it read the previous total.
	/// </summary>
	private void sprPLAccount_Change(object sender, ChangeEventArgs e)
	{
		// Row 13 is the sum of rows 2 to 12. For example, if row 2 is 100, row 3 is 50 and the
		// rest are blank, row 13 becomes 150.
		sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[2, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[3, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[4, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[6, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[7, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[8, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[9, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[10, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[11, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 6].Value)));
		// Row 14 adds row 0 to the subtotal just written in row 13; row 1 is not part of it.
		sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[13, 6].Value)));
		// Row 32 sums rows 22 to 31; row 21 is left out.
		sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[22, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[23, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[24, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[25, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[26, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[27, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[28, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[29, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[30, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[31, 6].Value)));
		// Row 40 sums rows 36 to 39.
		sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[36, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[37, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[38, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[39, 6].Value)));
		// Rows 50, 54 and 58 are each the sum of the two rows just above them.
		sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[48, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[49, 6].Value)));
		sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[52, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[53, 6].Value)));
		sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[56, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[57, 6].Value)));
		// Row 80 sums rows 71 to 79; row 70 is not included.
		sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[71, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[72, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[73, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[74, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[75, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[76, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[77, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[78, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[79, 6].Value)));
		// Row 86 sums rows 83 to 85.
		sprPLAccount_Sheet1.Cells[86, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[85, 6].Value)));
		// Row 89 is row 14 minus all deductions. It uses the subtotals 32, 40, 50, 54, 58, 80 and
		// 86 instead of their detail rows, so no detail row is counted twice. It also uses the
		// single rows 15–20, 41–46, 59–69, 81, 82, 87 and 88. For example, row 14 = 1000, row 15 =
		// 200 and row 32 = 300 give 500.
		sprPLAccount_Sheet1.Cells[89, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[14, 6].Value)) - (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[15, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[16, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[17, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[18, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[19, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[20, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[32, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[40, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[41, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[42, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[43, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[44, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[45, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[46, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[50, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[54, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[58, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[59, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[60, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[61, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[62, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[63, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[64, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[65, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[66, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[67, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[68, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[69, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[80, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[81, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[86, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[87, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[88, 6].Value))));
		// Row 93 is the sum of rows 91 and 92.
		sprPLAccount_Sheet1.Cells[93, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[91, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[92, 6].Value)));
		// Row 95 is row 89 minus the row 93 subtotal and minus row 94.
		sprPLAccount_Sheet1.Cells[95, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[89, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[93, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[94, 6].Value)));
		// Row 98 subtracts rows 96 and 97 from row 95. Rows 100 and 102 then add row 99 and
		// subtract row 101 in turn.
		sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[95, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[96, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[97, 6].Value)));
		sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[98, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[99, 6].Value)));
		sprPLAccount_Sheet1.Cells[102, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[100, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[101, 6].Value)));
		// Rows 107, 111 and 116 each sum the rows directly above them.
		sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[104, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[105, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[106, 6].Value)));
		sprPLAccount_Sheet1.Cells[111, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[110, 6].Value)));
		sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[113, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[114, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[115, 6].Value)));
		// Here the total sits above its inputs: row 120 is built from rows 121 and 122.
		sprPLAccount_Sheet1.Cells[120, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[121, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[122, 6].Value)));
		// Row 125 is row 123 minus row 124, and the check below floors it at zero. For example, 40
		// − 70 = −30 is stored as 0.
		sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[123, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[124, 6].Value)));
		if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[125, 6].Value)) < 0.0)
		{
			sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(0);
		}
		// Row 127, like row 120, is built from the two rows below it.
		sprPLAccount_Sheet1.Cells[127, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[128, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[129, 6].Value)));
		// Row 132 is row 130 minus row 131, and is likewise raised to 0 when negative.
		sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[130, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[131, 6].Value)));
		if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[132, 6].Value)) < 0.0)
		{
			sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(0);
		}
		// Row 133 runs after both clamps, so it adds the already floored values of rows 125 and
		// 132.
		sprPLAccount_Sheet1.Cells[133, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[125, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[132, 6].Value)));
		// Row 138 is row 136 minus row 137. This result is not clamped and may be negative.
		sprPLAccount_Sheet1.Cells[138, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[136, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[137, 6].Value)));
		// Only when blnAutoCalculate is set, input row 94 is copied to row 40, column 5 of
		// sprSchBP. It is assigned as a number through Value rather than as Text.
		if (blnAutoCalculate)
		{
			sprSchBP_Sheet1.Cells[40, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[94, 6].Value));
		}
	}

	/// <summary>
	/// Recomputes four totals over the grid's non-empty rows. Column 6 goes to txt80RACash, 7 to
	/// txt80RAOthMode, 8 to txt8RADonation and 9 to txt80RAEligibleDon.
	/// </summary>
	private void spr80RA_Change(object sender, ChangeEventArgs e)
	{
		// The boxes are reset first because the loop adds onto their current text; without this,
		// each edit would add onto the previous totals.
		txt80RACash.Text = Conversions.ToString(0);
		txt8RADonation.Text = Conversions.ToString(0);
		txt80RAEligibleDon.Text = Conversions.ToString(0);
		txt80RAOthMode.Text = Conversions.ToString(0);
		// With no non-empty rows, num is −1, the loop does not run and all four boxes stay 0. The
		// checked short cast throws OverflowException if the count exceeds 32768.
		short num = checked((short)(spr80RA_Sheet1.NonEmptyRowCount - 1));
		for (short i = 0; i <= num; i = checked((short)(i + 1)))
		{
			// Each running sum is kept as text and parsed again with Val on every pass. Blank
			// cells add 0.
			txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 6].Value)));
			txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 7].Value)));
			txt8RADonation.Text = Conversions.ToString(Conversion.Val(txt8RADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 8].Value)));
			txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 9].Value)));
		}
	}

	/// <summary>
	/// A control can have only one parent, so adding grbITRDetails to TabPage29 takes it off
	/// whichever tab held it before. BringToFront keeps it above the grid.
	/// </summary>
	private void sprTrading_ButtonClicked(object sender, EditorNotifyEventArgs e)
	{
		TabPage29.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		// The tag comes from column 5 of the clicked row and is converted to a string before
		// ITRDetailsSheet runs.
		ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
		ITRDetailsSheet();
	}

	/// <summary>
	/// Same sequence as the trading grid, but the group box goes onto TabPage25 and the tag is read
	/// from column 5 of sprPLAccount.
	/// </summary>
	private void sprPLAccount_ButtonClicked(object sender, EditorNotifyEventArgs e)
	{
		TabPage25.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		ITRDetailsTag = Conversions.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
		ITRDetailsSheet();
	}

	/// <summary>
	/// Moves the shared group box onto TabPage8. The tag is read from column 4 of the clicked row,
	/// except for row 28.
	/// </summary>
	private void sprSchBP_ButtonClicked(object sender, EditorNotifyEventArgs e)
	{
		TabPage8.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		// For row 28 the tag is taken from column 3 instead of column 4.
		if (e.Row == 28)
		{
			ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[28, 3].Tag);
		}
		else
		{
			ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 4].Tag);
		}
		ITRDetailsSheet();
	}

	/// <summary>
	/// Moves the shared group box onto TabPage6. Only rows 11 and 13 map to fixed tags.
	/// </summary>
	private void sprSTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
	{
		TabPage6.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		// A click on any other row leaves ITRDetailsTag holding the value from the previous click,
		// and ITRDetailsSheet is still called.
		if (e.Row == 11)
		{
			ITRDetailsTag = "STCG_LandDed";
		}
		else if (e.Row == 13)
		{
			ITRDetailsTag = "STCG_Land";
		}
		ITRDetailsSheet();
	}
}
