/*
 * Copies the Schedule 10AA undertaking deductions from a parsed ITR6 object into the Schedule 10AA
 * grid, one row per entry, then runs that grid's change handler.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using static BriteRex.API21.ITR6_25MainJson;

namespace ElveTra;

public partial class frmITR6_25 : Form
{
	private void ImportSchedule10AA(ref ITRJSon.ITR6JSon ITR6)
	{
		if (!Information.IsNothing(ITR6.Schedule10AA))
		{
			i = 0;
			if (!Information.IsNothing(ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy))
			{
				foreach (ITRJSon.DedUs10DetailJSon.UndertakingJSon.DedFromUndertakingWithAyJSon item in ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
				{
					// Adds a row once writing would reach the last row, so a spare row stays at
					// the bottom; with RowCount 3, writing row 2 grows it to 4.
					if (i >= checked(sprSch10AA_Sheet1.RowCount - 1))
					{
						SheetView sheetView = sprSch10AA_Sheet1;
						SheetView sheetView2 = sheetView;
						sheetView.RowCount = checked(sheetView2.RowCount + 1);
					}
					sprSch10AA_Sheet1.Cells[i, 0].Text = item.AssmtYrUnit;
					sprSch10AA_Sheet1.Cells[i, 1].Value = item.DedUs10Sub;
					i = checked(i + 1);
				}
			}
		}
		// Runs even when Schedule10AA is null, so the handler still sees the grid's current
		// contents.
		sprSch10AA_Change(null, null);
	}
}
