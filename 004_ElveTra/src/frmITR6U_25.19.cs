/*
 * Copies each assessment-year deduction entry from Schedule 10AA of the parsed return into
 * sprSch10AA_Sheet1, one row per entry, then invokes the sheet's change handler.
 */
using FarPoint.Win.Spread;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.DedUs10DetailJSon.UndertakingJSon;

namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		private void ImportSchedule10AA(ref ITR6JSon ITR6)
		{
			
			if (!Information.IsNothing(ITR6.Schedule10AA))
			{
				i = 0;
				if (!Information.IsNothing(ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy))
				{
				    foreach (DedFromUndertakingWithAyJSon ObjDedFromUndertakingWithAyJSon  in ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
					{
						// Adds a row whenever the write index reaches the last row, so an empty
						// row stays below the data; with 3 rows, index 2 grows it to 4.
						if (i >= sprSch10AA_Sheet1.RowCount - 1)
							sprSch10AA_Sheet1.RowCount += 1;
						
						sprSch10AA_Sheet1.Cells[i, 0].Text= ObjDedFromUndertakingWithAyJSon.AssmtYrUnit;
						sprSch10AA_Sheet1.Cells[i, 1].Value= ObjDedFromUndertakingWithAyJSon.DedUs10Sub;
						
						i++;
					}
				}
			}
		
			// Runs even when the schedule is absent and nothing was written.
			sprSch10AA_Change(null, null);
		}
		
	}
}
