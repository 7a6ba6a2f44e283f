/*
 * Fills the sprITRDetails detail grid from one of several in-memory DataTables, chosen by the
 * string in ITRDetailsTag. ITRDetailsLoad resets the grid and the txtITRDetails box, then copies
 * each table's colN fields, in order, into grid columns 0, 1, 2 and so on, row by row. Most cases
 * grow the grid as they go, so one blank row always trails the data. After the copy it calls the
 * grid's change handler, so whatever that handler derives from the grid runs on the newly loaded
 * rows.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		/// <summary>
		/// Reads the shared ITRDetailsTag and this form's dt* tables. A tag with no matching case
		/// leaves two empty rows and "0" in the text box. All copying is text: each cell gets the
		/// field's ToString result, and this method never sets the column count.
		/// </summary>
		private void ITRDetailsLoad()
		{
			// Setting the count to zero first drops the rows of any earlier load before the two
			// starting rows are recreated.
			sprITRDetails_Sheet1.RowCount = 0;
			sprITRDetails_Sheet1.RowCount = 2;
			// Conversions.ToString(0) yields "0", so the box starts at zero before the change
			// handler runs at the end.
			txtITRDetails.Text = Conversions.ToString(0);
			// A C# string switch compares with ordinal, case-sensitive equality, so a tag that
			// differs only in case falls through every case.
			switch (ITRDetailsTag)
			{
				// Fixed two-row layout: column 0 holds constant labels and column 1 takes col2 of
				// table rows 0 and 1. Unlike the other loops, this one never adds rows.
				case "BP_IncCredited":
					sprITRDetails_Sheet1.RowCount = 2;
					sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
					sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
					// Inside a checked block, the cast of Rows.Count - 1 to short throws
					// OverflowException once a table has more than 32768 rows. With zero rows the
					// bound is -1, so the loop body never runs. Both rules hold for every loop in
					// this method.
					checked
					{
						for (short row = 0; row <= (short)(dtBP_IncCredited.Rows.Count - 1); row++)
						{
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_IncCredited.Rows[row]["col2"].ToString();
						}
						break;
					}
				case "LTCG_Improve":
				{
					// Starts from four rows instead of two, so growth begins at row 3. With 5 data
					// rows, row 3 raises the count to 5 and row 4 raises it to 6, leaving row 5
					// blank.
					sprITRDetails_Sheet1.RowCount = 4;
					checked
					{
						for (short row = 0; row <= (short)(dtLTCG_Improve.Rows.Count - 1); row++)
						{
							// Growth keeps a spare row after the last filled one. Starting at 2
							// rows with 3 data rows, row 1 raises the count to 3 and row 2 raises
							// it to 4, so rows 0 to 2 hold data and row 3 stays blank. With one
							// data row, the count stays at 2.
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Improve.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Improve.Rows[row]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Improve.Rows[row]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Improve.Rows[row]["col4"].ToString();
						}
						break;
					}
				}
				// Two-column copy of col1 and col2, with the same growth rule, starting from the
				// two rows set at the top.
				case "LTCG_9dDed":
					checked
					{
						for (short row = 0; row <= (short)(dtLTCG_9dDed.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_9dDed.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_9dDed.Rows[row]["col2"].ToString();
						}
						break;
					}
				case "LTCG_2a":
					// Single-row layout: only the first table row is shown and any further rows
					// are ignored. An empty table leaves the one row blank.
					sprITRDetails_Sheet1.RowCount = 1;
					// This guard keeps Rows[0] from being read on an empty table.
					if (dtLTCG_2a.Rows.Count > 0)
					{
						sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
					}
					break;
				// Six columns: col1 to col6 go into grid columns 0 to 5.
				case "LTCG_DeemedInc":
				{
					checked
					{
						for (short row = 0; row <= (short)(dtLTCG_DeemedInc.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_DeemedInc.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_DeemedInc.Rows[row]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_DeemedInc.Rows[row]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_DeemedInc.Rows[row]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_DeemedInc.Rows[row]["col5"].ToString();
							sprITRDetails_Sheet1.Cells[row, 5].Text = dtLTCG_DeemedInc.Rows[row]["col6"].ToString();
						}
						break;
					}
				}
				// Nine columns: col1 to col9 go into grid columns 0 to 8. The sheet must already
				// have at least nine columns, since nothing here widens it.
				case "LTCG_Land":
				{
					checked
					{
						for (short row = 0; row <= (short)(dtLTCG_Land.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Land.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Land.Rows[row]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Land.Rows[row]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Land.Rows[row]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_Land.Rows[row]["col5"].ToString();
							sprITRDetails_Sheet1.Cells[row, 5].Text = dtLTCG_Land.Rows[row]["col6"].ToString();
							sprITRDetails_Sheet1.Cells[row, 6].Text = dtLTCG_Land.Rows[row]["col7"].ToString();
							sprITRDetails_Sheet1.Cells[row, 7].Text = dtLTCG_Land.Rows[row]["col8"].ToString();
							sprITRDetails_Sheet1.Cells[row, 8].Text = dtLTCG_Land.Rows[row]["col9"].ToString();
						}
						break;
					}
				}
				// Three columns, col1 to col3, with the usual trailing blank row.
				case "LTCG_LandDed":
				{
					checked
					{
						for (short row = 0; row <= (short)(dtLTCG_LandDed.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_LandDed.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_LandDed.Rows[row]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_LandDed.Rows[row]["col3"].ToString();
						}
						break;
					}
				}
				// Five columns, col1 to col5 into grid columns 0 to 4.
				case "STCG_DeemedCG":
				{
					checked
					{
						for (short row = 0; row <= (short)(dtSTCG_DeemedCG.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_DeemedCG.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_DeemedCG.Rows[row]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_DeemedCG.Rows[row]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_DeemedCG.Rows[row]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_DeemedCG.Rows[row]["col5"].ToString();
						}
						break;
					}
				}
				// Same single-row layout and empty-table guard as LTCG_2a, reading dtSTCG_2a.
				case "STCG_2a":
					sprITRDetails_Sheet1.RowCount = 1;
					if (dtSTCG_2a.Rows.Count > 0)
					{
						sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
					}
					break;
				// Two columns, following the same pattern as LTCG_9dDed.
				case "STCG_6FDed":
					checked
					{
						for (short row = 0; row <= (short)(dtSTCG_6FDed.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_6FDed.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_6FDed.Rows[row]["col2"].ToString();
						}
						break;
					}
				// Three columns, following the same pattern as LTCG_LandDed, reading
				// dtSTCG_LandDed.
				case "STCG_LandDed":
				{
					checked
					{
						for (short row = 0; row <= (short)(dtSTCG_LandDed.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_LandDed.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_LandDed.Rows[row]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_LandDed.Rows[row]["col3"].ToString();
						}
						break;
					}
				}
				// Nine-column copy matching LTCG_Land, reading dtSTCG_Land.
				case "STCG_Land":
				{
					checked
					{
						for (short row = 0; row <= (short)(dtSTCG_Land.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_Land.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_Land.Rows[row]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_Land.Rows[row]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_Land.Rows[row]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_Land.Rows[row]["col5"].ToString();
							sprITRDetails_Sheet1.Cells[row, 5].Text = dtSTCG_Land.Rows[row]["col6"].ToString();
							sprITRDetails_Sheet1.Cells[row, 6].Text = dtSTCG_Land.Rows[row]["col7"].ToString();
							sprITRDetails_Sheet1.Cells[row, 7].Text = dtSTCG_Land.Rows[row]["col8"].ToString();
							sprITRDetails_Sheet1.Cells[row, 8].Text = dtSTCG_Land.Rows[row]["col9"].ToString();
						}
						break;
					}
				}
				// The PL_TR_OOR, PL_TR_ODE, PL_AOI, PL_OthEx and PL_BadD cases share one
				// two-column pattern, each reading its own table.
				case "PL_TR_OOR":
					checked
					{
						for (short row = 0; row <= (short)(dtPL_TR_OOR.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_OOR.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_OOR.Rows[row]["col2"].ToString();
						}
						break;
					}
				case "PL_TR_ODE":
					checked
					{
						for (short row = 0; row <= (short)(dtPL_TR_ODE.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_ODE.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_ODE.Rows[row]["col2"].ToString();
						}
						break;
					}
				// Two columns, grown one row at a time just like the neighbouring PL_ cases.
				case "PL_AOI":
					checked
					{
						for (short row = 0; row <= (short)(dtPL_AOI.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_AOI.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_AOI.Rows[row]["col2"].ToString();
						}
						break;
					}
				case "PL_OthEx":
					checked
					{
						for (short row = 0; row <= (short)(dtPL_OthEx.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthEx.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthEx.Rows[row]["col2"].ToString();
						}
						break;
					}
				case "PL_BadD":
					checked
					{
						for (short row = 0; row <= (short)(dtPL_BadD.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_BadD.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_BadD.Rows[row]["col2"].ToString();
						}
						break;
					}
				// Ten columns, col1 to col10 into grid columns 0 to 9, so the sheet must already
				// have at least ten columns.
				case "PL_OthBadD":
				{
					checked
					{
						for (short row = 0; row <= (short)(dtPL_OthBadD.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthBadD.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthBadD.Rows[row]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_OthBadD.Rows[row]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_OthBadD.Rows[row]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_OthBadD.Rows[row]["col5"].ToString();
							sprITRDetails_Sheet1.Cells[row, 5].Text = dtPL_OthBadD.Rows[row]["col6"].ToString();
							// This is the only cell not copied verbatim: the col7 text goes
							// through TPITRMod1.DecodeState and the return value is displayed.
							sprITRDetails_Sheet1.Cells[row, 6].Text = TPITRMod1.DecodeState(dtPL_OthBadD.Rows[row]["col7"].ToString());
							sprITRDetails_Sheet1.Cells[row, 7].Text = dtPL_OthBadD.Rows[row]["col8"].ToString();
							sprITRDetails_Sheet1.Cells[row, 8].Text = dtPL_OthBadD.Rows[row]["col9"].ToString();
							sprITRDetails_Sheet1.Cells[row, 9].Text = dtPL_OthBadD.Rows[row]["col10"].ToString();
						}
						break;
					}
				}
				// Five columns, col1 to col5, with the usual growth rule.
				case "PL_44AE":
					checked
					{
						for (short row = 0; row <= (short)(dtPL_44AE.Rows.Count - 1); row++)
						{
							if (row >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount++;
							}
							sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_44AE.Rows[row]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_44AE.Rows[row]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_44AE.Rows[row]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_44AE.Rows[row]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_44AE.Rows[row]["col5"].ToString();
						}
						break;
					}
				// Two columns, the same as the PL_ two-column cases above.
				case "BP_Exempt":
					{
						checked
						{
							for (short row = 0; row <= (short)(dtBP_Exempt.Rows.Count - 1); row++)
							{
								if (row >= sprITRDetails_Sheet1.RowCount - 1)
								{
									sprITRDetails_Sheet1.RowCount++;
								}
								sprITRDetails_Sheet1.Cells[row, 0].Text = dtBP_Exempt.Rows[row]["col1"].ToString();
								sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_Exempt.Rows[row]["col2"].ToString();
							}
							break;
						}
					}
			}
			// GetObjectValue on null returns null, so the change handler receives null for both
			// sender and event args and must not depend on them. Calling it after the switch, not
			// before, lets it see the loaded cells.
			sprITRDetails_Change(RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(null)), null);
		}
	}
}
