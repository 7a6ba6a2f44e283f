/*
 * Fills the sprITRDetails grid from one of many in-memory DataTables, picked by the string in
 * ITRDetailsTag. ITRDetailsLoad first resets the grid, except for two tags that keep their current
 * rows, and sets txtITRDetails to zero. It then copies each table row's col1, col2, … values into
 * grid columns 0, 1, … and grows the grid so a blank row stays below the copied data. Two tags
 * show at most a single row, and one starts from a four-row grid. The method ends by calling
 * sprITRDetails_Change directly, so that handler runs after a load whichever branch was taken.
 */
using System.Data;
using System.Windows.Forms;
using System.Xml.XPath;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR7U_24 : Form
{
	/// <summary>
	/// Key that ITRDetailsLoad reads to choose the source DataTable and grid layout. It is compared
	/// with binary, case-sensitive string comparison, so "bs_othres" matches no branch. A value
	/// that matches nothing still clears the grid and zeroes the text box.
	/// </summary>
	private string ITRDetailsTag;

	/// <summary>
	/// Each branch uses the same copy pattern; only the source table, the number of columns copied
	/// and the starting row count differ. The checked context makes the (short) casts of row counts
	/// throw OverflowException instead of wrapping when a table holds more rows than a short can
	/// index.
	/// </summary>
	private void ITRDetailsLoad()
	{
		checked
		{
			// The non-short-circuit | evaluates both comparisons. For BP_IncCredited and
			// BP_Expendebited the reset is skipped, so the grid keeps its current row count and
			// any cells the copy loop does not overwrite.
			if (!(Operators.CompareString(ITRDetailsTag, "BP_IncCredited", TextCompare: false) == 0 | Operators.CompareString(ITRDetailsTag, "BP_Expendebited", TextCompare: false) == 0))
			{
				// Setting RowCount to 0 first drops every existing row, so the following resize to
				// 2 starts from empty cells rather than keeping old text.
				sprITRDetails_Sheet1.RowCount = 0;
				// Two empty rows are the baseline. An empty source table (Rows.Count 0 gives
				// lastRow −1, so the loop never runs) leaves exactly these two blank rows.
				sprITRDetails_Sheet1.RowCount = 2;
			}
			// Sets the text box to "0" before any branch runs, so a tag that matches no branch
			// still shows zero instead of the previous total.
			txtITRDetails.Text = Conversions.ToString(0);
			string tag = ITRDetailsTag;
			if (Operators.CompareString(tag, "BS_OthRes", TextCompare: false) == 0)
			{
				checked
				{
					// lastRow is inclusive, which is why the loop below uses <=. For example, 3
					// table rows give lastRow 2 and rows 0, 1 and 2 are copied.
					short lastRow = (short)(dtBS_OthRes.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						// Adds one grid row whenever the current row reaches the last grid row, so
						// one blank row always stays below the data. Trace from 2 rows with 3
						// table rows: row 0 (0 ≥ 1 no), row 1 (1 ≥ 1, grow to 3), row 2 (2 ≥ 2,
						// grow to 4), giving three filled rows and one blank.
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						// Column names are fixed as col1, col2, …, and table column colN goes to
						// grid column N−1. A DBNull value turns into an empty string through
						// ToString, and a missing column name throws ArgumentException from the
						// DataRow indexer.
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtBS_OthRes.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtBS_OthRes.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "BP_IncCredited", TextCompare: false) == 0)
			{
				checked
				{
					// For BP_IncCredited the grid was not reset, so growth starts from whatever
					// row count the grid already had.
					short lastRow = (short)(dtBP_IncCredited.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtBP_IncCredited.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_IncCredited.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "BP_Exempt", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtBP_Exempt.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtBP_Exempt.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_Exempt.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "BP_Expendebited", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtBP_Expendebited.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtBP_Expendebited.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_Expendebited.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "ER_Expenses", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtER_Expenses.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtER_Expenses.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtER_Expenses.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "ER_OthInc", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtER_OthInc.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						// This table carries a third value, written into grid column 2. Most other
						// two-column branches fill only columns 0 and 1.
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtER_OthInc.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtER_OthInc.Rows[row]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[row, 2].Text = dtER_OthInc.Rows[row]["col3"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "EC_CapitalExp", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtEC_CapitalExp.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtEC_CapitalExp.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtEC_CapitalExp.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "EC_OthInc", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtEC_OthInc.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtEC_OthInc.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtEC_OthInc.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "AI_OthInc", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtAI_OthInc.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtAI_OthInc.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtAI_OthInc.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "STCG_DeemedCG", TextCompare: false) == 0)
			{
				checked
				{
					// Five values per row (col1..col5), written into grid columns 0 to 4.
					short lastRow = (short)(dtSTCG_DeemedCG.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_DeemedCG.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_DeemedCG.Rows[row]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_DeemedCG.Rows[row]["col3"].ToString();
						sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_DeemedCG.Rows[row]["col4"].ToString();
						sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_DeemedCG.Rows[row]["col5"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "STCG_6FDed", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtSTCG_6FDed.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_6FDed.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_6FDed.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "STCG_2a", TextCompare: false) == 0)
			{
				// This branch shows a single row and no spare blank row. RowCount is forced to 1
				// whatever the reset above left behind.
				sprITRDetails_Sheet1.RowCount = 1;
				// Only the first table row is read, and any further rows are ignored. With an
				// empty table the single grid row stays blank.
				if (dtSTCG_2a.Rows.Count > 0)
				{
					checked
					{
						sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "STCG_LandDed", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtSTCG_LandDed.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_LandDed.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_LandDed.Rows[row]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_LandDed.Rows[row]["col3"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "STCG_Land", TextCompare: false) == 0)
			{
				checked
				{
					// The widest branch copies nine values per row (col1..col9) into grid columns
					// 0 to 8, the same layout LTCG_Land uses below.
					short lastRow = (short)(dtSTCG_Land.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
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
				}
			}
			else if (Operators.CompareString(tag, "LTCG_2dDed", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtLTCG_2dDed.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_2dDed.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_2dDed.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "LTCG_2a", TextCompare: false) == 0)
			{
				// Same single-row handling as STCG_2a: one grid row, filled from table row 0 only
				// when the table is not empty.
				sprITRDetails_Sheet1.RowCount = 1;
				if (dtLTCG_2a.Rows.Count > 0)
				{
					checked
					{
						sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "LTCG_10dDed", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtLTCG_10dDed.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_10dDed.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_10dDed.Rows[row]["col2"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "LTCG_DeemedInc", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtLTCG_DeemedInc.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_DeemedInc.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_DeemedInc.Rows[row]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_DeemedInc.Rows[row]["col3"].ToString();
						sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_DeemedInc.Rows[row]["col4"].ToString();
						sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_DeemedInc.Rows[row]["col5"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "LTCG_Improve", TextCompare: false) == 0)
			{
				// The grid is resized to four rows before copying, so short tables still show four
				// rows. With 2 table rows, rows 2 and 3 stay blank.
				sprITRDetails_Sheet1.RowCount = 4;
				checked
				{
					short lastRow = (short)(dtLTCG_Improve.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						// Growth starts only at row 3 here. With 5 table rows, row 3 (3 ≥ 3) grows
						// the grid to 5 and row 4 (4 ≥ 4) grows it to 6, leaving one blank row.
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Improve.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Improve.Rows[row]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Improve.Rows[row]["col3"].ToString();
						sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Improve.Rows[row]["col4"].ToString();
					}
				}
			}
			else if (Operators.CompareString(tag, "LTCG_Land", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtLTCG_Land.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						// Nine values per row, the same column mapping as the STCG_Land branch.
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
				}
			}
			else if (Operators.CompareString(tag, "LTCG_LandDed", TextCompare: false) == 0)
			{
				checked
				{
					short lastRow = (short)(dtLTCG_LandDed.Rows.Count - 1);
					for (short row = 0; row <= lastRow; row = (short)unchecked(row + 1))
					{
						if (row >= sprITRDetails_Sheet1.RowCount - 1)
						{
							sprITRDetails_Sheet1.RowCount += 1;
						}
						// Three values per row, written into grid columns 0 to 2, matching
						// STCG_LandDed.
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_LandDed.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_LandDed.Rows[row]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_LandDed.Rows[row]["col3"].ToString();
					}
				}
			}
			// Called directly with null sender and arguments, after the cells are filled and
			// txtITRDetails has been set to "0". It runs for every tag, including ones that
			// matched no branch.
			sprITRDetails_Change(null, null);
		}
	}
}
