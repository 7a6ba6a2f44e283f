/*
 * Event handlers for a tax-return form keep totals in step across text boxes and several FarPoint
 * Spread grids. The salary flow runs from the detail grids sprsal171, sprSal172 and sprSal173,
 * which roll their amounts into columns 2, 4 and 6 of the salary grid and then call
 * sprSalary_Change. The capital-gains flow runs from btnLTCG1_Click, which sums deduction rows
 * into row 14 of sprLTCGLand, into sprLTCGLand_Change, which recomputes that grid column by column
 * and calls CalculateTotalCG unless blnLoadFormITR is set. Other handlers show or hide pop-up
 * group boxes, append grid rows, and record the active grid in TPITRMod1.activeSpread.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.CSharp;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2U_25 : Form
	{
		/// <summary>
		/// Called when the cursor moves past a cell; when AdvanceNext is true the grid gains one
		/// row, so tabbing forward off the end keeps extending it.
		/// </summary>
		private void sprDirector_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// ADD Numbers of Partners WORK only when the last tab of  Row reached
			if (e.AdvanceNext == true)
			{
				// RowCount + 1.0 is a double and Convert.ToInt32 turns it back into an int, so 5
				// rows become 6.
				sprDirector_Sheet1.RowCount = Convert.ToInt32(sprDirector_Sheet1.RowCount + 1.0);
			}
		}

		private void btnCGBuyer_Click(object sender, EventArgs e)
		{
			grbLTCGBuyer.Visible = false;
		}

		private void txtNetSalary_TextChanged(object sender, EventArgs e)
		{
			// Conversion.Val reads blank or non-numeric text as 0, so an empty deduction box
			// leaves salary income equal to net salary.
			txtSalaryIncome.Text = Conversions.ToString(Conversion.Val(txtNetSalary.Text) - Conversion.Val(txtDeductionUS16.Text));
		}

		private void txtTotalGrossSalary_TextChanged(object sender, EventArgs e)
		{
			// Assigning Text here raises TextChanged on txtNetSalary, so the value feeds on into
			// salary income; for example 500000 gross less 20000 allowances and 0 relief gives
			// 480000.
			txtNetSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) - Conversion.Val(txtTotalOtherAllowance.Text) - Conversion.Val(txtIncreliefus89A.Text));
		}

		private void txtSal16ia_TextChanged(object sender, EventArgs e)
		{
			
			// The three boxes are summed; any blank one counts as 0.
			txtDeductionUS16.Text = Conversions.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(txtSal16ii.Text) + Conversion.Val(txtSal16iii.Text));
		}

		private void sprSalary_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Only columns 3, 5, 7 and 9 react; any other button column does nothing.
			switch (e.Column)
			{
				case 3:
					{
						// The three detail boxes share one location and size, so each opens in the
						// same place over the grid.
						grbSal171.Visible = true;
						grbSal171.Location = new Point(3, 344);
						grbSal171.Size = new Size(724, 181);
						break;
					}

				case 5:
					{
						grbSal172.Visible = true;
						grbSal172.Location = new Point(3, 344);
						grbSal172.Size = new Size(724, 181);
						break;
					}

				case 7:
					{
						grbSal173.Visible = true;
						grbSal173.Location = new Point(3, 344);
						grbSal173.Size = new Size(724, 181);
						break;
					}

				case 9:
					{
						// The shared details box is moved onto TabPage4, and its tag is set before
						// ITRDetailsSheet is called.
						TabPage4.Controls.Add(grbITRDetails);
						grbITRDetails.BringToFront();
						grbITRDetails.Visible = true;
						ITRDetailsTag = "Sal_89A";
						ITRDetailsSheet();
						break;
					}
			}
		}

		private void sprsal171_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Column 2 is cleared first so the loop below rebuilds the totals from scratch instead
			// of adding to old ones.
			for (var i = 0; i <= sprSalary_Sheet1.NonEmptyRowCount - 1; i++)
				sprSalary_Sheet1.Cells[i, 2].Value = 0;

			for (var i = 0; i <= sprsal171_Sheet1.NonEmptyRowCount - 1; i++)
			{
				// Column 0 of a detail row holds a 1-based salary row number; a serial of 1 maps
				// to row 0, and a blank or 0 serial gives -1 and is skipped by the test below. For
				// example, rows (1, 1000), (1, 500) and (2, 200) leave 1500 in row 0 and 200 in
				// row 1.
				var j = Convert.ToInt16(Math.Round(Conversion.Val(sprsal171_Sheet1.Cells[i, 0].Value) - 1.0));
				if ((j >= 0))
				{
					sprSalary_Sheet1.Cells[j, 2].Value = Conversion.Val(sprSalary_Sheet1.Cells[j, 2].Value) + Conversion.Val(sprsal171_Sheet1.Cells[i, 2].Value);
				}
			}

			// Passing null arguments recalculates the salary grid from the new column values.
			sprSalary_Change(null, null);
		}

		private void sprsal172_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{

			for (var i = 0; i <= sprSalary_Sheet1.NonEmptyRowCount - 1; i++)
				sprSalary_Sheet1.Cells[i, 4].Value = 0;

			for (var i = 0; i <= sprSal172_Sheet1.NonEmptyRowCount - 1; i++)
			{
				int j;
				// Unlike the section 171 handler, a serial of 0, a blank, or one above the salary
				// grid's non-empty row count is not skipped but is added to row 0; with 3 salary
				// rows, a serial of 7 lands in row 0.
				if (Conversion.Val(sprSal172_Sheet1.Cells[i, 0].Value) == 0.0 | Conversion.Val(sprSal172_Sheet1.Cells[i, 0].Value) > sprSalary_Sheet1.NonEmptyRowCount)
				{
					j = 0;
				}
				else
				{
					j = Convert.ToInt32(Math.Round(Conversion.Val(sprSal172_Sheet1.Cells[i, 0].Value) - 1.0));
				}

				sprSalary_Sheet1.Cells[j, 4].Value = Conversion.Val(sprSalary_Sheet1.Cells[j, 4].Value) + Conversion.Val(sprSal172_Sheet1.Cells[i, 2].Value);
			}

			sprSalary_Change(null, null);
		}

		private void sprsal173_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{

			// Same rule as sprsal172_Change, but for salary column 6 fed from sprSal173.
			for (var i = 0; i <= sprSalary_Sheet1.NonEmptyRowCount - 1; i++)
				sprSalary_Sheet1.Cells[i, 6].Value = 0;

			for (var i = 0; i <= sprSal173_Sheet1.NonEmptyRowCount - 1; i++)
			{
				int j;
				if (Conversion.Val(sprSal173_Sheet1.Cells[i, 0].Value) == 0.0 | Conversion.Val(sprSal173_Sheet1.Cells[i, 0].Value) > sprSalary_Sheet1.NonEmptyRowCount)
				{
					j = 0;
				}
				else
				{
					j = Convert.ToInt32(Math.Round(Conversion.Val(sprSal173_Sheet1.Cells[i, 0].Value) - 1.0));
				}

				sprSalary_Sheet1.Cells[j, 6].Value = Conversion.Val(sprSalary_Sheet1.Cells[j, 6].Value) + Conversion.Val(sprSal173_Sheet1.Cells[i, 2].Value);
			}

			sprSalary_Change(null, null);
		}

		private void btnSal171_Click(object sender, EventArgs e)
		{
			// Each close button hides all three detail boxes and then reruns its own roll-up, so
			// the salary grid reflects the detail grid even when no cell Change event fired.
			grbSal171.Visible = false;
			grbSal172.Visible = false;
			grbSal173.Visible = false;
			sprsal171_Change(null, null);
		}

		private void btnSal172_Click(object sender, EventArgs e)
		{
			grbSal171.Visible = false;
			grbSal172.Visible = false;
			grbSal173.Visible = false;
			sprsal172_Change(null, null);
		}

		private void btnSal173_Click(object sender, EventArgs e)
		{
			grbSal171.Visible = false;
			grbSal172.Visible = false;
			grbSal173.Visible = false;
			sprsal173_Change(null, null);
		}

		private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Only the button in row 13 opens the short-term buyer box.
			if (e.Row == 13)
			{
				grbSTCGBuyer.BringToFront();
				grbSTCGBuyer.Visible = true;
				grbSTCGBuyer.Location = new Point(99, 94);
				grbSTCGBuyer.Size = new Size(945, 144);
			}
		}

		private void btnSTCGLand_Click(object sender, EventArgs e)
		{
			grbSTCGBuyer.Visible = false;
		}

		private void sprLTCGDeduct1_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// ADD Numbers of Partners WORK only when the last tab of  Row reached
			if (e.AdvanceNext == true)
			{
				sprLTCGDeduct1_Sheet1.RowCount = Convert.ToInt32(sprLTCGDeduct1_Sheet1.RowCount + 1.0);

			}
		}

		private void btnLTCG1_Click(object sender, EventArgs e)
		{

			// The loop runs over columns 4 through the last column of sprLTCGLand, and each column
			// gets its own new button cell type.
			for (short K = Convert.ToInt16(sprLTCGLand_Sheet1.ColumnCount - 1), i = 4; i <= K; i++)
			{
				var ClBtn = new FarPoint.Win.Spread.CellType.ButtonCellType();
				double ClSum = 0;

				for (short j = Convert.ToInt16(sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1), Sno = 0; Sno <= j; Sno++)
				{
					// A deduction row belongs to column i when its column 0 equals i - 3, so
					// serial 1 feeds column 4 and serial 2 feeds column 5.
					if (Operators.ConditionalCompareObjectEqual(sprLTCGDeduct1_Sheet1.Cells[Sno, 0].Value, i - 3, false))
					{
						ClSum += Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[Sno, 2].Value);
					}
				}

				// A zero sum shows the caption "Details" with value 0; otherwise the caption and
				// the value are both the sum, for example 100000.
				if (ClSum == 0)
				{
					ClBtn.Text = "Details";

					sprLTCGLand_Sheet1.Cells[14, i].CellType = ClBtn;
					sprLTCGLand_Sheet1.Cells[14, i].Value = 0;
				}
				else
				{
					ClBtn.Text = Conversions.ToString(ClSum);
					
					sprLTCGLand_Sheet1.Cells[14, i].CellType = ClBtn;
					sprLTCGLand_Sheet1.Cells[14, i].Value = ClSum;
				}
			}

			pnlLTCG1.Visible = false;
			// The panel is hidden, and then the grid is recalculated so the new row 14 amounts
			// flow into rows 15 and 16.
			sprLTCGLand_Change(null, null);
		}

		private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Row 14 opens the deduction panel, row 21 the buyer box, and row 8 the shared details
			// box, whose tag comes from the Tag of column 3 in the clicked row.
			if (e.Row == 14)
			{
				pnlLTCG1.Visible = true;
				pnlLTCG1.BringToFront();
				pnlLTCG1.Location = new Point(99, 94);
				pnlLTCG1.Size = new Size(400, 100);
			}
			else if (e.Row == 21)
			{
				grbLTCGBuyer.Visible = true;
				grbLTCGBuyer.BringToFront();
				grbLTCGBuyer.Location = new Point(99, 94);
				grbLTCGBuyer.Size = new Size(927, 144);
			}
			else if (e.Row == 8)
			{
				TabPage15.Controls.Add(grbITRDetails);
				grbITRDetails.BringToFront();
				grbITRDetails.Visible = true;
				ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
				ITRDetailsSheet();
			}
		}

		private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// ADD Numbers of Partners WORK only when the last tab of  Row reached
			if (e.AdvanceNext == true)
			{
				sprOSSI_Sheet1.RowCount = Convert.ToInt32(sprOSSI_Sheet1.RowCount + 1.0);
			}
		}

		private void sprsal171_MouseDown(object sender, MouseEventArgs e)
		{
			// Each MouseDown handler records the clicked grid in the shared TPITRMod1.activeSpread
			// field.
			TPITRMod1.activeSpread = sprsal171;
		}

		private void sprsal172_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSal172;

		}

		private void sprsal173_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSal173;
		}

		private void sprsal171_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// ADD Numbers of Partners WORK only when the last tab of  Row reached
			if (e.AdvanceNext == true)
			{
				sprsal171_Sheet1.RowCount = Convert.ToInt32(sprsal171_Sheet1.RowCount + 1.0);
			}
		}

		private void sprsal172_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// ADD Numbers of Partners WORK only when the last tab of  Row reached
			if (e.AdvanceNext == true)
			{
				sprSal172_Sheet1.RowCount = Convert.ToInt32(sprSal172_Sheet1.RowCount + 1.0);
			}
		}

		private void sprsal173_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// ADD Numbers of Partners WORK only when the last tab of  Row reached
			if (e.AdvanceNext == true)
			{
				sprSal173_Sheet1.RowCount = Convert.ToInt32(sprSal173_Sheet1.RowCount + 1.0);
			}
		}

		private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Each edit in a row sets column 9 to the sum of columns 7 and 8 for that row.
			spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
		}

		private void sprUnlisted_Enter(object sender, EventArgs e)
		{
			// Entering the grid calls MaximiseSpread, and leaving it calls MinimisedSprad.
			TPITRMod1.MaximiseSpread(sprUnlisted);
		}

		private void sprUnlisted_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprUnlisted);
		}

		private void sprEIagri_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprEIagri);
		}

		private void sprEIagri_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprEIagri);
		}

		private void sprSTCGBuyer_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSTCGBuyer;
		}

		private void sprlTCGBuyer_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprLTCGBuyer;
		}

		private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGA;
		}

		private void sprCGDeduction54_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54;
		}

		private void sprCGDeduction54B_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54B;
		}

		private void sprCGDeduction54F_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54F;
		}

		private void sprCGDeduction115F_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction115F;
		}

		private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// The three totals are cleared and then rebuilt by adding one amount per column in the
			// loop.
			txtTotalBefore23July.Text = "";
			txtTotalAfter23July.Text = "";
			txtTotalExcessTax.Text = "";

			// The loop starts at column 4 and stops at the last non-empty column.
			for (int i = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1, j = 4; j <= i; j++)
			{
				// A column is recomputed only when rows 22 and 23 both read as dates; otherwise
				// its cells keep their old values.
				if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, j].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, j].Text))
				{
					// This branch runs only when the row 22 date is before the fixed cutoff and
					// the row 23 date is on or after it.
					if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, j].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, j].Text), Conversions.ToDate("23/07/2024")) >= 0)

					{
						sprLTCGLand_Sheet1.Cells[10, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[6, j].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, j].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, j].Value);
						// The resident test passes for the text "Resident" or "R-NOR"; any other
						// status zeroes rows 7 and 11.
						if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
						{
							sprLTCGLand_Sheet1.Cells[7, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, j].Value);
							sprLTCGLand_Sheet1.Cells[11, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, j].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[24, j].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, j].Value);
						}
						else
						{
							sprLTCGLand_Sheet1.Cells[7, j].Value = 0;
							sprLTCGLand_Sheet1.Cells[11, j].Value = 0;
						}

						// Worked case: row 4 = 1000000, row 6 = 400000, rows 8 and 9 = 0 gives row
						// 10 = 400000 and row 12 = 600000.
						sprLTCGLand_Sheet1.Cells[12, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, j].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, j].Value);
						if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
						{
							// For a resident, row 13 is row 4 less row 11, floored at 0, and row
							// 16 is row 13 less row 14; with row 7 = 300000 and row 24 = 50000,
							// row 13 = 650000 and, with row 14 = 100000, row 16 = 550000.
							sprLTCGLand_Sheet1.Cells[13, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, j].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, j].Value);
							if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, j].Value) < 0.0)
							{
								sprLTCGLand_Sheet1.Cells[13, j].Value = 0;
							}

							sprLTCGLand_Sheet1.Cells[16, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[13, j].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, j].Value);
						}

						if (Conversion.Val(sprLTCGLand_Sheet1.Cells[16, j].Value) < 0.0)
						{
							sprLTCGLand_Sheet1.Cells[16, j].Value = 0;
						}

						// When row 14 is positive and exceeds row 12, row 15 becomes 0; otherwise
						// row 15 is row 12 less row 14, giving 500000 in the case above.
						if (Conversion.Val(sprLTCGLand_Sheet1.Cells[14, j].Value) > 0.0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[14, j].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, j].Value))
						{
							sprLTCGLand_Sheet1.Cells[15, j].Value = 0;
						}
						else
						{
							sprLTCGLand_Sheet1.Cells[15, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[12, j].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, j].Value);
						}

						if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
						{
							// Math.Round uses banker's rounding by default; the case above gives
							// row 18 = 62500 and row 19 = 110000, so row 20 is negative and is
							// floored at 0.
							sprLTCGLand_Sheet1.Cells[18, j].Value = Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[15, j].Value) * 0.125);
							if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[18, j].Value, 0, false))
							{
								sprLTCGLand_Sheet1.Cells[18, j].Value = 0;
							}

							sprLTCGLand_Sheet1.Cells[19, j].Value = Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[16, j].Value) * 0.2);
							if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[19, j].Value, 0, false))
							{
								sprLTCGLand_Sheet1.Cells[19, j].Value = 0;
							}

							sprLTCGLand_Sheet1.Cells[20, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[18, j].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[19, j].Value);
						}

						if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[20, j].Value, 0, false))
						{
							sprLTCGLand_Sheet1.Cells[20, j].Value = 0;
						}

						// Columns in this branch add row 15 to the after-cutoff total; the else
						// branch adds row 15 to the before-cutoff total instead.
						txtTotalAfter23July.Text = Conversions.ToString(Conversion.Val(txtTotalAfter23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, j].Value));
					}
					else
					{
						// Outside the date window, rows 11 and 13 are zeroed and row 10 is taken
						// from rows 7, 8 and 9, not rows 6, 8 and 9.
						sprLTCGLand_Sheet1.Cells[11, j].Value = 0;
						sprLTCGLand_Sheet1.Cells[13, j].Value = 0;

						sprLTCGLand_Sheet1.Cells[10, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, j].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, j].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, j].Value);

						sprLTCGLand_Sheet1.Cells[12, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, j].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, j].Value);

						if (Conversion.Val(sprLTCGLand_Sheet1.Cells[14, j].Value) > 0.0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[14, j].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, j].Value))
						{
							sprLTCGLand_Sheet1.Cells[15, j].Value = 0;
						}
						else
						{
							sprLTCGLand_Sheet1.Cells[15, j].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[12, j].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, j].Value);
						}

						txtTotalBefore23July.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, j].Value));
					}
				}

				// Row 20 is added for every column, including those whose dates did not parse, and
				// the running total is floored at 0 after each step.
				txtTotalExcessTax.Text = Conversions.ToString(Conversion.Val(txtTotalExcessTax.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[20, j].Value));
				if (Conversion.Val(txtTotalExcessTax.Text) < 0.0)
				{
					txtTotalExcessTax.Text = Conversions.ToString(0);
				}
			}

			// CalculateTotalCG is skipped while blnLoadFormITR is true.
			if (!blnLoadFormITR)
			{
				CalculateTotalCG();
			}
		}
	}
}
