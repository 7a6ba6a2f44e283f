/*
 * Recalculates a fixed-layout worksheet on the sprSchER_Sheet1 grid whenever one of its cells
 * changes. Columns 1 and 2 are two parallel amount columns, and column 3 is their total for each
 * row. Every read but one goes through Microsoft.VisualBasic.Conversion.Val, so empty or
 * non-numeric cells count as zero and only a leading number in text is used. The order is: per-row
 * totals, then block totals (rows 1–11 into row 12, rows 14–21 into row 13, rows 23–29 into row
 * 22), then a net figure in row 30 and a final figure in row 33, both floored at zero. The final
 * column-3 figure and a row-0 versus row-1 difference are copied to two text boxes, and
 * txtVolContribution_TextChanged is invoked last.
 */
namespace ElveTra {
	
	public partial class frmITR7U_25 {
		/// <summary>
		/// Uses neither sender nor e: every run recomputes the whole sheet, whichever cell was
		/// edited, so the result depends only on the current cell values and on the order of the
		/// statements below.
		/// </summary>
		void sprSchER_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
// Row 0 is the source for row 1, and its column-3 total feeds the difference shown in
// txtschA_A1AaDifference at the end.
sprSchER_Sheet1.Cells[0, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[0, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[0, 2].Value));
// Row 1's amounts are derived rather than entered: each is 85% of the row-0 amount in the same
// column, rounded by Math.Round, which sends exact halves to the nearest even integer. For
// example, 1234 in row 0 gives 1048.9, stored as 1049. Writing Value here replaces anything typed
// into row 1.
sprSchER_Sheet1.Cells[1, 1].Value = System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[0, 1].Value) * 0.85);
sprSchER_Sheet1.Cells[1, 2].Value = System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[0, 2].Value) * 0.85);
// Must follow the two assignments above because it reads their results; with row-0 amounts 1000
// and 2000 it becomes 850 + 1700 = 2550.
sprSchER_Sheet1.Cells[1, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[1, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[1, 2].Value));
// From here through row 11 each row gets column 3 = column 1 + column 2. All of them must be
// written before the row-12 totals, which read column 3 of rows 1–11 back.
sprSchER_Sheet1.Cells[2, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[2, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[2, 2].Value));
sprSchER_Sheet1.Cells[3, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[3, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[3, 2].Value));
sprSchER_Sheet1.Cells[4, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[4, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[4, 2].Value));
sprSchER_Sheet1.Cells[5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[5, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[5, 2].Value));
sprSchER_Sheet1.Cells[6, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[6, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[6, 2].Value));
sprSchER_Sheet1.Cells[7, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[7, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[7, 2].Value));
sprSchER_Sheet1.Cells[8, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[8, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[8, 2].Value));
sprSchER_Sheet1.Cells[9, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[9, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[9, 2].Value));
sprSchER_Sheet1.Cells[10, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[10, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[10, 2].Value));
sprSchER_Sheet1.Cells[11, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[11, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[11, 2].Value));
// Row 12 holds the per-column totals of rows 1–11. Row 0 is left out, so only its 85% counterpart
// in row 1 is counted: with row 1 at 850 and rows 2–11 empty, row 12 column 1 is 850.
sprSchER_Sheet1.Cells[12, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[1, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[2, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[3, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[4, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[5, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[6, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[7, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[8, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[9, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[10, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[11, 1].Value));
sprSchER_Sheet1.Cells[12, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[1, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[2, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[3, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[4, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[5, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[6, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[7, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[8, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[9, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[10, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[11, 2].Value));
// Column 3 of row 12 sums the row totals of rows 1–11. Each of those was just set to column 1 +
// column 2, so it equals the sum of the two row-12 figures beside it.
sprSchER_Sheet1.Cells[12, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[1, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[2, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[3, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[4, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[5, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[6, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[7, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[8, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[9, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[10, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[11, 3].Value));
// Second block: rows 14 to 21 each get their own column-3 total before the block total above them,
// in row 13, reads them back.
sprSchER_Sheet1.Cells[14, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[14, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[14, 2].Value));
sprSchER_Sheet1.Cells[15, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[15, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[15, 2].Value));
sprSchER_Sheet1.Cells[16, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[16, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[16, 2].Value));
sprSchER_Sheet1.Cells[17, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[17, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[17, 2].Value));
sprSchER_Sheet1.Cells[18, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[18, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[18, 2].Value));
sprSchER_Sheet1.Cells[19, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[19, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[19, 2].Value));
sprSchER_Sheet1.Cells[20, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[20, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[20, 2].Value));
sprSchER_Sheet1.Cells[21, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[21, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[21, 2].Value));
// Row 13 totals rows 14–21 per column. This total is subtracted from row 12 when the net figure in
// row 30 is formed.
sprSchER_Sheet1.Cells[13, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[14, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[15, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[16, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[17, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[18, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[19, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[20, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[21, 1].Value));
sprSchER_Sheet1.Cells[13, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[14, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[15, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[16, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[17, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[18, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[19, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[20, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[21, 2].Value));
sprSchER_Sheet1.Cells[13, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[14, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[15, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[16, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[17, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[18, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[19, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[20, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[21, 3].Value));
// Third block: rows 23 to 29 get row totals here, and row 22 then holds their per-column totals.
sprSchER_Sheet1.Cells[23, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[23, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[23, 2].Value));
sprSchER_Sheet1.Cells[24, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value));
sprSchER_Sheet1.Cells[25, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value));
sprSchER_Sheet1.Cells[26, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value));
sprSchER_Sheet1.Cells[27, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value));
sprSchER_Sheet1.Cells[28, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value));
sprSchER_Sheet1.Cells[29, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value));
sprSchER_Sheet1.Cells[22, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[23, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value));
sprSchER_Sheet1.Cells[22, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[23, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value));
sprSchER_Sheet1.Cells[22, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[23, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value));
// Net figure for column 1: row 12 minus row 13 minus each of rows 24 to 29 individually. Row 23
// and the row-22 total do not enter it. Example: row 12 = 10000, row 13 = 3000 and rows 24–29
// summing to 1500 give 5500.
sprSchER_Sheet1.Cells[30, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[12, 1].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[13, 1].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value));
			// The result is read back from the cell and replaced by 0 if negative, so row 30 never
			// stays below zero; for instance 2000 − 3000 = −1000 ends up as 0. The row-33 step
			// further down reads this floored value.
			if (Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[30, 1].Value) < 0) {
sprSchER_Sheet1.Cells[30, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			}
// Column 2 uses the same formula and the same floor at zero as column 1, on column-2 cells.
sprSchER_Sheet1.Cells[30, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[12, 2].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[13, 2].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value));
			if (Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[30, 2].Value) < 0) {
sprSchER_Sheet1.Cells[30, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			}
// Column 3 is computed from the column-3 totals, not from the floored column-1 and column-2
// results. After flooring it can therefore differ from their sum: column 1 at −100 (shown as 0)
// and column 2 at 500 give 400 here.
sprSchER_Sheet1.Cells[30, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[12, 3].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[13, 3].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value));
			if (Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[30, 3].Value) < 0) {
sprSchER_Sheet1.Cells[30, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			}
// Rows 31 and 32 get ordinary row totals. Both rows feed row 33, with row 31 subtracted and row 32
// added.
sprSchER_Sheet1.Cells[31, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[31, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[31, 2].Value));
sprSchER_Sheet1.Cells[32, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[32, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[32, 2].Value));
sprSchER_Sheet1.Cells[33, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[33, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[33, 2].Value));
// Row 33 column 1 = row 30 − row 31 + row 32, so it relies on row 30 having already been floored.
// With 5000, 2000 and 300 it is 3300.
sprSchER_Sheet1.Cells[33, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[30, 1].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[31, 1].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[32, 1].Value));
			// The floor is applied after the value is stored, so a negative result is written
			// first and then overwritten with the text 0.
			if (Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[33, 1].Value) < 0) {
sprSchER_Sheet1.Cells[33, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			}
// Same formula and floor for column 2, reading the floored row-30 column-2 value.
sprSchER_Sheet1.Cells[33, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[30, 2].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[31, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[32, 2].Value));
			if (Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[33, 2].Value) < 0) {
sprSchER_Sheet1.Cells[33, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			}
// Column 3 of row 33 applies the same formula to column 3 of rows 30–32, starting from the floored
// row-30 value, and is then floored at zero too.
sprSchER_Sheet1.Cells[33, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[30, 3].Value) - Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[31, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[32, 3].Value));
			if (Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[33, 3].Value) < 0) {
sprSchER_Sheet1.Cells[33, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			}
// The final column-3 figure goes to txtAmtApplied as the text of its Val result, so a floored
// result shows as 0 and an empty cell also yields 0.
txtAmtApplied.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchER_Sheet1.Cells[33, 3].Value));
// Difference between the column-3 totals of row 0 and row 1. Unlike every other line, it subtracts
// the raw cell values with Operators.SubtractObject instead of Val, so Visual Basic's late-bound
// conversion rules apply. Because row 1 is 85% of row 0 in each column, the result is about 15% of
// row 0's total: 3000 − 2550 = 450.
txtschA_A1AaDifference.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.SubtractObject(sprSchER_Sheet1.Cells[0, 3].Value, sprSchER_Sheet1.Cells[1, 3].Value));
// Called last, with null for both sender and event args, after every cell and both text boxes
// above are updated, so that handler runs against the recalculated values.
txtVolContribution_TextChanged(null, null);
		}
	}
}
