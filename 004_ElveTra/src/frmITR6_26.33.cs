/*
 * Sums numeric cells from several FarPoint Spread sheets into text-box totals. When Chkmanual is
 * checked, it also spreads those totals into the set-off grid sprCGSetOffLOsses_Sheet1.
 * btnSTCG4_Click hides pnlstcg4 and calls sprSTCG4_Change and then sprSTCG_Change directly, so
 * sprSTCG_Sheet1 cell [60,4] is rewritten before sprSTCG_Change runs. CalculateTotalCG reads that
 * same cell as its DTAA figure, so the value is only current after sprSTCG4_Change has run. In the
 * set-off grid, a negative total is written negated into row 0 and a non-negative total into
 * column 2 of its own row, so each pair holds at most one value.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_26 : Form
	{
		private void btnSTCG4_Click(object sender, EventArgs e)
		{
			this.pnlstcg4.Visible = false;
			// Passing null is harmless because sprSTCG4_Change never reads sender or e. Its write
			// to sprSTCG_Sheet1 [60,4] must come before sprSTCG_Change, which is why the two calls
			// are in this order.
			sprSTCG4_Change(RuntimeHelpers.GetObjectValue(null), null);
			sprSTCG_Change(RuntimeHelpers.GetObjectValue(null), null);
		}

		private void sprSTCG4_Advance(object sender, AdvanceEventArgs e)
		{
			// Adds one row when the advance is forward, so entry can continue on a fresh row.
			// Checked arithmetic makes an overflowing row count throw rather than wrap.
			if (e.AdvanceNext)
			{
				SheetView sheetView = sprSTCG4_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprSTCG4_Change(object sender, ChangeEventArgs e)
		{
			// Blanking the totals starts each sum at zero, because Val("") is 0.
			txtTotalAmtNotTaxUsDTAAStcg.Text = "";
			txtTotalAmtTaxUsDTAAStcg.Text = "";
			txtTotalDTA.Text = "";
			// With no non-empty rows, lastRow is -1 and the loop is skipped. The totals then stay
			// blank and cell [60,4] receives 0.
			int lastRow = checked(sprSTCG4_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= lastRow; i = checked(i + 1))
			{
				// Each cell goes through Val and the running sum is stored back as text. For
				// example, cells 100, "abc" and 50 give 100 + 0 + 50 = 150, because non-numeric
				// text parses as 0.
				txtTotalDTA.Text = Conversions.ToString(Conversion.Val(txtTotalDTA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				// Adds the same column-0 value as the line above, so this box ends equal to
				// txtTotalDTA.
				txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				// This is a binary, case-sensitive compare, so only the exact text "No" in column
				// 6 adds the row here; "no" or "NO" are skipped.
				if (Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "No", false) == 0)
				{
					txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtTaxUsDTAAStcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				}
			}
			// This is the cell that CalculateTotalCG later reads as stcgDtaa.
			sprSTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text);
		}

		private void CalculateTotalCG()
		{
			double stcgOther = 0.0;
			double stcgSpecialRate = 0.0;
			double stcgAppRate = 0.0;
			double stcgNormalRate = 0.0;
			double stcgDtaa = 0.0;
			double totalLtcg = 0.0;
			stcgSpecialRate = 0.0;
			double ltcgDtaa = 0.0;
			checked
			{
				// Sums row 12 from column 4 through the last non-empty column. If there are fewer
				// than five non-empty columns, the loop does not run.
				short lastColumn = (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
				for (short col = 4; col <= lastColumn; col = (short)(col + 1))
				{
					stcgNormalRate += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[12, col].Value));
				}
			}
			// Adds six fixed column-4 rows of sprSTCG_Sheet1 to the row-12 sum from the land
			// sheet.
			stcgNormalRate = stcgNormalRate + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[3, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[18, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[54, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[59, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[64, 4].Value));
			stcgSpecialRate = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[57, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[62, 4].Value));
			stcgAppRate = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[33, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[58, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[63, 4].Value));
			// Row 60, which holds the DTAA figure, is not part of this total.
			txtTotalCGSTCG.Text = Conversions.ToString(stcgNormalRate + stcgSpecialRate + stcgOther + stcgAppRate);
			if (Chkmanual.Checked)
			{
				// Clears all ten cells first so no value from an earlier run survives. Cells [0,3]
				// and [1,2] are cleared but never refilled by this method.
				sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
				// For example, stcgSpecialRate -2500 writes "2500" into [0,4] and leaves [2,2]
				// blank, while +2500 writes "2500" into [2,2] and leaves [0,4] blank.
				if (stcgSpecialRate < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(0.0 - stcgSpecialRate);
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(stcgSpecialRate);
				}
				if (stcgAppRate < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(0.0 - stcgAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(stcgAppRate);
				}
				if (stcgNormalRate < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(0.0 - stcgNormalRate);
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(stcgNormalRate);
				}
				// If sprSTCG4_Change has not run since the last edit, this reads the value written
				// by its previous run.
				stcgDtaa = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[60, 4].Value));
				if (stcgDtaa < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(0.0 - stcgDtaa);
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(stcgDtaa);
				}
				// A positive DTAA figure with a zero total wipes every cell just filled. For
				// example, normal -300 plus special +300 gives a total of 0, so with stcgDtaa 500
				// all ten cells end blank.
				if (stcgDtaa > 0.0 && Conversion.Val(txtTotalCGSTCG.Text) == 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
				}
			}
			// Adds txtTotalLTCGImmblPrprty to eleven fixed column-4 cells of sprLTCG_Sheet1. Row
			// 121 is not among them.
			totalLtcg = Conversion.Val(txtTotalLTCGImmblPrprty.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[26, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[51, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[69, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[87, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[104, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[112, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[117, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[119, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[122, 4].Value));
			txtTotalLTCG.Text = Conversions.ToString(totalLtcg);
			if (Chkmanual.Checked)
			{
				// Clears the LTCG half of the grid for the same reason as the STCG half above.
				// Cells [0,8], [0,10], [6,2] and [8,2] are not refilled.
				sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
				if (totalLtcg < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(0.0 - totalLtcg);
					sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(totalLtcg);
				}
				// Read separately from totalLtcg and split the same way as the STCG DTAA figure.
				ltcgDtaa = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[121, 4].Value));
				if (ltcgDtaa < 0.0)
				{
					// Unlike the other splits, this stores a numeric Value rather than text, so
					// readers of [0,11] and [9,2] see a double.
					sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = 0.0 - ltcgDtaa;
					sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = ltcgDtaa;
				}
				// Mirrors the STCG rule: a positive DTAA figure with a zero LTCG total clears the
				// whole LTCG part of the grid.
				if (ltcgDtaa > 0.0 && Conversion.Val(txtTotalLTCG.Text) == 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
				}
			}
		}
	}
}
