/*
 * Handles the events of a tabbed form whose FarPoint spread grids are grouped across four tab
 * pages. Clicking a tab resizes that page's grids from the page width, and the tab headers are
 * drawn by the form itself. Each grid gains a row when the user advances past its last row. Each
 * grid records itself as TPITRMod1.activeSpread on mouse down, and the Insert Row and Delete Row
 * menu items act on that shared field. Focus entering or leaving a grid calls
 * TPITRMod1.MaximiseSpread or TPITRMod1.MinimisedSprad for it.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR622_Oth : Form
	{
		/// <summary>
		/// Widths are only recalculated when the tab strip is clicked, so a page reached some other
		/// way, such as with the keyboard, keeps whatever widths its grids already had.
		/// </summary>
		private void TabControl1_Click(object sender, EventArgs e)
		{
			// SelectedIndex is -1 when no tab is selected; the checked cast keeps it as -1, which
			// matches no case in SetSpreadWidth, so nothing is resized.
			SetSpreadWidth(checked((short)TabControl1.SelectedIndex));
		}
		/// <summary>
		/// Maps a tab index to a page and stretches every grid on that page to the page width less
		/// a fixed margin. The mapping is not in page-number order: index 0 uses TabPage5, 1 uses
		/// TabPage2, 2 uses TabPage1 and 3 uses TabPage3. A grid added to a page also has to be
		/// added to the matching case, or it keeps its designer width.
		/// </summary>
		private void SetSpreadWidth(short intSheetNo)
		{
			// Any index outside 0 to 3 falls through every case and leaves all widths unchanged.
			switch (intSheetNo)
			{
                // First tab: three grids, margin 150. With TabPage5 900 pixels wide, each grid
                // becomes 750 wide. A page narrower than 150 gives a negative width, which is
                // passed on to the control unchanged.
                case 0:
                    sprDtlsSHEndPreviousYearUC.Width = checked(TabPage5.Width - 150);
                    sprDtlsEquityShareEndPrvYr.Width = checked(TabPage5.Width - 150);
                    sprSHDtlsAnyTimePrevYearUC.Width = checked(TabPage5.Width - 150);
					break;
                // Second tab: three grids on TabPage2, also with a 150 margin.
                case 1:
					sprDtlsSHEndPreviousYearSU.Width = checked(TabPage2.Width - 150);
                    sprDtlsShareAppMoneyAlltEndPrvYr.Width = checked(TabPage2.Width - 150);
                    sprSHDtlsAnyTimePrevYearSU.Width = checked(TabPage2.Width - 150);
					break;
				// Third tab: ten grids on TabPage1 with a smaller margin of 50. With the page 900
				// wide, each grid becomes 850.
				case 2:
					sprDtlsBldLandResHouseUC.Width = checked(TabPage1.Width - 50);
					sprDtlsBldLandNotResHouseUC.Width = checked(TabPage1.Width - 50);
					sprDtlsListedEquitySharesUC.Width = checked(TabPage1.Width - 50);
					sprDtlsUnListedEquitySharesUC.Width = checked(TabPage1.Width - 50);
					sprDtlsOtherSecuritiesUC.Width = checked(TabPage1.Width - 50);
					sprDtlsCapitalContributionOthEntityUC.Width = checked(TabPage1.Width - 50);
					sprDtlsLoansAdvancesUC.Width = checked(TabPage1.Width - 50);
					sprDtlsVehiclestransportUC.Width = checked(TabPage1.Width - 50);
					sprDtlsJewelleryArchCollectionsUC.Width = checked(TabPage1.Width - 50);
                    sprDtlsLiabilitiesUC.Width = checked(TabPage1.Width - 50);
					break;
				// Fourth tab: nine grids on TabPage3, margin 50.
				case 3:
					sprDtlsBldLandResHouseSU.Width = checked(TabPage3.Width - 50);
					sprDtlsBldLandNotResHouseSU.Width = checked(TabPage3.Width - 50);
					sprDtlsLoansAdvancesSU.Width = checked(TabPage3.Width - 50);
					sprDtlsCapitalContributionSU.Width = checked(TabPage3.Width - 50);
					sprDtlsAcqustSharesSecuritiesSU.Width = checked(TabPage3.Width - 50);
					sprDtlsVehiclestransportSU.Width = checked(TabPage3.Width - 50);
					sprDtlsJewelleryAcquiredSU.Width = checked(TabPage3.Width - 50);
					sprDtlsArchaeologicalCollctSU.Width = checked(TabPage3.Width - 50);
					sprDtlsLiabilitiesSU.Width = checked(TabPage3.Width - 50);
					break;
				    
			}
		}
		/// <summary>
		/// Owner-draw handler for the tab headers. The TabControl raises it only when its DrawMode
		/// is set to an owner-draw mode. The selected tab is drawn bold and navy inside its bounds,
		/// and the other tabs are drawn plain and black at a computed point.
		/// </summary>
		private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
		{
			TabControl tabControl = (TabControl)sender;
			Graphics graphics = e.Graphics;
			string text = tabControl.TabPages[e.Index].Text;
			// The measured height is used only to centre the text of unselected tabs vertically.
			// Measurement uses the tab control's font.
			SizeF sizeF = graphics.MeasureString(text, tabControl.Font);
			// Unselected text starts 6 pixels in from the left edge of the tab.
			int x = checked(e.Bounds.Left + 6);
			// Centres the text vertically. With Bounds.Top 2, Bounds.Height 20 and a text height
			// of 13, the result is 2 + (20 - 13) / 2 = 5.5. Math.Round rounds half to even, so y
			// becomes 6.
			int y = checked((int)System.Math.Round((double)(e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2f)));
			// e.Index is the tab being painted. Only the tab whose index equals SelectedIndex
			// takes the bold branch, so the styling moves when the selection changes and the strip
			// repaints.
			if (tabControl.SelectedIndex == e.Index)
			{
				StringFormat stringFormat = new StringFormat();
				stringFormat.Alignment = StringAlignment.Near;
				stringFormat.LineAlignment = StringAlignment.Center;
				Font font = new Font(TabControl1.Font, FontStyle.Bold);
				// The selected tab is drawn inside the full e.Bounds rectangle. Near alignment
				// puts it at the left edge with no 6-pixel inset, and Center alignment centres it
				// vertically, so the x and y computed above are not used here.
				e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, font, Brushes.Navy, e.Bounds, new StringFormat(stringFormat));
			}
			else
			{
				// Unselected tabs use the form's own Font property, not the tab control's font
				// that was measured above. If the two fonts differ, the centring is based on the
				// other font's height.
				graphics.DrawString(text, Font, Brushes.Black, (float)x, (float)y);
			}
		}
		
		private void btnClose_Click(object sender, EventArgs e)
		{
			Close();
		}
		
		/// <summary>
		/// Inserts rows into whichever grid last received a mouse down, as recorded in
		/// TPITRMod1.activeSpread. That grid may be on a tab other than the one showing. Focus that
		/// reaches a grid by keyboard does not change the field.
		/// </summary>
		private void mnuInsertRow_Click(object sender, EventArgs e)
		{
			TPITRMod1.InsertRows(TPITRMod1.activeSpread);
		}

		/// <summary>
		/// Deletes rows in the grid last recorded by a mouse down, the same target rule as for
		/// Insert Row.
		/// </summary>
		private void mnuDeleteRow_Click(object sender, EventArgs e)
		{
			TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
		}
		
		/// <summary>
		/// Advance handlers, one per grid. When the user moves forward past the last cell, the
		/// grid's sheet gets one more row, so entry can carry on without using the Insert Row menu.
		/// Moving backward (AdvanceNext false) changes nothing.
		/// </summary>
		private void sprDtlsSHEndPreviousYearUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsSHEndPreviousYearUC_Sheet1;
                // Each forward advance adds exactly one empty row at the end; the checked addition
                // throws rather than wrapping if RowCount were at int.MaxValue.
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsEquityShareEndPrvYr_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsEquityShareEndPrvYr_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprSHDtlsAnyTimePrevYearUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprSHDtlsAnyTimePrevYearUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsSHEndPreviousYearSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsSHEndPreviousYearSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}

        private void sprDtlsShareAppMoneyAlltEndPrvYr_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }
        private void sprSHDtlsAnyTimePrevYearSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprSHDtlsAnyTimePrevYearSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		/// <summary>
		/// From here the handlers serve the ten grids of the third tab. The pattern is the same:
		/// each handler only grows its own Sheet1.
		/// </summary>
		private void sprDtlsBldLandResHouseUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsBldLandResHouseUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsBldLandNotResHouseUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsBldLandNotResHouseUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsListedEquitySharesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsListedEquitySharesUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsUnListedEquitySharesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsUnListedEquitySharesUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsOtherSecuritiesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsOtherSecuritiesUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsCapitalContributionOthEntityUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsCapitalContributionOthEntityUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsLoansAdvancesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsLoansAdvancesUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsVehiclestransportUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsVehiclestransportUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsJewelleryArchCollectionsUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsJewelleryArchCollectionsUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		
        /// <summary>
        /// Liabilities grid of the third tab; same one-row growth on a forward advance.
        /// </summary>
        private void sprDtlsLiabilitiesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsLiabilitiesUC_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		/// <summary>
		/// Grids of the fourth tab start here. Their handlers are not in the same order as the
		/// SetSpreadWidth case, but each is still tied to its own grid and sheet.
		/// </summary>
		private void sprDtlsBldLandNotResHouseSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsBldLandNotResHouseSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsLoansAdvancesSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsLoansAdvancesSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsCapitalContributionSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsCapitalContributionSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsBldLandResHouseSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsBldLandResHouseSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsVehiclestransportSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsVehiclestransportSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsJewelleryAcquiredSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsJewelleryAcquiredSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsLiabilitiesSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsLiabilitiesSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
			
		/// <summary>
		/// Share and securities acquisition grid of the fourth tab; grows by one row on a forward
		/// advance like the others.
		/// </summary>
		private void sprDtlsAcqustSharesSecuritiesSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsAcqustSharesSecuritiesSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprDtlsArchaeologicalCollctSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
                FarPoint.Win.Spread.SheetView sheetView = sprDtlsArchaeologicalCollctSU_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		/// <summary>
		/// Mouse-down handlers, one per grid. Each one overwrites the shared TPITRMod1.activeSpread
		/// with its own grid, which is the target of the Insert Row and Delete Row menu items. The
		/// last grid clicked wins, and nothing clears the field when focus moves away.
		/// </summary>
		private void sprDtlsSHEndPreviousYearUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsSHEndPreviousYearUC;
		}
		private void sprDtlsEquityShareEndPrvYr_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsEquityShareEndPrvYr;
		}
		private void sprSHDtlsAnyTimePrevYearUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSHDtlsAnyTimePrevYearUC;
		}
		private void sprDtlsSHEndPreviousYearSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsSHEndPreviousYearSU;
		}
        /// <summary>
        /// Share application money grid of the second tab; also sets itself as the active grid.
        /// </summary>
        private void sprDtlsShareAppMoneyAlltEndPrvYr_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsShareAppMoneyAlltEndPrvYr;
        }
        private void sprSHDtlsAnyTimePrevYearSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSHDtlsAnyTimePrevYearSU;
		}
		private void sprDtlsBldLandResHouseUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsBldLandResHouseUC;
		}
		private void sprDtlsBldLandNotResHouseUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsBldLandNotResHouseUC;
		}
		private void sprDtlsListedEquitySharesUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsListedEquitySharesUC;
		}
		private void sprDtlsUnListedEquitySharesUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsUnListedEquitySharesUC;
		}
		private void sprDtlsOtherSecuritiesUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsOtherSecuritiesUC;
		}
		private void sprDtlsCapitalContributionOthEntityUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsCapitalContributionOthEntityUC;
		}
		private void sprDtlsLoansAdvancesUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsLoansAdvancesUC;
		}
		private void sprDtlsVehiclestransportUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsVehiclestransportUC;
		}
		private void sprDtlsJewelleryArchCollectionsUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsJewelleryArchCollectionsUC;
		}
        /// <summary>
        /// Liabilities grid of the third tab; records itself as the target for the row menu items.
        /// </summary>
        private void sprDtlsLiabilitiesUC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsLiabilitiesUC;
		}
		private void sprDtlsBldLandNotResHouseSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsBldLandNotResHouseSU;
		}
		private void sprDtlsLoansAdvancesSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsLoansAdvancesSU;
		}
		private void sprDtlsCapitalContributionSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsCapitalContributionSU;
		}
		private void sprDtlsBldLandResHouseSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsBldLandResHouseSU;
		}
		private void sprDtlsVehiclestransportSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsVehiclestransportSU;
		}
		private void sprDtlsJewelleryAcquiredSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsJewelleryAcquiredSU;
		}
		private void sprDtlsLiabilitiesSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsLiabilitiesSU;
		}
		private void sprDtlsAcqustSharesSecuritiesSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsAcqustSharesSecuritiesSU;
		}
		/// <summary>
		/// Last of the mouse-down handlers; the archaeological collection grid of the fourth tab
		/// becomes the menu target.
		/// </summary>
		private void sprDtlsArchaeologicalCollctSU_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDtlsArchaeologicalCollctSU;
		}
		/// <summary>
		/// Leave and Enter handlers come in pairs for each grid. Leaving a grid passes it to
		/// TPITRMod1.MinimisedSprad and entering passes it to TPITRMod1.MaximiseSpread. Both act on
		/// a named field rather than on sender, so each pair only works for the grid it names.
		/// </summary>
		private void sprDtlsSHEndPreviousYearUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsSHEndPreviousYearUC);
		}
		/// <summary>
		/// Enter pairs with the Leave above: the same grid goes to MaximiseSpread whenever it gains
		/// focus.
		/// </summary>
		private void sprDtlsSHEndPreviousYearUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsSHEndPreviousYearUC);
		}
		private void sprSHDtlsAnyTimePrevYearUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprSHDtlsAnyTimePrevYearUC);
		}
		private void sprSHDtlsAnyTimePrevYearUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprSHDtlsAnyTimePrevYearUC);
		}
		private void sprDtlsSHEndPreviousYearSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsSHEndPreviousYearSU);
		}
		private void sprDtlsSHEndPreviousYearSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsSHEndPreviousYearSU);
		}
        private void sprDtlsShareAppMoneyAlltEndPrvYr_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsShareAppMoneyAlltEndPrvYr);
        }
        private void sprDtlsShareAppMoneyAlltEndPrvYr_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsShareAppMoneyAlltEndPrvYr);
        }
        private void sprSHDtlsAnyTimePrevYearSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprSHDtlsAnyTimePrevYearSU);
		}
		private void sprSHDtlsAnyTimePrevYearSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprSHDtlsAnyTimePrevYearSU);
		}
		private void sprDtlsBldLandResHouseUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsBldLandResHouseUC);
		}
		private void sprDtlsBldLandResHouseUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsBldLandResHouseUC);
		}
		private void sprDtlsBldLandNotResHouseUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsBldLandNotResHouseUC);
		}
		private void sprDtlsBldLandNotResHouseUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsBldLandNotResHouseUC);
		}
		private void sprDtlsListedEquitySharesUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsListedEquitySharesUC);
		}
		private void sprDtlsListedEquitySharesUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsListedEquitySharesUC);
		}
		/// <summary>
		/// Despite its name, this handler acts on the unlisted equity shares grid of the third tab,
		/// which it passes to MinimisedSprad on Leave.
		/// </summary>
		private void sprUnlisted_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsUnListedEquitySharesUC);
		}
		/// <summary>
		/// Enter counterpart of sprUnlisted_Leave; it maximises the unlisted equity shares grid.
		/// </summary>
		private void sprUnlisted_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsUnListedEquitySharesUC);
		}
		private void sprDtlsOtherSecuritiesUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsOtherSecuritiesUC);
		}
		private void sprDtlsOtherSecuritiesUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsOtherSecuritiesUC);
		}
		private void sprDtlsCapitalContributionOthEntityUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsCapitalContributionOthEntityUC);
		}
		private void sprDtlsCapitalContributionOthEntityUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsCapitalContributionOthEntityUC);
		}
		private void sprDtlsLoansAdvancesUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsLoansAdvancesUC);
		}
		private void sprDtlsLoansAdvancesUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsLoansAdvancesUC);
		}
		private void sprDtlsVehiclestransportUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsVehiclestransportUC);
		}
		private void sprDtlsVehiclestransportUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsVehiclestransportUC);
		}
		private void sprDtlsJewelleryArchCollectionsUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsJewelleryArchCollectionsUC);
		}
		private void sprDtlsJewelleryArchCollectionsUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsJewelleryArchCollectionsUC);
		}
		private void sprDtlsLiabilitiesUC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsLiabilitiesUC);
		}
		private void sprDtlsLiabilitiesUC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsLiabilitiesUC);
		}
		private void sprDtlsBldLandResHouseSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsBldLandResHouseSU);
		}
		private void sprDtlsBldLandResHouseSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsBldLandResHouseSU);
		}
		private void sprDtlsBldLandNotResHouseSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsBldLandNotResHouseSU);
		}
		private void sprDtlsBldLandNotResHouseSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsBldLandNotResHouseSU);
		}
		private void sprDtlsLoansAdvancesSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsLoansAdvancesSU);
		}
		private void sprDtlsLoansAdvancesSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsLoansAdvancesSU);
		}
		private void sprDtlsCapitalContributionSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsCapitalContributionSU);
		}
		private void sprDtlsCapitalContributionSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsCapitalContributionSU);
		}
		/// <summary>
		/// Fourth-tab grid for acquired shares and securities; same Leave and Enter pairing.
		/// </summary>
		private void sprDtlsAcqustSharesSecuritiesSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsAcqustSharesSecuritiesSU);
		}
		private void sprDtlsAcqustSharesSecuritiesSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsAcqustSharesSecuritiesSU);
		}
		private void sprDtlsVehiclestransportSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsVehiclestransportSU);
		}
		private void sprDtlsVehiclestransportSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsVehiclestransportSU);
		}
		private void sprDtlsJewelleryAcquiredSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsJewelleryAcquiredSU);
		}
		private void sprDtlsJewelleryAcquiredSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsJewelleryAcquiredSU);
		}
		/// <summary>
		/// Leave for the archaeological collection grid. Its Enter counterpart is FpSpread30_Enter
		/// below, not a handler named after this grid.
		/// </summary>
		private void sprDtlsArchaeologicalCollctSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsArchaeologicalCollctSU);
		}
		/// <summary>
		/// Despite its name, this Enter handler maximises the archaeological collection grid,
		/// completing the pair with the Leave handler above.
		/// </summary>
		private void FpSpread30_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsArchaeologicalCollctSU);
		}
		private void sprDtlsLiabilitiesSU_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsLiabilitiesSU);
		}
		/// <summary>
		/// Enter for the liabilities grid of the fourth tab, matching the Leave handler just above.
		/// </summary>
		private void sprDtlsLiabilitiesSU_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsLiabilitiesSU);
		}
		/// <summary>
		/// Leave and Enter pair for the equity share grid of the first tab, following the same
		/// pattern as the rest.
		/// </summary>
		private void sprDtlsEquityShareEndPrvYr_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDtlsEquityShareEndPrvYr);
		}
		/// <summary>
		/// Enter for the first tab's equity share grid; maximises it on focus.
		/// </summary>
		private void sprDtlsEquityShareEndPrvYr_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprDtlsEquityShareEndPrvYr);
		}
	}
}
