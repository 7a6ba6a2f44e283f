/*
 * Recomputes the derived values in column 5 of sprSchBP_Sheet1 whenever the grid reports a change.
 * The column works as a chain of subtotals and totals, and each formula reads rows written by
 * earlier statements, so the statement order matters. The handler first copies a few input rows
 * into other rows, then builds group sums, a running balance and a final total, clamping two
 * intermediate results at zero. It then pushes three results out of the grid: a sum into
 * txtBP115BBF, row 100 into BPSetOff, and row 101 into txtAgriIncRule7and8.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3_24 : Form
{
	/// <summary>
	/// Runs the whole recalculation on any change, whichever cell changed, so every computed row is
	/// rebuilt from current inputs each time. Conversion.Val turns each cell's content into a
	/// double and reads blank or non-numeric text as 0.
	/// </summary>
	private void sprSchBP_Change(object sender, ChangeEventArgs e)
	{
		// Each local, such as sprSchBP_Sheet, obj or obj19, refers to the same sheet as
		// sprSchBP_Sheet1, so the many names do not select different sheets.
		SheetView sprSchBP_Sheet = sprSchBP_Sheet1;
		// Row 103 mirrors row 2 and row 108 mirrors row 3. These copies must run before the sums
		// into rows 106 and 111, which read rows 103 and 108.
		sprSchBP_Sheet.Cells[103, 5].Value = Conversion.Val(sprSchBP_Sheet.Cells[2, 5].Value);
		SheetView sprSchBP_Sheet2 = sprSchBP_Sheet1;
		sprSchBP_Sheet2.Cells[108, 5].Value = Conversion.Val(sprSchBP_Sheet2.Cells[3, 5].Value);
		SheetView sprSchBP_Sheet3 = sprSchBP_Sheet1;
		// Rows 85 to 87 echo rows 11 to 13, so the sum into row 92 picks up those same inputs
		// again in a later section.
		sprSchBP_Sheet3.Cells[85, 5].Value = Conversion.Val(sprSchBP_Sheet3.Cells[11, 5].Value);
		SheetView sprSchBP_Sheet4 = sprSchBP_Sheet1;
		sprSchBP_Sheet4.Cells[86, 5].Value = Conversion.Val(sprSchBP_Sheet4.Cells[12, 5].Value);
		SheetView sprSchBP_Sheet5 = sprSchBP_Sheet1;
		sprSchBP_Sheet5.Cells[87, 5].Value = Conversion.Val(sprSchBP_Sheet5.Cells[13, 5].Value);
		SheetView sprSchBP_Sheet6 = sprSchBP_Sheet1;
		// Rows 18, 24 and 29 are group subtotals that feed the balance in row 30, so they must be
		// recomputed before it.
		sprSchBP_Sheet6.Cells[18, 5].Value = Conversion.Val(sprSchBP_Sheet6.Cells[11, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[17, 5].Value);
		SheetView sprSchBP_Sheet7 = sprSchBP_Sheet1;
		sprSchBP_Sheet7.Cells[24, 5].Value = Conversion.Val(sprSchBP_Sheet7.Cells[19, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[20, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[21, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[22, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[23, 5].Value);
		SheetView sprSchBP_Sheet8 = sprSchBP_Sheet1;
		sprSchBP_Sheet8.Cells[29, 5].Value = Conversion.Val(sprSchBP_Sheet8.Cells[26, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[27, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value);
		SheetView obj = sprSchBP_Sheet1;
		// Row 30 starts from row 1 and subtracts rows 2 to 10 plus the three subtotals just
		// computed. For example, 1000 in row 1, 100 in row 2 and subtotals of 200, 50 and 0, with
		// all else blank, give 650.
		obj.Cells[30, 5].Value = Conversion.Val(obj.Cells[1, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[18, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[29, 5].Value);
		SheetView obj2 = sprSchBP_Sheet1;
		obj2.Cells[40, 5].Value = Conversion.Val(obj2.Cells[31, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value);
		SheetView obj3 = sprSchBP_Sheet1;
		// Row 41 adds the row 40 subtotal to row 30. It is the first link in the chain 41, 47, 83,
		// 93, 99, 100, in which each row reads the one before, so reordering these statements
		// would pick up stale values.
		obj3.Cells[41, 5].Value = Conversion.Val(obj3.Cells[30, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value);
		SheetView obj4 = sprSchBP_Sheet1;
		obj4.Cells[46, 5].Value = Conversion.Val(obj4.Cells[44, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[45, 5].Value);
		SheetView obj5 = sprSchBP_Sheet1;
		// Row 47 is row 41 plus row 42 minus the row 46 pair computed just above.
		obj5.Cells[47, 5].Value = Conversion.Val(obj5.Cells[41, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[46, 5].Value);
		SheetView obj6 = sprSchBP_Sheet1;
		obj6.Cells[64, 5].Value = Conversion.Val(obj6.Cells[55, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[63, 5].Value);
		SheetView obj7 = sprSchBP_Sheet1;
		obj7.Cells[72, 5].Value = Conversion.Val(obj7.Cells[67, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[68, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value);
		SheetView obj8 = sprSchBP_Sheet1;
		// Row 74 mixes single rows 48 to 54, 65, 66 and 73 with the subtotals in rows 64 and 72,
		// so those subtotals must already be current.
		obj8.Cells[74, 5].Value = Conversion.Val(obj8.Cells[48, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[49, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value);
		SheetView obj9 = sprSchBP_Sheet1;
		obj9.Cells[82, 5].Value = Conversion.Val(obj9.Cells[75, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[76, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value);
		SheetView obj10 = sprSchBP_Sheet1;
		// Row 83 is row 47 plus row 74 minus row 82, and all three are written earlier in this
		// handler.
		obj10.Cells[83, 5].Value = Conversion.Val(obj10.Cells[47, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[82, 5].Value);
		SheetView obj11 = sprSchBP_Sheet1;
		obj11.Cells[92, 5].Value = Conversion.Val(obj11.Cells[85, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[88, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[89, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value);
		SheetView obj12 = sprSchBP_Sheet1;
		obj12.Cells[93, 5].Value = Conversion.Val(obj12.Cells[83, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value);
		SheetView obj13 = sprSchBP_Sheet1;
		// Row 99 carries the row 93 result so that it joins rows 94 to 98 in the sum for row 100.
		obj13.Cells[99, 5].Value = Conversion.Val(obj13.Cells[93, 5].Value);
		SheetView obj14 = sprSchBP_Sheet1;
		obj14.Cells[100, 5].Value = Conversion.Val(obj14.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value);
		SheetView obj15 = sprSchBP_Sheet1;
		// Row 101 takes row 24 as a raw object rather than through Val and combines it with the
		// late-bound Operators.AddObject and SubtractObject. Row 24 was written as a double
		// earlier in this handler, so the result is row 24 minus row 94 plus rows 95 to 98.
		obj15.Cells[101, 5].Value = Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.SubtractObject(obj15.Cells[24, 5].Value, Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value)), Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value)), Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value)), Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value)), Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value));
		SheetView obj16 = sprSchBP_Sheet1;
		// Row 106 is row 103 plus row 104 minus row 105 and can be negative. The clamp used when
		// building row 114 handles that.
		obj16.Cells[106, 5].Value = Conversion.Val(obj16.Cells[103, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value);
		SheetView obj17 = sprSchBP_Sheet1;
		obj17.Cells[111, 5].Value = Conversion.Val(obj17.Cells[108, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[109, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value);
		SheetView obj18 = sprSchBP_Sheet1;
		// Row 113 is row 111 minus row 112 and can also be negative.
		obj18.Cells[113, 5].Value = Conversion.Val(obj18.Cells[111, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value);
		SheetView obj19 = sprSchBP_Sheet1;
		// Row 114 adds row 100 to rows 106 and 113, but IIf replaces either of those with 0 when
		// it is below zero, so only positive amounts raise the total. For example, 500, -200 and
		// 300 give 800, not 600. IIf returns an object, which is why AddObject does the addition.
		obj19.Cells[114, 5].Value = Operators.AddObject(Operators.AddObject(Conversion.Val(obj19.Cells[100, 5].Value), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) < 0.0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value))), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0.0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value)));
		// Shows the plain sum of rows 8, 9 and 10. The same rows are also subtracted inside row
		// 30.
		txtBP115BBF.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value));
		BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[100, 5].Value));
		// Shows row 101 through Val as text, so its late-bound result appears as a plain number
		// string.
		txtAgriIncRule7and8.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value));
	}
}
