/*
 * Handles events for a form's spreadsheet grids, its tab control and two buttons. The losses
 * grid's change handler recomputes row 17 of each column from rows 14 to 16 and a reference row
 * chosen per column, rebuilds column 5 as column 3 minus column 4, and totals row 16 into a text
 * box. Several grids share one key handler pattern: when column 0 of the active row holds a dash,
 * the text is split into two trimmed parts across columns 0 and 1. Because the split removes the
 * dash, only the first of the KeyDown and KeyUp handlers to see it does any work. The FSI grid
 * also records itself as the shared active spread on mouse move, and adds a row when the user
 * advances past its end.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Recomputes the whole sheet on any cell change, not just the changed cell. For each
		/// column, row 17 works out to row14 + row16 - max(row15, reference row). For example, with
		/// row14=100, row15=30, row16=20 and a reference of 50, ResetD is 20 and the result is 70.
		/// With row15=60 instead, the first branch gives 100-60+20=60. Blank or non-numeric cells
		/// read as 0 through Val.
		/// </summary>
		private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Columns 0 and 1 are never recomputed. If the sheet has three or fewer columns, the
			// loop body never runs.
			for (short j = (short)(sprBfCfLosses_Sheet1.ColumnCount - 1), i = 2; i <= j; i = (short)(i + 1))
			{
				// The cases differ only in which row of the same column serves as the reference
				// compared against row 15.
				switch (i)
				{
					// Columns 6 and 10 use row 9 as the reference.
					case 6:
					case 10:
						{
							if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, i].Value))
								sprBfCfLosses_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value));
							else
							{
								// When row 15 equals the reference, ResetD is 0 and both branches
								// give the same result.
								double ResetD = Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value);
								sprBfCfLosses_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) - ResetD);
							}
							break;
						}

					// Column 7 uses row 0 as the reference.
					case 7:
						{
							if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, i].Value))
								sprBfCfLosses_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value));
							else
							{
								double ResetD1 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value);
								sprBfCfLosses_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) - ResetD1);
							}
							break;
						}

					// Columns 8 and 9 use row 5 as the reference, the same as the default case.
					case 8:
					case 9:
						{
							if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value))
								sprBfCfLosses_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value));
							else
							{
								double ResetD2 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value);
								sprBfCfLosses_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) - ResetD2);
							}
							break;
						}

					// Columns 3 to 5 are handled as one group. This case is first reached at i=3,
					// and it writes only column 5.
					case 3:
					case 4:
					case 5:
						{
							// Rows 0 to 13 of column 5 become column 3 minus column 4. Row 14 of
							// column 5 is left as it is, yet it is read below.
							for (short k = 0; k <= 13; k = (short)(k + 1))
								sprBfCfLosses_Sheet1.Cells[k, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[k, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[k, 4].Value));

							// Setting i to 5 makes the loop's increment jump to column 6, so
							// columns 4 and 5 are not visited again. Row 17 of columns 3 and 4 is
							// therefore never written.
							i = 5;
							// Rows 15 and 16 come from column 3, while rows 14 and 5 come from
							// column 5. The group's row 17 therefore mixes the two columns.
							if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value))
								sprBfCfLosses_Sheet1.Cells[17, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value));
							else
							{
								double ResetD3 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value);
								sprBfCfLosses_Sheet1.Cells[17, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) - ResetD3);
							}

							break;
						}

					// The default case covers column 2 and any column past 10, all with row 5 as
					// the reference.
					default:
						{
							if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value))
								sprBfCfLosses_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value));
							else
							{
								double ResetD4 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value);
								sprBfCfLosses_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) - ResetD4);
							}

							break;
						}
				}
			}

			// The total sums row 16 of columns 2, 3 and 6 to 10. Columns 4 and 5 are left out, and
			// column 3 stands for the 3 to 5 group.
			txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 7].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 9].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 10].Value));
		}

		/// <summary>
		/// Moves to the previous tab page. It does nothing on the first page.
		/// </summary>
		private void btnPrev_Click(object sender, EventArgs e)
		{
			if (TabControl1.SelectedIndex > 0)
				TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
		}

		/// <summary>
		/// Moves to the next tab page. It does nothing on the last page.
		/// </summary>
		private void btnNext_Click(object sender, EventArgs e)
		{
			// When there are no tabs, TabCount - 1 is -1, so the condition is false and no
			// overflow occurs.
			if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
				TabControl1.SelectTab(TabControl1.SelectedIndex + 1);
		}

		/// <summary>
		/// Toggles the tenant group box. Every time it is shown, it is placed again at a fixed
		/// position and size.
		/// </summary>
		private void btnTenantDetails_Click(object sender, EventArgs e)
		{

			if (!grbTenant.Visible)
			{
				grbTenant.Visible = true;
				// Position and size are set on each show, so any moves or resizes made while it
				// was visible are undone.
				grbTenant.Location = new Point(85, 168);
				grbTenant.Size = new Size(731, 229);
				// Brings the group box to the top of the z-order so it overlays the controls it
				// covers.
				grbTenant.BringToFront();
			}
			else
				grbTenant.Visible = false;
		}

		/// <summary>
		/// Stores this grid in the shared TPITRMod1.activeSpread on every mouse move, so the value
		/// tracks whichever grid was last hovered.
		/// </summary>
		private void sprITR2SchdFSI_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchdFSI;
		}

		/// <summary>
		/// Any key in any column of the active row triggers the check, because this grid does not
		/// test the active column.
		/// </summary>
		private void sprITR2SchdTR_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
				// The text before the first dash goes to column 1 and the text after it stays in
				// column 0; anything after a second dash is dropped. For example, "12 - Rent"
				// gives column 1 "12" and column 0 "Rent". A leading minus also splits, so "-5"
				// leaves column 1 empty and column 0 as "5".
				sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}
		}

		/// <summary>
		/// Same as KeyDown. Whichever event first finds the dash does the split, and the other then
		/// finds none.
		/// </summary>
		private void sprITR2SchdTR_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}
		}

		/// <summary>
		/// AdvanceNext is true when the user moves forward past the last cell. One row is then
		/// inserted at index NonEmptyRowCount.
		/// </summary>
		private void sprITR2SchdFSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{

			if (e.AdvanceNext)
				sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
		}

		/// <summary>
		/// When a dropdown in this grid closes, the "A - B" choice in column 0 of that row is
		/// split.
		/// </summary>
		private void sprITR2SchdFSI_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				string Text = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
				// The parts go the other way from most handlers here: the part before the dash
				// stays in column 0 and the part after goes to column 1.
				sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}

		}

		private void sprITR2SchdFSI_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// Only edits made while column 0 is active are split in this grid.
			if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
			{
				if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
				{
					string Text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
					// KeyDown keeps the first part in column 0, the same as the dropdown handler.
					sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
					sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
				}

			}
		}

		/// <summary>
		/// KeyUp puts the first part in column 1, the opposite of this grid's KeyDown. The result's
		/// layout depends on which event first sees the dash.
		/// </summary>
		private void sprITR2SchdFSI_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
			{
				if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
				{
					string Text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
					sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
					sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
				}

			}
		}

		/// <summary>
		/// Same split as the TR grid: the part before the dash goes to column 1 and the rest to
		/// column 0, with no column check.
		/// </summary>
		private void sprSchITR2FAA_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}
		}

		/// <summary>
		/// Repeats the KeyDown split; it does nothing once column 0 no longer holds a dash.
		/// </summary>
		private void sprSchITR2FAA_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}

		}

		/// <summary>
		/// Same split layout as the TR grid, applied to this grid's active row.
		/// </summary>
		private void sprITR2SchFAB_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}

		}

		/// <summary>
		/// Key-up counterpart of the KeyDown split for this grid.
		/// </summary>
		private void sprITR2SchFAB_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}

		}

		/// <summary>
		/// Same split layout as the TR grid, applied to this grid's active row.
		/// </summary>
		private void sprITR2SchFAC_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}

		}

		/// <summary>
		/// Key-up counterpart of the KeyDown split for this grid.
		/// </summary>
		private void sprITR2SchFAC_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}

		}

		/// <summary>
		/// Same split layout as the TR grid, applied to this grid's active row.
		/// </summary>
		private void sprITR2SchFAD_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}
		}

		/// <summary>
		/// Key-up counterpart of the KeyDown split for this grid.
		/// </summary>
		private void sprITR2SchFAD_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}
		}

		/// <summary>
		/// Same split layout as the TR grid. This grid has a KeyDown handler only.
		/// </summary>
		private void sprITR2SchFAF_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				string Text = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-")[0]);
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-")[1]);
			}
		}
	}
}
