/*
 * Recalculates the derived rows in column 5 of sprSchBP_Sheet1 each time the spread raises a
 * Change event. Some input rows are first copied into later rows, then groups of rows are summed
 * into subtotal rows. Those subtotals feed further totals down the sheet, so the assignments must
 * stay in this order. Every read goes through Conversion.Val, so a blank or non-numeric cell
 * counts as 0. At the end the handler fills two text boxes and passes the row 100 total to
 * BPSetOff.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{

		private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Copies rows 2 and 3 into rows 103 and 108. Rows 106 and 111 are computed later from
			// these copies, so the copies must come first.
			sprSchBP_Sheet1.Cells[103, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value);
			sprSchBP_Sheet1.Cells[108, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value);
			// Copies rows 11 to 13 into rows 85 to 87. The row 92 subtotal below adds rows 85 to
			// 87, so each value entered in rows 11 to 13 is counted there as well as in row 18.
			sprSchBP_Sheet1.Cells[85, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value);
			sprSchBP_Sheet1.Cells[86, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value);
			sprSchBP_Sheet1.Cells[87, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value);
			// Row 18 is the total of rows 11 to 17 plus row 116, which sits outside that block.
			sprSchBP_Sheet1.Cells[18, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[17, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
			sprSchBP_Sheet1.Cells[24, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[19, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[20, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[21, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[22, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[23, 5].Value);
			sprSchBP_Sheet1.Cells[29, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[27, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value);
			// Row 30 is row 1 minus rows 2 to 10 and the subtotals in rows 18, 24 and 29, so those
			// three must already be written. For example, row 1 = 1000, rows 2 to 10 totalling
			// 100, and 18 = 200, 24 = 50, 29 = 30 give 620.
			sprSchBP_Sheet1.Cells[30, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[18, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[29, 5].Value);
			sprSchBP_Sheet1.Cells[40, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[31, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value);
			// Adds the row 30 result to the row 40 subtotal from the line above.
			sprSchBP_Sheet1.Cells[41, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value);
			sprSchBP_Sheet1.Cells[46, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[44, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[45, 5].Value);
			// Row 47 is row 41 plus row 42, minus the row 46 subtotal computed just before.
			sprSchBP_Sheet1.Cells[47, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[41, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[46, 5].Value);
			sprSchBP_Sheet1.Cells[64, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[63, 5].Value);
			sprSchBP_Sheet1.Cells[72, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[68, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value);
			// Row 74 adds rows 48 to 54, the subtotals in rows 64 and 72, and rows 65, 66 and 73.
			sprSchBP_Sheet1.Cells[74, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[48, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[49, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value);
			sprSchBP_Sheet1.Cells[82, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[75, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[76, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value);
			// Row 83 combines the earlier results: row 47 plus row 74, minus row 82.
			sprSchBP_Sheet1.Cells[83, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[47, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[82, 5].Value);
			// Row 92 adds the copies in rows 85 to 87, rows 88 to 91, and row 117.
			sprSchBP_Sheet1.Cells[92, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[88, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[89, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value);
			sprSchBP_Sheet1.Cells[93, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value);
			// Row 99 repeats row 93, so row 100 below includes that total together with rows 94 to
			// 98.
			sprSchBP_Sheet1.Cells[99, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value);
			sprSchBP_Sheet1.Cells[100, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value);
			// Row 101 starts from the row 24 subtotal. It subtracts only row 94 and adds rows 95
			// to 98. For example, 24 = 100, 94 = 10 and 95 to 98 = 5 each give 110.
			sprSchBP_Sheet1.Cells[101, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value);
			// Row 106 is the row 2 copy in row 103, plus row 104, minus row 105.
			sprSchBP_Sheet1.Cells[106, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value);
			// Row 111 adds the row 3 copy in row 108 to rows 109 and 110. Row 113 then subtracts
			// row 112 from it.
			sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[108, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[109, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value);
			sprSchBP_Sheet1.Cells[113, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value);
			// Negative values in rows 106 and 113 are replaced by 0 before adding, while row 100
			// is added as it stands. For example, 100 = 500, 106 = -200 and 113 = 50 give 550.
			sprSchBP_Sheet1.Cells[114, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) + ((Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) < 0d) ? 0d : Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value)) + ((Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0d) ? 0d : Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value));
			// Shows the total of rows 8 to 10 as text. These rows are also part of the subtraction
			// for row 30.
			txtBP115BBF.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value));
			BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[100, 5].Value));
			// Shows the row 101 result, rendered through Conversion.Val and Conversions.ToString.
			txtAgriIncRule7and8.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value));
		}
	}
}
