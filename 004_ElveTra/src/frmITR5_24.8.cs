/*
 * Event handlers and calculation helpers for a partial WinForms form built on FarPoint Spread
 * sheets. Typing in three loss text boxes recomputes the remaining losses on the current-year
 * set-off sheet. CGSetOff matches loss columns against gain rows on the capital-gain sheet, then
 * copies the gain column into the current-year sheet and its text boxes. Several sheets gain a row
 * when the user advances past their end, and mouse-down handlers record the clicked spread in
 * TPITRMod1.activeSpread. Changing the return type builds four file paths and either loads saved
 * JSON or offers a refill from computation, unless blnLoadFormITR is set.
 */
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Syncfusion.Pdf;
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;

namespace ElveTra
{
	public partial class frmITR5_24 : Form
	{
		/// <summary>
		/// For columns 2, 3 and 4, writes into row 15 the loss typed in the matching text box minus
		/// the value in row 14 of the same column. Conversion.Val turns empty or non-numeric text
		/// into 0, and the result is not clamped. For example, 1200 typed with 300 in row 14 gives
		/// 900, while an empty box with 500 in row 14 gives -500.
		/// </summary>
		private void SchLossRemCYLA()
		{
			sprCurrYearSetoff_Sheet1.Cells[15, 2].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(txtHPLoss.Text) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[14, 2].Value)));
			sprCurrYearSetoff_Sheet1.Cells[15, 3].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(txtBPLoss.Text) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[14, 3].Value)));
			sprCurrYearSetoff_Sheet1.Cells[15, 4].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(txtOSLoss.Text) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[14, 4].Value)));
		}

		/// <summary>
		/// Each of the three loss boxes reruns the whole calculation on every text change, so row
		/// 15 follows the typed values. An edit to row 14 alone does not trigger a rerun from these
		/// handlers.
		/// </summary>
		private void txtHPLoss_TextChanged(object sender, EventArgs e)
		{
			SchLossRemCYLA();
		}

		private void txtBPLoss_TextChanged(object sender, EventArgs e)
		{
			SchLossRemCYLA();
		}

		private void txtOSLoss_TextChanged(object sender, EventArgs e)
		{
			SchLossRemCYLA();
		}

		/// <summary>
		/// Conversion.Val reads only the leading number, so "150%" counts as 150. Clearing the box
		/// raises TextChanged again, but Val("") is 0, so the message does not repeat.
		/// </summary>
		private void mskShareAOP_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(mskShareAOP.Text) > 100.0)
			{
				MessageBox.Show("Percentage should be less than or equal to 100");
				mskShareAOP.Text = "";
			}
		}

		/// <summary>
		/// Reads loss amounts from row 0, columns 3 to 9, and gain amounts from column 10, rows 1
		/// to 7. Each positive loss column is then absorbed by gain rows in a fixed order, and the
		/// amount used is written to cell (gain row, loss column) while both the loss and the gain
		/// are reduced. Columns run in the order 4, 3, 5, 7, 8, 9, 6, so earlier columns use up
		/// gains before later ones see them. The reduced gains stay in locals and are never written
		/// back to the sheet.
		/// </summary>
		private void CGSetOff()
		{
			double gainSTCG15 = 0.0, gainSTCG30 = 0.0, gainSTCGAppRate = 0.0, gainSTCGDTAA = 0.0, gainLTCG15 = 0.0, gainLTCG20 = 0.0, gainLTCGDTAA = 0.0;
			double lossCol3 = 0.0, lossCol4 = 0.0, lossCol5 = 0.0, lossCol6 = 0.0, lossCol7 = 0.0, lossCol8 = 0.0, lossCol9 = 0.0;
			// Val gives 0 for an empty cell, so a loss column with no entry fails its "> 0" test
			// and is skipped entirely.
			lossCol3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value));
			lossCol4 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value));
			lossCol5 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value));
			lossCol6 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value));
			lossCol7 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value));
			lossCol8 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value));
			lossCol9 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value));
			// Blanks rows 1 to 7 in columns 3, 4, 5, 7 and 8 before the new set-off is written.
			// Columns 6 and 9 are not blanked, so values from an earlier run remain there when
			// their loss is now zero.
			int row = 1;
			do
			{
				sprCGSetOffLOsses_Sheet1.Cells[row, 3].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 4].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 5].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 7].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 8].Text = "";
				checked
				{
					row++;
				}
			}
			while (row <= 7);
			gainSTCG15 = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
			gainSTCG30 = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
			gainSTCGAppRate = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
			gainSTCGDTAA = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));
			gainLTCG15 = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
			gainLTCG20 = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
			gainLTCGDTAA = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
			// Column 4 is absorbed by gain rows 1, 3, 4, 6, 5 and 7, in that order, and row 2 is
			// never used. For example, a loss of 1000 against gains of 600 in row 1 and 700 in row
			// 3 writes 600 to [1,4], leaving 400. It then writes 400 to [3,4] and leaves 300 of
			// row 3's gain. Once the loss reaches 0, a later positive gain still passes "gain >=
			// loss", so 0 is written into its cell and the gain is left unchanged.
			if (lossCol4 > 0.0)
			{
				if (gainSTCG15 > 0.0)
				{
					if (gainSTCG15 >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = lossCol4;
						gainSTCG15 -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = gainSTCG15;
						lossCol4 -= gainSTCG15;
						gainSTCG15 = 0.0;
					}
				}
				if (gainSTCGAppRate > 0.0)
				{
					if (gainSTCGAppRate >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = lossCol4;
						gainSTCGAppRate -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = gainSTCGAppRate;
						lossCol4 -= gainSTCGAppRate;
						gainSTCGAppRate = 0.0;
					}
				}
				if (gainSTCGDTAA > 0.0)
				{
					if (gainSTCGDTAA >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = lossCol4;
						gainSTCGDTAA -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = gainSTCGDTAA;
						lossCol4 -= gainSTCGDTAA;
						gainSTCGDTAA = 0.0;
					}
				}
				if (gainLTCG20 > 0.0)
				{
					if (gainLTCG20 >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = lossCol4;
						gainLTCG20 -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = gainLTCG20;
						lossCol4 -= gainLTCG20;
						gainLTCG20 = 0.0;
					}
				}
				if (gainLTCG15 > 0.0)
				{
					if (gainLTCG15 >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = lossCol4;
						gainLTCG15 -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = gainLTCG15;
						lossCol4 -= gainLTCG15;
						gainLTCG15 = 0.0;
					}
				}
				if (gainLTCGDTAA > 0.0)
				{
					if (gainLTCGDTAA >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = lossCol4;
						gainLTCGDTAA -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = gainLTCGDTAA;
						lossCol4 -= gainLTCGDTAA;
						gainLTCGDTAA = 0.0;
					}
				}
			}
			// Column 3 is absorbed by rows 2, 3 and 4 without checking the remaining loss, so
			// these cells can receive 0. It then moves to rows 6, 5 and 7, but only while some
			// loss remains.
			if (lossCol3 > 0.0)
			{
				if (gainSTCG30 > 0.0)
				{
					if (gainSTCG30 >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = lossCol3;
						gainSTCG30 -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = gainSTCG30;
						lossCol3 -= gainSTCG30;
						gainSTCG30 = 0.0;
					}
				}
				if (gainSTCGAppRate > 0.0)
				{
					if (gainSTCGAppRate >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossCol3;
						gainSTCGAppRate -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = gainSTCGAppRate;
						lossCol3 -= gainSTCGAppRate;
						gainSTCGAppRate = 0.0;
					}
				}
				if (gainSTCGDTAA > 0.0)
				{
					if (gainSTCGDTAA >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = lossCol3;
						gainSTCGDTAA -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = gainSTCGDTAA;
						lossCol3 -= gainSTCGDTAA;
						gainSTCGDTAA = 0.0;
					}
				}
				// The "lossCol3 > 0" guard leaves these cells blank, as set by the clearing loop,
				// once the loss is used up. This differs from the zero that the unguarded steps
				// above write.
				if (lossCol3 > 0.0 && gainLTCG20 > 0.0)
				{
					if (gainLTCG20 >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossCol3;
						gainLTCG20 -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = gainLTCG20;
						lossCol3 -= gainLTCG20;
						gainLTCG20 = 0.0;
					}
				}
				if (lossCol3 > 0.0 && gainLTCG15 > 0.0)
				{
					if (gainLTCG15 >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossCol3;
						gainLTCG15 -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = gainLTCG15;
						lossCol3 -= gainLTCG15;
						gainLTCG15 = 0.0;
					}
				}
				if (lossCol3 > 0.0 && gainLTCGDTAA > 0.0)
				{
					if (gainLTCGDTAA >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = lossCol3;
						gainLTCGDTAA -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = gainLTCGDTAA;
						lossCol3 -= gainLTCGDTAA;
						gainLTCGDTAA = 0.0;
					}
				}
			}
			// Column 5 order is rows 6, 1, 5, 4, 7. Only the row 1 step lacks the remaining-loss
			// guard, so it can write 0 after row 6 has absorbed the whole loss.
			if (lossCol5 > 0.0)
			{
				if (lossCol5 > 0.0 && gainLTCG20 > 0.0)
				{
					if (gainLTCG20 >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCol5;
						gainLTCG20 -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = gainLTCG20;
						lossCol5 -= gainLTCG20;
						gainLTCG20 = 0.0;
					}
				}
				// Only this step has no remaining-loss guard. If row 6 already absorbed the whole
				// loss and gainSTCG15 is positive, 0 is written to [1,5].
				if (gainSTCG15 > 0.0)
				{
					if (gainSTCG15 >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCol5;
						gainSTCG15 -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = gainSTCG15;
						lossCol5 -= gainSTCG15;
						gainSTCG15 = 0.0;
					}
				}
				if (lossCol5 > 0.0 && gainLTCG15 > 0.0)
				{
					if (gainLTCG15 >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = lossCol5;
						gainLTCG15 -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = gainLTCG15;
						lossCol5 -= gainLTCG15;
						gainLTCG15 = 0.0;
					}
				}
				if (lossCol5 > 0.0 && gainSTCGDTAA > 0.0)
				{
					if (gainSTCGDTAA >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossCol5;
						gainSTCGDTAA -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = gainSTCGDTAA;
						lossCol5 -= gainSTCGDTAA;
						gainSTCGDTAA = 0.0;
					}
				}
				if (lossCol5 > 0.0 && gainLTCGDTAA > 0.0)
				{
					if (gainLTCGDTAA >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossCol5;
						gainLTCGDTAA -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = gainLTCGDTAA;
						lossCol5 -= gainLTCGDTAA;
						gainLTCGDTAA = 0.0;
					}
				}
			}
			// Column 7 uses rows 6 and then 7. When a gain is not positive, its cell is set to 0
			// explicitly instead of left blank. There is no remaining-loss guard, so the row 7
			// cell can also get 0 after row 6 covers the loss.
			if (lossCol7 > 0.0)
			{
				if (gainLTCG20 > 0.0)
				{
					if (gainLTCG20 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossCol7;
						gainLTCG20 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = gainLTCG20;
						lossCol7 -= gainLTCG20;
						gainLTCG20 = 0.0;
					}
				}
				else
				{
					// Zero is written here because column 7 was blanked at the start, so a
					// non-positive gain shows 0 rather than an empty cell.
					sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
				}
				if (gainLTCGDTAA > 0.0)
				{
					if (gainLTCGDTAA >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = lossCol7;
						gainLTCGDTAA -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = gainLTCGDTAA;
						lossCol7 -= gainLTCGDTAA;
						gainLTCGDTAA = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = 0;
				}
			}
			// Column 8 follows the column 7 pattern, using rows 5 and then 7, with an explicit 0
			// when a gain is not positive.
			if (lossCol8 > 0.0)
			{
				if (gainLTCG15 > 0.0)
				{
					if (gainLTCG15 >= lossCol8)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = lossCol8;
						gainLTCG15 -= lossCol8;
						lossCol8 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = gainLTCG15;
						lossCol8 -= gainLTCG15;
						gainLTCG15 = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
				}
				if (gainLTCGDTAA > 0.0)
				{
					if (gainLTCGDTAA >= lossCol8)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = lossCol8;
						gainLTCGDTAA -= lossCol8;
						lossCol8 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = gainLTCGDTAA;
						lossCol8 -= gainLTCGDTAA;
						gainLTCGDTAA = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
				}
			}
			// Column 9 uses rows 5 and then 6. Because this column is not cleared at the start,
			// these two cells are overwritten only when lossCol9 is positive.
			if (lossCol9 > 0.0)
			{
				if (gainLTCG15 > 0.0)
				{
					if (gainLTCG15 >= lossCol9)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = lossCol9;
						gainLTCG15 -= lossCol9;
						lossCol9 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = gainLTCG15;
						lossCol9 -= gainLTCG15;
						gainLTCG15 = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = 0;
				}
				if (gainLTCG20 > 0.0)
				{
					if (gainLTCG20 >= lossCol9)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = lossCol9;
						gainLTCG20 -= lossCol9;
						lossCol9 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = gainLTCG20;
						lossCol9 -= gainLTCG20;
						gainLTCG20 = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
				}
			}
			// Unlike the other blocks, none of the gains here is tested for being positive. Every
			// row (2, 1, 3, 6, 5, 7) therefore gets a value written. For example, a loss of 200
			// against gainSTCG30 = 0 writes 0 to [2,6] and carries 200 on to row 1.
			if (lossCol6 > 0.0)
			{
				if (gainSTCG30 >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = lossCol6;
					gainSTCG30 -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = gainSTCG30;
					lossCol6 -= gainSTCG30;
					gainSTCG30 = 0.0;
				}
				if (gainSTCG15 >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = lossCol6;
					gainSTCG15 -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = gainSTCG15;
					lossCol6 -= gainSTCG15;
					gainSTCG15 = 0.0;
				}
				if (gainSTCGAppRate >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = lossCol6;
					gainSTCGAppRate -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = gainSTCGAppRate;
					lossCol6 -= gainSTCGAppRate;
					gainSTCGAppRate = 0.0;
				}
				if (gainLTCG20 >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = lossCol6;
					gainLTCG20 -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = gainLTCG20;
					lossCol6 -= gainLTCG20;
					gainLTCG20 = 0.0;
				}
				if (gainLTCG15 >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = lossCol6;
					gainLTCG15 -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = gainLTCG15;
					lossCol6 -= gainLTCG15;
					gainLTCG15 = 0.0;
				}
				if (gainLTCGDTAA >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = lossCol6;
					gainLTCGDTAA -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = gainLTCGDTAA;
					lossCol6 -= gainLTCGDTAA;
					gainLTCGDTAA = 0.0;
				}
			}
			// The copied figures are the column 10 values as stored on the sheet, not the reduced
			// local gains. Val turns an empty cell into 0, so each text box shows "0" instead of
			// staying blank.
			sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value)));
			txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value)));
			sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value)));
			txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value)));
			sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value)));
			txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value)));
			sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value)));
			txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value)));
			sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value)));
			txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value)));
			sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value)));
			txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value)));
			sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)));
			txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)));
		}

		/// <summary>
		/// Spread raises Advance when keyboard navigation moves past the sheet's edge. On a forward
		/// advance, one row is appended so entry can continue.
		/// </summary>
		private void sprDeduct9_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheet = sprDeduct9_Sheet1;
				SheetView sheetView = sheet;
				sheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		/// <summary>
		/// Tab index 30 runs CheckXMLFileForValidation(0) and returns early, so SetSpreadWidth is
		/// not called for that tab. Every other index is passed to SetSpreadWidth as a short.
		/// </summary>
		private void TabControl1_Click(object sender, EventArgs e)
		{
			if (TabControl1.SelectedIndex == 30)
			{
				CheckXMLFileForValidation(0);
				return;
			}
			checked
			{
				SetSpreadWidth((short)TabControl1.SelectedIndex);
			}
		}

		/// <summary>
		/// Owner-draw handler for tab headers. The selected tab is drawn bold in navy, left-aligned
		/// and vertically centred within its bounds. Other tabs are drawn in black using the form's
		/// Font at Left + 6, with y centred from a height measured with the tab control's font. For
		/// example, top 2, height 20 and a measured height of 14 give y = 2 + 3 = 5.
		/// </summary>
		private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
		{
			TabControl tabControl = (TabControl)sender;
			Graphics graphics = e.Graphics;
			string text = tabControl.TabPages[e.Index].Text;
			SizeF sizeF = graphics.MeasureString(text, tabControl.Font);
			checked
			{
				int x = e.Bounds.Left + 6;
				int y = (int)Math.Round((float)(e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2f));
				if (tabControl.SelectedIndex == e.Index)
				{
					StringFormat stringFormat = new StringFormat();
					stringFormat.Alignment = StringAlignment.Near;
					stringFormat.LineAlignment = StringAlignment.Center;
					Font font = new Font(TabControl1.Font, FontStyle.Bold);
					e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, font, Brushes.Navy, e.Bounds, new StringFormat(stringFormat));
				}
				else
				{
					graphics.DrawString(text, Font, Brushes.Black, x, y);
				}
			}
		}

		[MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Builds the base path "<DBPath>\ITR\ITR-5 <assessee no> <strAY>" and three variants
			// ending in R, T and D. These are assigned even when blnLoadFormITR suppresses the
			// rest of the handler.
			streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
			streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			if (!blnLoadFormITR)
			{
				// FileSystem.Dir returns "" when no file matches, so a non-empty result means the
				// saved file exists. FillITRDetails("") runs before the import, and ClearForm runs
				// before the computation fill, so the new data is loaded into a reset form. After
				// any of the three outcomes, the return code and the acknowledgement number and
				// date are set.
				if (Operators.CompareString(cboReturnType.Text, "Revised", TextCompare: false) == 0)
				{
					if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised), "", TextCompare: false) != 0)
					{
						FillITRDetails("");
						ImportFromJson(streReturnFileRevised);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					cboReturnCode.Text = "17-Revised Return-139(5)";
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else if (Operators.CompareString(cboReturnType.Text, "Rectification", TextCompare: false) == 0)
				{
					// If the T file exists, the handler returns straight after the import. In that
					// case, unlike the other branches, txtReceiptNo and mskRetDate are not set
					// from strAckNo and strAckDate.
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					txtOrgName.Focus();
					if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation), "", TextCompare: false) != 0)
					{
						FillITRDetails("");
						ImportFromJson(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Blue;
						return;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", TextCompare: false) == 0)
				{
					if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective), "", TextCompare: false) != 0)
					{
						FillITRDetails("");
						ImportFromJson(streReturnFileDefective);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else if (Operators.CompareString(FileSystem.Dir(streReturnFile), "", TextCompare: false) != 0)
				{
					ImportFromJson(streReturnFile);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else
				{
					lblFillFrom.Text = "Fill from Computation";
					lblFillFrom.ForeColor = Color.Blue;
				}
			}
		}

		/// <summary>
		/// Shared code that acts on TPITRMod1.activeSpread will target this spread after it is
		/// clicked.
		/// </summary>
		private void sprOS2_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOS2;
		}

		/// <summary>
		/// Recomputes the total from scratch on each change. It resets to 0 and adds column 10 for
		/// rows 0 to NonEmptyRowCount - 1, parsing the running text back with Val each time. If
		/// NonEmptyRowCount is 0, the loop never runs and the total stays 0.
		/// </summary>
		private void sprMemberInfo_Change(object sender, ChangeEventArgs e)
		{
			checked
			{
				txtTotalRenumeration.Text = Conversions.ToString(0);
				int num = sprMemberInfo_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= num; i++)
				{
					txtTotalRenumeration.Text = Conversions.ToString(Conversion.Val(txtTotalRenumeration.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprMemberInfo_Sheet1.Cells[i, 10].Value)));
				}
			}
		}

		/// <summary>
		/// When the chosen text contains "|", it is split on "|". The third part is trimmed into
		/// column 0 and the second part is trimmed into column 1. For example, "A | B | C" gives
		/// column 0 "C" and column 1 "B". Text must contain at least two separators, or indexing
		/// [2] throws IndexOutOfRangeException.
		/// </summary>
		private void sprBusinessActivity_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
			if (text.Contains("|"))
			{
				sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "|")[2]);
				sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "|")[1]);
			}
		}

		private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprBusinessActivity;
		}

		/// <summary>
		/// On a forward advance past the edge, one row is appended, matching the other Advance
		/// handlers.
		/// </summary>
		private void sprGoodsTraded_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheet = sprGoodsTraded_Sheet1;
				SheetView sheetView = sheet;
				sheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void sprGoodsTraded_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprGoodsTraded;
		}

		/// <summary>
		/// On a forward advance past the edge, one row is appended. The checked addition throws
		/// OverflowException rather than wrapping if RowCount is already int.MaxValue.
		/// </summary>
		private void sprRawmaterial_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheet = sprRawmaterial_Sheet1;
				SheetView sheetView = sheet;
				sheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}
	}
}
