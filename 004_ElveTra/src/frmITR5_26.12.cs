/*
 * Recalculates the derived cells in column 5 of sprSchBP_Sheet1 whenever that sheet raises Change,
 * working top-down so each subtotal is written before any later row reads it. Every cell is read
 * through Conversion.Val, so empty cells count as 0 and text counts only up to its leading number.
 * After the sheet is settled, it writes two totals to text boxes and passes row 110 to BPSetOff.
 * It then re-runs the sprCurrYearSetoff and sprVDA change handlers so those totals flow on.
 */
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{
		private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Rows 10 to 20 are copies of rows 91 to 101, written as numbers; editing rows 10 to
			// 20 directly is overwritten on the next change.
			sprSchBP_Sheet1.Cells[10, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value);
			sprSchBP_Sheet1.Cells[11, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value);
			sprSchBP_Sheet1.Cells[12, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value);
			sprSchBP_Sheet1.Cells[13, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value);
			sprSchBP_Sheet1.Cells[14, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value);
			sprSchBP_Sheet1.Cells[15, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value);
			sprSchBP_Sheet1.Cells[16, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value);
			sprSchBP_Sheet1.Cells[17, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value);
			sprSchBP_Sheet1.Cells[18, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value);
			sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value);
			sprSchBP_Sheet1.Cells[20, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value);
			// Row 21 adds the copied rows 10 to 20 plus rows 125 and 127, so it must follow the
			// copies above.
			sprSchBP_Sheet1.Cells[21, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[17, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[18, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[19, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[20, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[125, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[127, 5].Value);
			sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[23, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[25, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[27, 5].Value);
			sprSchBP_Sheet1.Cells[33, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[31, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value);
			// Row 34 is row 1 minus rows 2 to 9, 21, 22, 28, 33 and 129; rows 21, 28 and 33 are
			// read here, so the three lines above must run first. Example: row 1 = 1000, row 21 =
			// 300, row 28 = 200, others 0 gives 500.
			sprSchBP_Sheet1.Cells[34, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[21, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[22, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[129, 5].Value);
			sprSchBP_Sheet1.Cells[43, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[41, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value);
			// Row 44 joins row 34 with the 35 to 42 subtotal in row 43.
			sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[43, 5].Value);
			sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[47, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[48, 5].Value);
			// Row 50 = row 44 + row 45 - row 49, so row 49 must already be current.
			sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[44, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[45, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[49, 5].Value);
			// Row 70 is a term of row 80 below and must be written before it.
			sprSchBP_Sheet1.Cells[70, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[63, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[68, 5].Value);
			// Row 78 is also read by row 80, so it too must be computed first.
			sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[75, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[75, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[76, 5].Value);
			// Row 80 sums rows 51 to 57, the fresh subtotals in rows 70 and 78, and rows 71, 72
			// and 79.
			sprSchBP_Sheet1.Cells[80, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value);
			sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[82, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[84, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value);
			// Row 89 = row 50 + row 80 - row 88, combining the three blocks finished above.
			sprSchBP_Sheet1.Cells[89, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[88, 5].Value);
			// Row 102 sums rows 91 to 101, the sources of rows 10 to 20, plus rows 126 and 128,
			// where row 21 uses 125 and 127.
			sprSchBP_Sheet1.Cells[102, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[126, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[128, 5].Value);
			sprSchBP_Sheet1.Cells[103, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[89, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value);
			// Row 109 repeats row 103 so that it falls inside the 104 to 109 range summed next.
			sprSchBP_Sheet1.Cells[109, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value);
			// Row 110 is the value later sent to BPSetOff and used in the net total text box.
			sprSchBP_Sheet1.Cells[110, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[108, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[109, 5].Value);
			// Row 111 = row 28 - rows 106, 107 and 108, floored at zero below. Example: 500 - 300
			// - 200 - 100 = -100, stored as 0.
			sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[108, 5].Value);
			if (Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) < 0d)
			{
				sprSchBP_Sheet1.Cells[111, 5].Value = 0;
			}
			// Rows 116 and 123 may stay negative in the sheet; they are floored to zero only in
			// the net total below.
			sprSchBP_Sheet1.Cells[116, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[114, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value);
			sprSchBP_Sheet1.Cells[121, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[118, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value);
			// Row 123 depends on row 121 from the line above.
			sprSchBP_Sheet1.Cells[123, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[121, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[122, 5].Value);

			// Net total = row 110 + max(row 116, 0) + max(row 123, 0), added late-bound through
			// AddObject. Interaction.IIf evaluates both branches before choosing. Example: 1000,
			// -50 and 200 give 1200.
			txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value))), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value))));
			// Shows the sum of rows 7, 8 and 9, three of the terms subtracted in row 34.
			txtBP115BBF.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value));
			BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[110, 5].Value));
			// Forwards the original sender with a ChangeEventArgs built for row 0, column 0 of a
			// new view on sprCurrYearSetoff. This re-runs that sheet's handler after BPSetOff has
			// been given the new row 110.
			sprCurrYearSetoff_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprCurrYearSetoff), 0, 0));

			// Runs the sprVDA handler last, with a null sender and null event args, after the
			// current-year set-off sheet has been refreshed.
			sprVDA_Change(null, null);
		}
	}
}
