/*
 * Handles the grids and controls of a tabbed entry form built on FarPoint Spread sheets. It totals
 * one column of a shared details grid into a text box, sizes grids to their tab page, toggles a
 * group box, and owner-draws the tab headers. Several grids grow by a row, and the house property
 * grid by a column, as the user moves past their end. ClearForm blanks every tab, asks
 * TPITRMod1.ClearControlText to clear the other controls, then rebuilds the year labels through
 * CreateRow_ScheduleI and resets the details panel through FillITRDetails.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{
		/// <summary>
		/// ITRDetailsTag says which schedule the shared details grid is showing, and each tag maps
		/// to the column that holds the amount to total. A tag not listed keeps column 1.
		/// </summary>
		private void sprITRDetails_Change(object sender, ChangeEventArgs e)
		{
			short Column = 1;
			switch (ITRDetailsTag)
			{
				case "ER_Expenses":
				case "EC_CapitalExp":
				case "EC_OthInc":
				case "AI_OthInc":
					Column = 1;
					break;
				case "ER_OthInc":
					Column = 2;
					break;
				case "LTCG_Improve":
					Column = 3;
					break;
				case "LTCG_DeemedInc":
				case "STCG_DeemedCG":
					Column = 4;
					break;
				case "LTCG_LandDed":
				case "STCG_LandDed":
					Column = 2;
					break;
				case "STCG_Land":
				case "LTCG_Land":
					Column = 5;
					break;
				case "BP_IncCredited":
				case "BP_Exempt":
				case "BP_Expendebited":
					Column = 1;
					break;
			}
			// The text box is set to "0" and then used as the running total, so each row re-parses
			// it with Val and adds the cell's value. Rows holding 100, "abc" and 250 give 350,
			// because Val reads a non-numeric string as 0.
			txtITRDetails.Text = Conversions.ToString(0);
			// With no non-empty rows, loopKey is -1, the loop never runs and the text box stays
			// "0".
			short loopKey = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
			for (short i = 0; i <= loopKey; i = checked((short)unchecked(i + 1)))
				txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, Column].Value)));
		}

		/// <summary>
		/// Each case is a tab index, not the TabPage number in the control names, so index 2
		/// resizes the grids on TabPage10. Listed grids become their page's width minus a 50 pixel
		/// margin, while cases 9 and 10 set height instead. Any other index leaves every grid
		/// unchanged.
		/// </summary>
		private void SetSpreadWidth(short intSheetNo)
		{
			switch (intSheetNo)
			{
				case 0:
					sprUnlisted.Width = checked(TabPage1.Width - 50);
					sprRegApprUnderITADtls.Width = checked(TabPage1.Width - 50);
					sprRegApprUnderOthITADtls.Width = checked(TabPage1.Width - 50);
					break;
				case 1:
					sprAuditDetails.Width = checked(TabPage2.Width - 50);
					break;
				case 2:
					sprMember.Width = checked(TabPage10.Width - 50);
					sprSchLAuthorName.Width = checked(TabPage10.Width - 50);
					sprSchLNamePY.Width = checked(TabPage10.Width - 50);
					sprSchLContribution.Width = checked(TabPage10.Width - 50);
					sprSchLRelativesName.Width = checked(TabPage10.Width - 50);
					break;
				case 6:
					sprAmtAccumulatedDetail.Width = checked(TabPage5.Width - 50);
					sprScheduleD.Width = checked(TabPage5.Width - 50);
					break;
				case 8:
					sprSchKPartB.Width = checked(TabPage9.Width - 50);
					sprSchjA2.Width = checked(TabPage9.Width - 50);
					sprschJB.Width = checked(TabPage9.Width - 50);
					sprSchKPartC.Width = checked(TabPage9.Width - 50);
					sprSchKPartD.Width = checked(TabPage9.Width - 50);
					sprSchKPartE.Width = checked(TabPage9.Width - 50);
					break;
				case 9:
					sprBalanceSheet.Height = checked(TabPage16.Height - 50);
					break;
				case 10:
					sprSchER.Height = checked(TabPage22.Height - 50);
					break;
				case 13:
					sprSchduleIE3.Width = checked(TabPage24.Width - 50);
					sprSchduleIE4.Width = checked(TabPage24.Width - 50);
					break;
				case 21:
					sprTDS16A.Width = checked(TabPage4.Width - 50);
					sprTDS26QB.Width = checked(TabPage4.Width - 50);
					sprTCS.Width = checked(TabPage4.Width - 50);
					break;
				case 25:
					sprSchITR2FAA.Width = checked(TabPage17.Width - 50);
					sprSchITR2FA2.Width = checked(TabPage17.Width - 50);
					sprSchITR2FA3.Width = checked(TabPage17.Width - 50);
					sprSchITR2FA4.Width = checked(TabPage17.Width - 50);
					sprITR2SchFAB.Width = checked(TabPage17.Width - 50);
					sprITR2SchFAC.Width = checked(TabPage17.Width - 50);
					sprITR2SchFAD.Width = checked(TabPage17.Width - 50);
					sprITR2SchFAE.Width = checked(TabPage17.Width - 50);
					sprITR2SchFAF.Width = checked(TabPage17.Width - 50);
					sprITR2SchFAG.Width = checked(TabPage17.Width - 50);
					break;
				case 26:
					sprDtlsSHEndPreviousYearUC.Width = checked(TabPage15.Width - 50);
					sprDtlsEquityShareEndPrvYr.Width = checked(TabPage15.Width - 50);
					sprSHDtlsAnyTimePrevYearUC.Width = checked(TabPage15.Width - 50);
					break;
			}
		}

		/// <summary>
		/// BringToFront is called only when showing the group box, so it appears above the controls
		/// it overlaps; a second click hides it again.
		/// </summary>
		private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
		{
			if (!grpITR2CoOwnProperty.Visible)
			{
				grpITR2CoOwnProperty.Visible = true;
				grpITR2CoOwnProperty.BringToFront();
			}
			else
				grpITR2CoOwnProperty.Visible = false;
		}

		/// <summary>
		/// The selected tab is drawn bold and navy, and StringFormat centres it vertically within
		/// the full tab bounds. Other tabs are drawn black, 6 pixels in from the left, with a top
		/// computed to centre the measured text. For bounds top 2, height 20 and text height 13,
		/// top is 2 + 3.5 = 5.5, which Math.Round turns into 6.
		/// </summary>
		private void ITRTab_DrawItem(object sender, DrawItemEventArgs e)
		{
			TabControl tab = (TabControl)sender;
			Graphics g = e.Graphics;
			string tbname = tab.TabPages[e.Index].Text;
			SizeF min = g.MeasureString(tbname, tab.Font);
			int left = checked(e.Bounds.Left + 6);
			int top = checked((int)Math.Round(unchecked(e.Bounds.Top + (e.Bounds.Height - min.Height) / 2f)));
			if (tab.SelectedIndex == e.Index)
			{
				StringFormat sft = new StringFormat()
				{
					Alignment = StringAlignment.Near,
					LineAlignment = StringAlignment.Center
				};
				Font boldfont = new Font(ITRTab.Font, FontStyle.Bold);
				e.Graphics.DrawString(ITRTab.TabPages[e.Index].Text, boldfont, Brushes.Navy, e.Bounds, new StringFormat(sft));
			}
			else
				g.DrawString(tbname, Font, Brushes.Black, left, top);
		}

		/// <summary>
		/// AdvanceNext is true when the user moves forward past the last cell, so one row is
		/// appended and entry can continue; moving backward changes nothing. The handlers below for
		/// the other grids follow the same rule.
		/// </summary>
		private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprAdvanceTax_Sheet1.RowCount; }
		}

		private void sprProjectOrInstDtls_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprProjectOrInstDtls_Sheet1.RowCount; }
		}

		private void sprOtherDetailB1_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprOtherDetailB1_Sheet1.RowCount; }
		}

		private void sprAuditDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprAuditDetails_Sheet1.RowCount; }
		}

		/// <summary>
		/// This handler adds nothing, so this grid keeps the seven rows that CreateRow_ScheduleI
		/// sets.
		/// </summary>
		private void sprAmtAccumulatedDetail_Advance(object sender, AdvanceEventArgs e)
		{
		}

		private void sprSchKPartC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprSchKPartC_Sheet1.RowCount; }
		}

		private void sprSchKPartD_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprSchKPartD_Sheet1.RowCount; }
		}

		private void sprSchKPartE_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprSchKPartE_Sheet1.RowCount; }
		}

		private void sprSchLAuthorName_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprSchLAuthorName_Sheet1.RowCount; }
		}

		private void sprSchLNamePY_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprSchLNamePY_Sheet1.RowCount; }
		}

		private void sprSchLContribution_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprSchLContribution_Sheet1.RowCount; }
		}

		private void sprSchLRelativesName_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprSchLRelativesName_Sheet1.RowCount; }
		}

		/// <summary>
		/// Appends one column to the house property sheet and copies the width and header font of
		/// the column before it. Every non-empty row copies the font, cell type and formula from
		/// the previous column, so the new column behaves like its neighbour.
		/// </summary>
		private void HPAdvanceNext()
		{
			checked { ++sprHouseProperty_Sheet1.ColumnCount; }
			checked { sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width; }
			// The header label is the new column count minus one, so growing from 3 to 4 columns
			// labels the new column "3".
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString(checked(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString())));
			checked { sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font; }
			int loopKey = checked(sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopKey; i = checked(i + 1))
			{
				checked { sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font; }
				checked { sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType; }
				checked { sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula; }
			}
		}

		private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprTDS16A_Sheet1.RowCount; }
		}

		private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprTDS26QB_Sheet1.RowCount; }
		}

		private void sprTCS_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				checked { ++sprTCS_Sheet1.RowCount; }
		}

		/// <summary>
		/// Walks the controls placed directly on each tab. For each spread, the start row and
		/// column are chosen by grid name, so leading label rows and columns keep their content.
		/// </summary>
		private void ClearForm()
		{
			foreach (TabPage Tab in ITRTab.TabPages)
			{
				foreach (object obj in Tab.Controls)
				{
					if (obj is FpSpread)
					{
						FpSpread FpSpd = (FpSpread)obj;
						short ActiveColumn = 0;
						short ActiveRow = 0;
						ActiveRow = 0;
						// Grids that are not listed keep row 0 and column 0 and are reset further
						// down to two empty rows.
						switch (((FpSpread)obj).Name)
						{
							case "sprHouseProperty":
							case "sprSchER":
							case "sprSetOffCY":
							case "sprOSAccruDtls":
							case "spr115BBI":
							case "SprScheduleR":
							case "sprSchIA":
							case "sprSchDA":
								ActiveColumn = 1;
								break;
							case "sprDetails":
							case "sprMATC":
							case "sprSch115TD":
							case "sprSchLA":
								ActiveColumn = 2;
								break;
							case "sprSCHAMT":
								ActiveColumn = 3;
								break;
							case "sprSchBP":
							case "sprMAT":
								ActiveColumn = 4;
								break;
							case "sprCG":
								ActiveColumn = 6;
								break;
							case "sprSchAMTC":
								// These column 5 cells are blanked explicitly because the range
								// pass for this grid starts at row 7 and would never reach rows 0
								// to 2.
								FpSpd.ActiveSheet.Cells[0, 5].Text = "";
								FpSpd.ActiveSheet.Cells[1, 5].Text = "";
								FpSpd.ActiveSheet.Cells[2, 5].Text = "";
								FpSpd.ActiveSheet.Cells[12, 5].Text = "";
								FpSpd.ActiveSheet.Cells[13, 5].Text = "";
								ActiveRow = 7;
								ActiveColumn = 1;
								break;
							case "sprSTCG":
							case "sprLTCG":
							case "sprSTCGLand":
							case "sprLTCGLand":
								ActiveColumn = 4;
								ActiveRow = 1;
								break;
							case "sprBalanceSheet":
								ActiveColumn = 6;
								ActiveRow = 0;
								break;
							case "sprCGSetOffLOsses":
								ActiveColumn = 3;
								ActiveRow = 0;
								break;
							case "sprSchET":
								ActiveColumn = 2;
								ActiveRow = 0;
								break;
							case "sprBPSetOff":
								ActiveColumn = 2;
								ActiveRow = 3;
								break;
							case "sprCurrYearSetoff":
								// Inside a switch, continue moves on to the next control, so this
								// grid is left untouched.
								continue;
						}
						// Only both values at zero trigger the reset. Grids such as
						// sprBalanceSheet set row 0 but a nonzero column, so they take the
						// range-clearing branch instead.
						if (ActiveRow == 0 && ActiveColumn == 0)
						{
							// Setting RowCount to 0 discards every row, and setting it back to 2
							// leaves two empty rows for fresh entry.
							checked { FpSpd.ActiveSheet.RowCount = 0; }
							checked { FpSpd.ActiveSheet.RowCount = 2; }
						}
						else
						{
							int loopKey1 = checked(FpSpd.ActiveSheet.NonEmptyRowCount - 1);
							for (int i = ActiveRow; i <= loopKey1; i = checked(i + 1))
							{
								int loopKey2 = checked(FpSpd.ActiveSheet.NonEmptyColumnCount - 1);
								for (int j = ActiveColumn; j <= loopKey2; j = checked(j + 1))
								{
									if (FpSpd.ActiveSheet.Cells[i, j].CellType is CheckBoxCellType)
										FpSpd.ActiveSheet.Cells[i, j].Value = false;
									// Text is blanked only in cells without a formula, so computed
									// cells keep their formulas and recalculate from the cleared
									// inputs. Checkbox cells are also set to unchecked.
									if (Operators.CompareString(FpSpd.ActiveSheet.Cells[i, j].Formula, "", false) == 0)
										FpSpd.ActiveSheet.Cells[i, j].Text = "";
								}
							}
						}
					}
				}
				// ClearControlText takes its argument by ref as an object, so the tab page is
				// passed through a local variable.
				object TabObj = Tab;
				TPITRMod1.ClearControlText(ref TabObj);
			}
			// Clearing also wipes the year labels in the accumulated-amount grid, so they are
			// rebuilt here before the details panel is reset and hidden.
			CreateRow_ScheduleI();
			FillITRDetails("");
			grbITRDetails.Visible = false;
		}

		/// <summary>
		/// Fixes the grid at seven rows and writes year-range labels into column 0 of rows 5 down
		/// to 0, counting back from the year before the first four characters of TPITRMod1.strAY.
		/// For "2024-25", year is 2023: row 5 gets "2023-24", row 4 "2022-23" and row 0 "2018-19".
		/// Row 6 is left as it is.
		/// </summary>
		private void CreateRow_ScheduleI()
		{
			sprAmtAccumulatedDetail_Sheet1.RowCount = 7;
			int year = checked((int)Math.Round(Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1.0));
			int NewYear = checked(year + 1);
			int icount = 5;
			do
			{
				// Str puts a leading space before a positive number, which Trim removes, and Right
				// takes the last two digits of the later year.
				sprAmtAccumulatedDetail_Sheet1.Cells[icount, 0].Text = Strings.Trim(
					Conversion.Str(year) +
					"-" +
					Strings.Right(Conversion.Str(NewYear), 2));
				year = checked(year - 1);
				NewYear = checked(NewYear - 1);
				icount = checked(icount + -1);
			}
			while (icount >= 0);
		}
	}
}
