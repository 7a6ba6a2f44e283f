/*
 * Works out short-term and long-term capital-gain totals from fixed cells of several Spread sheets
 * and, in manual mode, places their partial sums into the set-off-losses grid. The short-term side
 * adds one row of a land sheet to chosen cells of the short-term sheet. The long-term side does
 * the same with its own land sheet, the long-term sheet and two text boxes. Each grand total goes
 * to a text box. With the manual box ticked, each partial sum goes to column 2 of its own row if
 * it is zero or more, or its magnitude goes to a column of row 0 if it is negative. Every read
 * goes through Conversion.Val, so text that does not begin with a number counts as zero.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using ElveTra.My;

namespace ElveTra;

public partial class frmITR3U_25 : Form
{
	/// <summary>
	/// Working values live only in locals. The short-term part must run before the long-term part
	/// here, because each manual block tests the total text box written just before it. Calling it
	/// again rebuilds the grid cells from the current sheet values.
	/// </summary>
	private void CalculateTotalCG()
	{
		double num;
		double num2;
		checked
		{
			double num3;
			double num5;
			double num6 = (num5 = 0.0);
			double num8;
			double num9 = (num8 = num5);
			num8 = (num5 = (num3 = 0.0));
			double num10 = num5;
			double num11 = num5;
			num3 = (num5 = num8);
			double num12 = num5;
			double num16 = default(double);
			// Adds row 12 of the short-term land sheet from column 4 up to the last non-empty
			// column. Inside the checked block, casting a column count above the short range
			// throws OverflowException. If the count is 4 or less, the loop adds nothing.
			for (short num13 = (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1), num17 = 4; num17 <= num13; num17 = (short)unchecked(num17 + 1))
			{
				num16 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[12, (int)num17].Value));
			}
			// The grand short-term total is the land sum plus eleven fixed cells, minus cell
			// [60,4]. For example, a land sum of 1000, cell [3,4] = 500, cell [60,4] = 200 and all
			// other cells empty display 1300.
			txtTotalCGSTCG.Text = Conversions.ToString(num16 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[3, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[18, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[33, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[54, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[55, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[60, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[61, 4].Value)));
			// This partial sum and the ones below are subsets of the same cells, used only by the
			// manual set-off block. Cells [13,5] and [13,4] feed separate buckets.
			num11 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[17, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[57, 4].Value));
			num10 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[16, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[56, 4].Value));
			num6 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[33, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[58, 4].Value));
			// num16 is widened in place from the land sum to the land sum plus five cells, and
			// num9 gets the same value.
			num9 = (num16 = num16 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[3, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[18, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[54, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[59, 4].Value)));
			// Outside manual mode, the set-off grid is left as it is and only the total box
			// changes.
			if (ChkManual.Checked)
			{
				// Clears every target cell first, so an amount from an earlier run cannot stay in
				// a cell this run leaves alone.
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
				// Each bucket fills exactly one of its two cells. For example, num10 = -4000 puts
				// "4000" in [0,3] and empties [1,2], while num10 = 2500 puts "2500" in [1,2]. A
				// bucket of zero still writes "0" to column 2.
				if (num10 < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(0.0 - num10);
					sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(num10);
				}
				if (num11 < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(0.0 - num11);
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(num11);
				}
				if (num6 < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(0.0 - num6);
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(num6);
				}
				if (num16 < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(0.0 - num16);
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(num16);
				}
				// Cell [60,4] is the amount subtracted in the grand total above; its sign picks
				// between [0,7] and [5,2].
				double num18 = (num12 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[60, 4].Value)));
				if (num18 < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(0.0 - num18);
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(num12);
				}
				// If cell [60,4] is positive while the short-term total just written reads as
				// zero, every short-term set-off cell is blanked again. For example, a land sum of
				// 300 with [60,4] = 300 gives a total of 0, so all ten cells end empty.
				if (num12 > 0.0 & Conversion.Val(txtTotalCGSTCG.Text) == 0.0)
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
			// num is reset to zero, so the long-term land sum starts clean.
			num = 0.0;
			// Adds row 15 of the long-term land sheet from column 4 to the sheet's full column
			// count, not just its non-empty columns. The same checked short cast applies.
			for (short num19 = (short)(sprLTCGLand_Sheet1.ColumnCount - 1), num20 = 4; num20 <= num19; num20 = (short)unchecked(num20 + 1))
			{
				num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[15, (int)num20].Value));
			}
			// The grand long-term total is the land sum plus sixteen fixed cells, minus cell
			// [163,4]. Cells [5,4], [5,5], [150,4] and [150,5] are also split between num2 and
			// num3 below.
			txtTotalLTCG.Text = Conversions.ToString(num + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[29, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[46, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[67, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[79, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[98, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[120, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[130, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[150, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[150, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[156, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[157, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[163, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[164, 4].Value)));
			// num5 and num8 hold the same bucket, and num5 is the one tested below.
			num5 = (num8 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[68, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[81, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[99, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[101, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[121, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[131, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[158, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[160, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[165, 4].Value)));
			// This bucket starts from the number in txtTotalAfter23July, so that box must be
			// filled before this method runs.
			num3 = Conversion.Val(txtTotalAfter23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[31, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[48, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[69, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[82, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[100, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[122, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[132, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[150, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[155, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[159, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[161, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[166, 4].Value));
			// Likewise, this bucket starts from txtTotalBefore23July.
			num2 = Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[30, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[80, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[150, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[152, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[154, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[162, 4].Value));
			if (ChkManual.Checked)
			{
				// Clears the long-term target cells, row 0 columns 8 to 11 and column 2 rows 6 to
				// 9, for the same reason as the short-term clear.
				sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
				// Same sign rule as the short-term buckets. A negative num5 such as -700 puts
				// "700" in [0,8].
				if (num5 < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(0.0 - num5);
					sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(num5);
				}
				if (num3 < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(0.0 - num3);
					sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(num3);
				}
				if (num2 < 0.0)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(0.0 - num2);
					sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(num2);
				}
				// num9 is overwritten here with cell [163,4], the amount subtracted in the
				// long-term total. Its earlier short-term value is not read after this point.
				double num21 = (num9 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[163, 4].Value)));
				if (num21 < 0.0)
				{
					// These two cells get a numeric Value rather than Text, unlike the other
					// set-off cells.
					sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = 0.0 - num21;
					sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = num9;
				}
				// Mirrors the short-term rule: a positive [163,4] with a long-term total of zero
				// blanks all eight long-term set-off cells.
				if (num9 > 0.0 & Conversion.Val(txtTotalLTCG.Text) == 0.0)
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
