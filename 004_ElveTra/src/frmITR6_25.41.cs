/*
 * Keeps summary text boxes and a set-off grid in step with figures typed into FarPoint Spread
 * sheets on this form. sprSTCG4_Change totals column 0 of sprSTCG4 into three text boxes and
 * copies one of those totals into sprSTCG cell (60, 4). btnSTCG4_Click hides pnlstcg4 and runs
 * that recalculation before sprSTCG_Change. CalculateTotalCG reads fixed cells of sprSTCGLand,
 * sprSTCG and sprLTCG and writes two grand totals. When Chkmanual is checked, it also spreads each
 * subtotal into sprCGSetOffLOsses, putting it in row 0 when negative and in column 2 when not.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_25 : global::System.Windows.Forms.Form
	{
		private void btnSTCG4_Click(object sender, System.EventArgs e)
		{
			pnlstcg4.Visible = false;
			// This runs first so that sprSTCG cell (60, 4) already holds the new total when
			// sprSTCG_Change is called next. Null arguments are enough because sprSTCG4_Change
			// uses neither of them.
			sprSTCG4_Change(null, null);
			sprSTCG_Change(null, null);
		}

		/// <summary>
		/// Appends one row each time the event reports forward movement (AdvanceNext), so entry can
		/// continue below the current last row.
		/// </summary>
		private void sprSTCG4_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSTCG4_Sheet1.RowCount = sprSTCG4_Sheet1.RowCount + 1;
			}
		}

		private void sprSTCG4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int i = 0;
			// The totals build up inside these text boxes, so they are blanked first; otherwise
			// each change would add onto the previous totals.
			txtTotalAmtNotTaxUsDTAAStcg.Text = "";
			txtTotalAmtTaxUsDTAAStcg.Text = "";
			txtTotalDTA.Text = "";


			// Covers rows 0 to NonEmptyRowCount - 1. Example: column 0 holds 100 with "Yes" in
			// column 6 and 50 with "No"; txtTotalDTA and txtTotalAmtNotTaxUsDTAAStcg both end at
			// 150, and txtTotalAmtTaxUsDTAAStcg ends at 50.
			for (i = 0; i <= sprSTCG4_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtTotalDTA.Text = Conversions.ToString(Conversion.Val(txtTotalDTA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				// With textCompare false this is a binary, case-sensitive comparison, so only the
				// exact text "No" matches; "no" or "NO" does not.
				if (Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "No", false) == 0)
				{
					txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtTaxUsDTAAStcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				}
			}
			// CalculateTotalCG reads this cell back as totLoss, so it must be refreshed before
			// that method runs.
			sprSTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text);
		}

		/// <summary>
		/// Builds four subtotals from fixed sprSTCG cells and three from fixed sprLTCG cells, and
		/// writes their sums to txtTotalCGSTCG and txtTotalLTCG. In manual mode each subtotal is
		/// placed in sprCGSetOffLOsses by its sign. Conversion.Val reads only a leading number, so
		/// a blank or non-numeric cell adds zero.
		/// </summary>
		private void CalculateTotalCG()
		{
			int i = 0;
			double totCyLoss = 0;
			double totPyLoss = 0;
			double stcgAmt = 0;
			double ltcgAmt = 0;
			double totOtherLand = 0;
			double ltcgIndex = 0;
			double ltcgNonIndex = 0;
			double totLpp = 0;
			double totLoss = 0;

			stcgAmt = 0;
			ltcgAmt = 0;
			totOtherLand = 0;
			totOtherLand = 0;
			// Sums row 12 of sprSTCGLand from column 4 up to the last non-empty column. Columns 0
			// to 3 are never added.
			for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
			{
				totOtherLand = totOtherLand + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[12, i].Value));
			}
			stcgAmt = totOtherLand + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[3, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[18, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[54, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[59, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[64, 4].Value));
			ltcgIndex = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[17, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[57, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[62, 4].Value));
			ltcgNonIndex = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[16, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[56, 4].Value));

			totLpp = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[33, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[58, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[63, 4].Value));
			// The sprSTCG cell (60, 4) total is left out of this sum and is handled on its own as
			// totLoss below.
			txtTotalCGSTCG.Text = Conversions.ToString(stcgAmt + ltcgIndex + ltcgNonIndex + totLpp);

			// The cells for this half are cleared first, so a value placed by an earlier run
			// cannot remain after its sign changes.
			if (Chkmanual.Checked == true)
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
				// Each subtotal goes to exactly one of its two cells. Example: ltcgNonIndex = -300
				// puts "300" in (0, 3) and leaves (1, 2) blank. A value of 0 counts as
				// non-negative, so "0" is written to the column 2 cell.
				if (ltcgNonIndex < 0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-ltcgNonIndex);
					sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ltcgNonIndex);
				}
				if (ltcgIndex < 0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-ltcgIndex);
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ltcgIndex);
				}
				if (totLpp < 0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-totLpp);
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(totLpp);
				}
				if (stcgAmt < 0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-stcgAmt);
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(stcgAmt);
				}
				// Mapping: ltcgNonIndex goes to column 3 or row 1, ltcgIndex to 4 or 2, totLpp to
				// 5 or 3, stcgAmt to 6 or 4, and totLoss to 7 or 5.
				totLoss = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[60, 4].Value));
				if (totLoss < 0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-totLoss);
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(totLoss);
				}

				// Here == binds tighter than &, so this is (totLoss > 0) & (total == 0), and both
				// sides are evaluated. Example: cell (60, 4) = 150 while every other subtotal sums
				// to 0, so all ten cells of this half are blanked again.
				if ((totLoss > 0) & Conversion.Val(txtTotalCGSTCG.Text) == 0)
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

			// Eight sprLTCG cells from column 4 go into totPyLoss. totCyLoss and ltcgAmt also draw
			// on column 5 cells and on txtTotLTCGAF23July and txtTotLTCGBF23July respectively.
			totPyLoss = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[48, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[53, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[70, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[72, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[88, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[116, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[118, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[123, 4].Value));
			totCyLoss = Conversion.Val(txtTotLTCGAF23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[26, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[49, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[54, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[71, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[89, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[104, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[114, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[117, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[119, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[124, 4].Value));
			ltcgAmt = Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[26, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[52, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[104, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[113, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[120, 4].Value));
			txtTotalLTCG.Text = Conversions.ToString(totPyLoss + totCyLoss + ltcgAmt);

			// This mirrors the first manual block for columns 8 to 11 and rows 6 to 9. totPyLoss
			// goes to column 8 or row 6, totCyLoss to 9 or 7, ltcgAmt to 10 or 8, and the sprLTCG
			// (121, 4) total to 11 or 9.
			if (Chkmanual.Checked == true)
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";

				if (totPyLoss < 0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-totPyLoss);
					sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(totPyLoss);
				}
				if (totCyLoss < 0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(-totCyLoss);
					sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(totCyLoss);
				}
				if (ltcgAmt < 0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(-ltcgAmt);
					sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(ltcgAmt);
				}
				// Unlike the other set-off cells, the two cells for this total receive a numeric
				// Value rather than a Text string. Its blank case still clears through Text.
				totLoss = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[121, 4].Value));
				if (totLoss < 0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = -totLoss;
					sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = totLoss;
				}

				// Same check as the first half, with txtTotalLTCG as the total: a positive (121,
				// 4) total alongside a zero txtTotalLTCG blanks all eight cells of this half.
				if ((totLoss > 0) & Conversion.Val(txtTotalLTCG.Text) == 0)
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
