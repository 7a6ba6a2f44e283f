/*
 * Handles grid and tab events for the return form: totals a detail grid column into a text box,
 * sizes grids to their tab page, toggles the co-owner panel, owner-draws the tab headers, adds
 * rows or columns when the user moves past the end of a grid, and resets the form. The shared
 * field ITRDetailsTag picks which column sprITRDetails_Change adds up. ClearForm walks every tab
 * page and blanks each grid according to a per-grid protected region. It then passes the page to
 * TPITRMod1.ClearControlText. Last, it calls CreateRow_ScheduleI and FillITRDetails(""), so
 * anything those calls put back is not wiped by the clearing loop.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7U_24 : Form
	{
		/// <summary>
		/// Recomputes the total from scratch on every cell change. ITRDetailsTag chooses the value
		/// column: for example "LTCG_Improve" gives column 3, and "STCG_Land" gives column 5. A tag
		/// that matches no branch keeps the initial column 1, the same column the BP_ branches set
		/// explicitly.
		/// </summary>
		private void sprITRDetails_Change(object sender, ChangeEventArgs e)
		{
			short intCell = 1;
			double otherSourcesTotal = 0.0;
			if (Operators.CompareString(this.ITRDetailsTag, "ER_Expenses", false) == 0 || Operators.CompareString(this.ITRDetailsTag, "EC_CapitalExp", false) == 0 || Operators.CompareString(this.ITRDetailsTag, "EC_OthInc", false) == 0 || Operators.CompareString(this.ITRDetailsTag, "AI_OthInc", false) == 0)
			{
				intCell = 1;
			}
			else if (Operators.CompareString(this.ITRDetailsTag, "ER_OthInc", false) == 0 || Operators.CompareString(this.ITRDetailsTag, "LTCG_LandDed", false) == 0 || Operators.CompareString(this.ITRDetailsTag, "STCG_LandDed", false) == 0)
			{
				intCell = 2;
			}
			else if (Operators.CompareString(this.ITRDetailsTag, "LTCG_Improve", false) == 0)
			{
				intCell = 3;
			}
			else if (Operators.CompareString(this.ITRDetailsTag, "STCG_DeemedCG", false) == 0 || Operators.CompareString(this.ITRDetailsTag, "LTCG_DeemedInc", false) == 0)
			{
				intCell = 4;
			}
			else if (Operators.CompareString(this.ITRDetailsTag, "STCG_Land", false) == 0 || Operators.CompareString(this.ITRDetailsTag, "LTCG_Land", false) == 0)
			{
				intCell = 5;
			}
			else if (Operators.CompareString(this.ITRDetailsTag, "BP_IncCredited", false) == 0)
			{
				intCell = 1;
			}
			else if (Operators.CompareString(this.ITRDetailsTag, "BP_Exempt", false) == 0)
			{
				intCell = 1;
			}
			else if (Operators.CompareString(this.ITRDetailsTag, "BP_Expendebited", false) == 0)
			{
				intCell = 1;
			}
			// The text box itself is the running accumulator: each pass parses it with Val, adds
			// the row value and writes it back, so it must start at zero.
			this.txtITRDetails.Text = Conversions.ToString(0);
			// For an empty sheet NonEmptyRowCount is 0, lastRow becomes -1, the loop never runs
			// and the total stays 0; the checked short cast throws OverflowException if the count
			// exceeds what a short can hold.
			short lastRow = checked((short)(this.sprITRDetails_Sheet1.NonEmptyRowCount - 1));
			for (short i = 0; i <= lastRow; i = checked((short)(i + 1)))
			{
				// Only for BP_IncCredited, rows whose first column reads exactly "Other Sources"
				// are also summed separately, so the final subtraction takes them out of the
				// total. For example, rows 100, 40 (Other Sources) and 60 sum to 200, and 200
				// minus 40 gives 160.
				if (Operators.CompareString(this.ITRDetailsTag, "BP_IncCredited", false) == 0 && Operators.CompareString(this.sprITRDetails_Sheet1.Cells[(int)i, 0].Text, "Other Sources", false) == 0)
				{
					// Val reads the leading number of the value's text, so non-numeric text counts
					// as 0 and "12abc" counts as 12.
					otherSourcesTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITRDetails_Sheet1.Cells[(int)i, (int)intCell].Value));
				}
				this.txtITRDetails.Text = Conversions.ToString(Conversion.Val(this.txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITRDetails_Sheet1.Cells[(int)i, (int)intCell].Value)));
			}
			// Removes the Other Sources amount; for every tag except BP_IncCredited,
			// otherSourcesTotal is still 0, so this leaves the sum unchanged.
			this.txtITRDetails.Text = Conversions.ToString(Conversion.Val(this.txtITRDetails.Text) - otherSourcesTotal);
		}

		/// <summary>
		/// Fits the grids of one tab to that tab page minus a 50-pixel margin, chosen by the sheet
		/// index passed in. Indices 9 and 10 set Height instead of Width, and any index without a
		/// case changes nothing.
		/// </summary>
		private void SetSpreadWidth(short intSheetNo)
		{
			switch (intSheetNo)
			{
			case 0:
				this.sprUnlisted.Width = checked(this.TabPage1.Width - 50);
				this.sprRegApprUnderITADtls.Width = checked(this.TabPage1.Width - 50);
				this.sprRegApprUnderOthITADtls.Width = checked(this.TabPage1.Width - 50);
				return;
			case 1:
				this.sprAuditDetails.Width = checked(this.TabPage2.Width - 50);
				return;
			case 2:
				this.sprMember.Width = checked(this.TabPage10.Width - 50);
				this.sprSchLAuthorName.Width = checked(this.TabPage10.Width - 50);
				this.sprSchLNamePY.Width = checked(this.TabPage10.Width - 50);
				this.sprSchLContribution.Width = checked(this.TabPage10.Width - 50);
				this.sprSchLRelativesName.Width = checked(this.TabPage10.Width - 50);
				return;
			case 6:
				this.sprAmtAccumulatedDetail.Width = checked(this.TabPage5.Width - 50);
				this.sprScheduleD.Width = checked(this.TabPage5.Width - 50);
				return;
			case 8:
				this.sprSchKPartB.Width = checked(this.TabPage9.Width - 50);
				this.sprSchjA2.Width = checked(this.TabPage9.Width - 50);
				this.sprschJB.Width = checked(this.TabPage9.Width - 50);
				this.sprSchKPartC.Width = checked(this.TabPage9.Width - 50);
				this.sprSchKPartD.Width = checked(this.TabPage9.Width - 50);
				this.sprSchKPartE.Width = checked(this.TabPage9.Width - 50);
				return;
			case 9:
				this.sprBalanceSheet.Height = checked(this.TabPage16.Height - 50);
				return;
			case 10:
				this.sprSchER.Height = checked(this.TabPage22.Height - 50);
				return;
			case 13:
				this.sprSchduleIE3.Width = checked(this.TabPage24.Width - 50);
				this.sprSchduleIE4.Width = checked(this.TabPage24.Width - 50);
				return;
			case 21:
				this.sprTDS16A.Width = checked(this.TabPage4.Width - 50);
				this.sprTDS26QB.Width = checked(this.TabPage4.Width - 50);
				this.sprTCS.Width = checked(this.TabPage4.Width - 50);
				return;
			case 25:
				this.sprSchITR2FAA.Width = checked(this.TabPage17.Width - 50);
				this.sprSchITR2FA2.Width = checked(this.TabPage17.Width - 50);
				this.sprSchITR2FA3.Width = checked(this.TabPage17.Width - 50);
				this.sprSchITR2FA4.Width = checked(this.TabPage17.Width - 50);
				this.sprITR2SchFAB.Width = checked(this.TabPage17.Width - 50);
				this.sprITR2SchFAC.Width = checked(this.TabPage17.Width - 50);
				this.sprITR2SchFAD.Width = checked(this.TabPage17.Width - 50);
				this.sprITR2SchFAE.Width = checked(this.TabPage17.Width - 50);
				this.sprITR2SchFAF.Width = checked(this.TabPage17.Width - 50);
				this.sprITR2SchFAG.Width = checked(this.TabPage17.Width - 50);
				return;
			case 26:
				this.sprDtlsSHEndPreviousYearUC.Width = checked(this.TabPage15.Width - 50);
				this.sprDtlsEquityShareEndPrvYr.Width = checked(this.TabPage15.Width - 50);
				this.sprSHDtlsAnyTimePrevYearUC.Width = checked(this.TabPage15.Width - 50);
				return;
			default:
				return;
			}
		}

		/// <summary>
		/// Acts as a toggle: a hidden panel is shown and brought in front of overlapping controls,
		/// and a visible one is hidden.
		/// </summary>
		private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
		{
			if (!this.grpITR2CoOwnProperty.Visible)
			{
				this.grpITR2CoOwnProperty.Visible = true;
				this.grpITR2CoOwnProperty.BringToFront();
				return;
			}
			this.grpITR2CoOwnProperty.Visible = false;
		}

		/// <summary>
		/// Owner-draws one tab header. The selected tab is drawn bold and navy inside its bounds,
		/// left-aligned and centred vertically by the StringFormat. Other tabs are drawn black at a
		/// computed point.
		/// </summary>
		private void ITRTab_DrawItem(object sender, DrawItemEventArgs e)
		{
			TabControl tabControl = (TabControl)sender;
			Graphics graphics = e.Graphics;
			string text = tabControl.TabPages[e.Index].Text;
			SizeF sizeF = graphics.MeasureString(text, tabControl.Font);
			// Unselected text starts 6 pixels in from the tab's left edge.
			int textLeft = checked(e.Bounds.Left + 6);
			// Centres the text vertically by hand. For example, a top of 2, a height of 20 and a
			// measured text height of 13 give 2 + 3.5 = 5.5, which Math.Round turns into 6.
			int textTop = checked((int)Math.Round((double)((float)e.Bounds.Top + ((float)e.Bounds.Height - sizeF.Height) / 2f)));
			if (tabControl.SelectedIndex == e.Index)
			{
				StringFormat stringFormat = new StringFormat();
				stringFormat.Alignment = StringAlignment.Near;
				stringFormat.LineAlignment = StringAlignment.Center;
				Font font = new Font(this.ITRTab.Font, FontStyle.Bold);
				e.Graphics.DrawString(this.ITRTab.TabPages[e.Index].Text, font, Brushes.Navy, (RectangleF)e.Bounds, new StringFormat(stringFormat));
				return;
			}
			graphics.DrawString(text, this.Font, Brushes.Black, (float)textLeft, (float)textTop);
		}

		/// <summary>
		/// When the user advances past the last cell, one blank row is appended so entry can
		/// continue; the same pattern follows in the other Advance handlers below.
		/// </summary>
		private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// Both locals refer to the same sheet, so the line simply adds one to its row
				// count; the checked addition throws instead of wrapping.
				SheetView sheetView = this.sprAdvanceTax_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		/// <summary>
		/// This handler grows sprProjectOrInstDtls_Sheet1, not a sheet named after the handler.
		/// </summary>
		private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprProjectOrInstDtls_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprOtherDetailB1_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprOtherDetailB1_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprAuditDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprAuditDetails_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprAmtAccumulatedDetail_Advance(object sender, AdvanceEventArgs e)
		{
		}

		private void sprSchKPartC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprSchKPartC_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprSchKPartD_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprSchKPartD_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprSchKPartE_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprSchKPartE_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprSchLAuthorName_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprSchLAuthorName_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprSchLNamePY_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprSchLNamePY_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprSchLContribution_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprSchLContribution_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprSchLRelativesName_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprSchLRelativesName_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		/// <summary>
		/// Appends one column to the house property sheet and gives it the previous column's width,
		/// header font and a numeric label. It then copies font, cell type and formula from the
		/// previous column in every non-empty row. The sheet needs at least one column before the
		/// call, because the copies read column ColumnCount - 2 after the increment.
		/// </summary>
		private void HPAdvanceNext()
		{
			SheetView sheetView = this.sprHouseProperty_Sheet1;
			SheetView sheetView2 = sheetView;
			sheetView.ColumnCount = checked(sheetView2.ColumnCount + 1);
			checked
			{
				this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(this.sprHouseProperty_Sheet1.ColumnCount - 1).Width = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(this.sprHouseProperty_Sheet1.ColumnCount - 2).Width;
			}
			FarPoint.Win.Spread.Column column = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1));
			double columnCount = (double)this.sprHouseProperty_Sheet1.ColumnCount;
			int lastRow = 1;
			// The label is the new column count minus one. For example, 3 columns become 4 and the
			// new header reads "3". lastRow only holds 1 here and is reused as the row limit
			// below.
			column.Label = Conversions.ToString(columnCount - Conversions.ToDouble(lastRow.ToString()));
			checked
			{
				this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(this.sprHouseProperty_Sheet1.ColumnCount - 1).Font = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(this.sprHouseProperty_Sheet1.ColumnCount - 2).Font;
			}
			// Only rows up to the last non-empty one get the copied formatting; rows below it are
			// left as they are in the new column.
			lastRow = checked(this.sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= lastRow; i++)
			{
				checked
				{
					this.sprHouseProperty_Sheet1.Cells[i, this.sprHouseProperty_Sheet1.ColumnCount - 1].Font = this.sprHouseProperty_Sheet1.Cells[i, this.sprHouseProperty_Sheet1.ColumnCount - 2].Font;
				}
				checked
				{
					this.sprHouseProperty_Sheet1.Cells[i, this.sprHouseProperty_Sheet1.ColumnCount - 1].CellType = this.sprHouseProperty_Sheet1.Cells[i, this.sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
				}
				checked
				{
					this.sprHouseProperty_Sheet1.Cells[i, this.sprHouseProperty_Sheet1.ColumnCount - 1].Formula = this.sprHouseProperty_Sheet1.Cells[i, this.sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
				}
			}
		}

		private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprTDS16A_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprTDS26QB_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprTCS_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprTCS_Sheet1;
				SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		/// <summary>
		/// Clears grids placed directly on each tab page. Grids nested inside other containers are
		/// not reached by this loop.
		/// </summary>
		private void ClearForm()
		{
			IEnumerator enumerator = null;
			try
			{
				enumerator = this.ITRTab.TabPages.GetEnumerator();
				while (enumerator.MoveNext())
				{
					TabPage tabPage = (TabPage)enumerator.Current;
					IEnumerator enumerator2 = null;
					try
					{
						enumerator2 = tabPage.Controls.GetEnumerator();
						while (enumerator2.MoveNext())
						{
							object obj2 = RuntimeHelpers.GetObjectValue(enumerator2.Current);
							if (obj2 is FpSpread)
							{
								FpSpread fpSpread = (FpSpread)obj2;
								short startCol = 0;
								short startRow = 0;
								// sprCurrYearSetoff is skipped entirely. For the named grids,
								// startRow and startCol mark the first row and column to clear, so
								// cells above or to the left keep their labels; for example,
								// sprSTCG is cleared from row 1 and column 4.
								string spreadName = fpSpread.Name;
								if (spreadName == "sprCurrYearSetoff")
								{
									continue;
								}
								switch (spreadName)
								{
								case "sprSetOffCY":
								case "spr115BBI":
								case "SprScheduleR":
								case "sprSchIA":
								case "sprSchDA":
								case "sprHouseProperty":
								case "sprOSAccruDtls":
								case "sprSchER":
									startCol = 1;
									break;
								case "sprDetails":
								case "sprMATC":
								case "sprSch115TD":
								case "sprSchLA":
									startCol = 2;
									break;
								case "sprSCHAMT":
									startCol = 3;
									break;
								case "sprSchBP":
								case "sprMAT":
									startCol = 4;
									break;
								case "sprSchAMTC":
									// These column-5 cells of sprSchAMTC are blanked
									// unconditionally. Rows 0 to 2 lie above row 7, where the
									// general pass for this grid begins, so it would not reach
									// them.
									fpSpread.ActiveSheet.Cells[0, 5].Text = "";
									fpSpread.ActiveSheet.Cells[1, 5].Text = "";
									fpSpread.ActiveSheet.Cells[2, 5].Text = "";
									fpSpread.ActiveSheet.Cells[12, 5].Text = "";
									fpSpread.ActiveSheet.Cells[13, 5].Text = "";
									startRow = 7;
									startCol = 1;
									break;
								case "sprCG":
									startCol = 6;
									break;
								case "sprSTCGLand":
								case "sprSTCG":
								case "sprLTCGLand":
								case "sprLTCG":
									startCol = 4;
									startRow = 1;
									break;
								case "sprBalanceSheet":
									startCol = 6;
									startRow = 0;
									break;
								case "sprCGSetOffLOsses":
									startCol = 3;
									startRow = 0;
									break;
								case "sprSchET":
									startCol = 2;
									startRow = 0;
									break;
								case "sprBPSetOff":
									startCol = 2;
									startRow = 3;
									break;
								}
								// Both values stay 0 only for grids not listed in the switch.
								// Setting RowCount to 0 and then 2 drops all their rows and leaves
								// two empty ones.
								if (startRow == 0 & startCol == 0)
								{
									fpSpread.ActiveSheet.RowCount = 0;
									fpSpread.ActiveSheet.RowCount = 2;
								}
								else
								{
									// Limits the pass to the used area. Checkboxes are unticked,
									// and only cells with no formula are blanked, so formula cells
									// keep their formulas.
									int lastRow = checked(fpSpread.ActiveSheet.NonEmptyRowCount - 1);
									for (int i = startRow; i <= lastRow; i++)
									{
										int lastCol = checked(fpSpread.ActiveSheet.NonEmptyColumnCount - 1);
										for (int j = startCol; j <= lastCol; j++)
										{
											if (fpSpread.ActiveSheet.Cells[i, j].CellType is CheckBoxCellType)
											{
												fpSpread.ActiveSheet.Cells[i, j].Value = false;
											}
											if (Operators.CompareString(fpSpread.ActiveSheet.Cells[i, j].Formula, "", false) == 0)
											{
												fpSpread.ActiveSheet.Cells[i, j].Text = "";
											}
										}
									}
								}
							}
						}
					}
					finally
					{
						if (enumerator2 is IDisposable)
						{
							(enumerator2 as IDisposable).Dispose();
						}
					}
					// A ref argument must be a variable of exactly the parameter's type, so the
					// page goes through an object variable and is cast back afterwards.
					object pageObject = tabPage;
					TPITRMod1.ClearControlText(ref pageObject);
					tabPage = (TabPage)pageObject;
				}
			}
			finally
			{
				if (enumerator is IDisposable)
				{
					(enumerator as IDisposable).Dispose();
				}
			}
			// These run after the clearing loop, so what they add to the form is not blanked by
			// it; the details group is hidden last.
			this.CreateRow_ScheduleI();
			this.FillITRDetails("");
			this.grbITRDetails.Visible = false;
		}
	}
}
