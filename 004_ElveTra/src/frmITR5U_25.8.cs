/*
 * Recomputes the derived totals in column 5 of sprSchBP_Sheet1 from its input rows, then passes
 * the results on to two text boxes and to the set-off logic. Every read goes through
 * Conversion.Val, so blank or non-numeric cells count as zero. Each computed row is written back
 * to the sheet before later rows read it, so the order of the statements is the order of their
 * dependencies. sprBPSetOff_Change reruns only the BPSetOff step, using the row 110 value already
 * on the sheet.
 */
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Office.Interop.Word;
using System.CodeDom.Compiler;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using File = System.IO.File;
using Point = System.Drawing.Point;
using Font = System.Drawing.Font;
using Task = System.Threading.Tasks.Task;


namespace ElveTra;

public partial class frmITR5U_25 : Form
{
	/// <summary>
	/// Change handler that rebuilds every computed row of the sheet in one pass. It then calls
	/// BPSetOff, the current-year set-off handler and the VDA handler in that order. Those later
	/// steps read sheet values produced earlier in this method.
	/// </summary>
	private void sprSchBP_Change(object sender, ChangeEventArgs e)
	{
		// Rows 10 to 20 are mirrors of rows 91 to 101. Any value typed into rows 10 to 20 is
		// overwritten here. The mirrors must be written before row 21 sums them.
		sprSchBP_Sheet1.Cells[10, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[91, 5].Value));
		sprSchBP_Sheet1.Cells[11, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[92, 5].Value));
		sprSchBP_Sheet1.Cells[12, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[93, 5].Value));
		sprSchBP_Sheet1.Cells[13, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[94, 5].Value));
		sprSchBP_Sheet1.Cells[14, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[95, 5].Value));
		sprSchBP_Sheet1.Cells[15, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[96, 5].Value));
		sprSchBP_Sheet1.Cells[16, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[97, 5].Value));
		sprSchBP_Sheet1.Cells[17, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[98, 5].Value));
		sprSchBP_Sheet1.Cells[18, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[99, 5].Value));
		sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value));
		sprSchBP_Sheet1.Cells[20, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[101, 5].Value));
		// Row 21 is the sum of the mirrored rows 10 to 20 plus row 125. It must be computed before
		// row 34, which subtracts it.
		sprSchBP_Sheet1.Cells[21, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[11, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[13, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[14, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[15, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[16, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[17, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[18, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[19, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[20, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[125, 5].Value));
		// Row 28 is the sum of rows 23 to 27. Both the row 34 deduction and the row 111 figure
		// read it later.
		sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[23, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[24, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[25, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[26, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[27, 5].Value));
		sprSchBP_Sheet1.Cells[33, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[32, 5].Value));
		// Row 34 is row 1 minus rows 2 to 9, 21, 22, 28 and 33. For example, with row 1 = 500000,
		// row 21 = 100000, row 28 = 20000 and the other subtracted rows empty, row 34 = 380000.
		// The result can be negative, because nothing here clamps it.
		sprSchBP_Sheet1.Cells[34, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[2, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[3, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[8, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[9, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[21, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[22, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[33, 5].Value));
		sprSchBP_Sheet1.Cells[43, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[35, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[36, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[37, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[38, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[39, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[40, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[41, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[42, 5].Value));
		// Row 44 adds the row 43 subtotal (rows 35 to 42, computed just above) to row 34.
		sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[34, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[43, 5].Value));
		sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[47, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[48, 5].Value));
		// Row 50 is row 44 plus row 45 minus the row 49 subtotal (rows 47 and 48). It feeds row
		// 89.
		sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[44, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[45, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[49, 5].Value));
		// Row 70 sums rows 58 to 68. It must be written before row 80 reads it.
		sprSchBP_Sheet1.Cells[70, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[58, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[59, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[60, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[61, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[62, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[63, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[64, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[65, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[66, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[67, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[68, 5].Value));
		sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[73, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[74, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[75, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[75, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[76, 5].Value));
		// Row 80 sums rows 51 to 57, the row 70 subtotal, rows 71 and 72, the row 78 subtotal and
		// row 79. Rows 70 and 78 are computed first so that their current values are used here.
		sprSchBP_Sheet1.Cells[80, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[51, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[52, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[53, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[54, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[55, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[56, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[57, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[70, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[71, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[72, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[78, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[79, 5].Value));
		sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[81, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[82, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[83, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[84, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[85, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[86, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[87, 5].Value));
		// Row 89 combines the two earlier results, adding row 80 to row 50, and then subtracts the
		// row 88 subtotal (rows 81 to 87).
		sprSchBP_Sheet1.Cells[89, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[50, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[80, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[88, 5].Value));
		// Row 102 sums the source rows 91 to 101 directly, not the mirrors in rows 10 to 20, and
		// adds row 126.
		sprSchBP_Sheet1.Cells[102, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[91, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[92, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[93, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[94, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[95, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[96, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[97, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[98, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[99, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[101, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[126, 5].Value));
		sprSchBP_Sheet1.Cells[103, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[89, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[102, 5].Value));
		// Row 109 copies row 103, which is row 89 plus row 102. This carries that result into the
		// block that row 110 totals.
		sprSchBP_Sheet1.Cells[109, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[103, 5].Value));
		// Row 110 is the sum of rows 104 to 109. It is the base figure for both txtNetTotalFromBP
		// and BPSetOff.
		sprSchBP_Sheet1.Cells[110, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[104, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[105, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[106, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[107, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[108, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[109, 5].Value));
		// Row 111 is row 28 minus rows 106, 107 and 108. For example, 20000 - 5000 - 10000 - 8000
		// = -3000, which the check below turns into 0.
		sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[106, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[107, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[108, 5].Value));
		// Only row 111 is floored at zero on the sheet itself. Rows 116 and 123 keep their
		// negative values on the sheet and are only floored when they are added into the text box
		// below.
		if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[111, 5].Value)) < 0.0)
		{
			sprSchBP_Sheet1.Cells[111, 5].Value = 0;
		}
		// Rows 116 and 121 each follow the same pattern: two rows added, minus a third. Row 123
		// then subtracts row 122 from row 121.
		sprSchBP_Sheet1.Cells[116, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[113, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[114, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[115, 5].Value));
		sprSchBP_Sheet1.Cells[121, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[118, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[119, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[120, 5].Value));
		sprSchBP_Sheet1.Cells[123, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[121, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[122, 5].Value));
		// The net total is row 110 plus row 116 and row 123, with each of the last two counted as
		// zero if it is negative. For example, 50000 + (-2000 → 0) + 3000 = 53000. Row 110 itself
		// is not floored. IIf evaluates both branches and returns an object, so the parts are
		// combined with Operators.AddObject before being converted to text.
		txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[110, 5].Value)), Interaction.IIf((Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value)) < 0.0), 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value)))), Interaction.IIf((Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[123, 5].Value)) < 0.0), 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[123, 5].Value)))));
		// This text box shows the sum of rows 7, 8 and 9, which are three of the amounts already
		// subtracted in row 34.
		txtBP115BBF.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[8, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[9, 5].Value)));
		BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[110, 5].Value));
		// The current-year set-off handler is called directly with a synthetic event for cell (0,
		// 0) of its own sheet. This runs it after BPSetOff, so it works from the updated values.
		// The original sender is forwarded unchanged.
		sprCurrYearSetoff_Change(RuntimeHelpers.GetObjectValue(sender), new ChangeEventArgs(new SpreadView(sprCurrYearSetoff), 0, 0));
		// The VDA handler is called last, with null for both the sender and the event arguments.
		sprVDA_Change(null, null);
	}

	/// <summary>
	/// Change handler for the set-off sheet. It reruns only BPSetOff and does not recompute the
	/// rows of sprSchBP_Sheet1.
	/// </summary>
	private void sprBPSetOff_Change(object sender, ChangeEventArgs e)
	{
		// This reads row 110 as last written by sprSchBP_Change. If the schedule inputs have
		// changed without that handler running, this value is stale.
		BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[110, 5].Value));
	}
}
