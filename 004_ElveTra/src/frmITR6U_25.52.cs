/*
 * Fills the sprITRDetails grid with the rows of one DataTable, chosen by the string in
 * ITRDetailsTag, as part of the frmITR6U_25 form. ITRDetailsLoad first empties the grid down to
 * two rows and sets txtITRDetails to "0". It then copies each table row's colN value, as text,
 * into grid column N-1, adding grid rows as needed so that at least one blank row stays below the
 * data. A few tags work differently: LTCG_Improve starts from four rows, LTCG_2a and STCG_2a show
 * a single row, and BP_IncCredited puts two fixed labels beside the table's values. After copying,
 * the grid's change handler is called directly so that anything it derives from the grid is
 * recomputed from the loaded values.
 */
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		/// <summary>
		/// Rebuilds the grid from scratch on every call, so it can be called again after
		/// ITRDetailsTag changes without leftover rows from the previous table. Every value is
		/// written to a cell's Text as a string; no numeric parsing happens here. The tables it
		/// reads are expected to be filled before the call, since each branch only reads their
		/// current rows.
		/// </summary>
		private void ITRDetailsLoad()
		{
			// Dropping to zero rows before setting the real count discards the cells left over
			// from an earlier tag, so the rows added next start empty.
			this.sprITRDetails_Sheet1.RowCount = 0;
			// Two rows is the base size for the growing branches. The growth test below keeps the
			// last grid row blank, so an empty table leaves two blank rows and a one-row table
			// leaves one data row plus one blank row.
			this.sprITRDetails_Sheet1.RowCount = 2;
			// Resets the displayed value to "0" before loading. Conversions.ToString(0) gives "0".
			this.txtITRDetails.Text = Conversions.ToString(0);
			// Each case reads a different form field, but the tags are compared exactly and
			// case-sensitively. A tag that matches no case skips the copy entirely and leaves the
			// two blank rows, and the change handler at the end still runs.
			switch (this.ITRDetailsTag)
			{
			// Copies two columns per row, col1 and col2, into grid columns 0 and 1.
			case "BS_OthReserve":
			{
				// Holds the index of the last table row. For an empty table this is -1, so the
				// loop body never runs and the grid keeps its two blank rows.
				int last = checked(this.dtBS_OthReserve.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					// Grows the grid whenever the row about to be written is the last grid row,
					// which keeps one spare row below the data. Worked example for three table
					// rows, starting from 2 grid rows: num 0 gives 0 >= 1, false. num 1 gives 1 >=
					// 1, so the count becomes 3. num 2 gives 2 >= 2, so the count becomes 4. The
					// result is rows 0 to 2 filled and row 3 blank.
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						// The checked context makes an overflowing count throw OverflowException
						// instead of wrapping to a negative row count. The same holds for every
						// checked step in this method.
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					// Cell column index is always one less than the colN suffix. A DBNull value's
					// ToString gives an empty string, so null fields show as blank cells. A table
					// without a column named col1 makes the indexer throw before any later rows
					// are written.
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtBS_OthReserve.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtBS_OthReserve.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Four columns, col1 to col4, mapped to grid columns 0 to 3.
			case "LTCG_Improve":
			{
				// Raises the base to four rows, so the growth test only triggers from row 3
				// onward. With two table rows the grid keeps 4 rows, two of them blank. With five
				// table rows, num 3 grows it to 5 and num 4 grows it to 6, leaving one blank row.
				this.sprITRDetails_Sheet1.RowCount = 4;
				int num4 = checked(this.dtLTCG_Improve.Rows.Count - 1);
				for (int num = 0; num <= num4; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtLTCG_Improve.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtLTCG_Improve.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtLTCG_Improve.Rows[num]["col3"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 3].Text = this.dtLTCG_Improve.Rows[num]["col4"].ToString();
				}
				break;
			}
			// Shows a single row. Only the first table row is read, so any further rows in
			// dtLTCG_2a are not displayed.
			case "LTCG_2a":
				// Overrides the two-row base, so the grid has no spare blank row in this case.
				this.sprITRDetails_Sheet1.RowCount = 1;
				// Guards the Rows[0] access. An empty table leaves the single grid row blank
				// instead of throwing on a missing row.
				if (this.dtLTCG_2a.Rows.Count > 0)
				{
					this.sprITRDetails_Sheet1.Cells[0, 0].Text = this.dtLTCG_2a.Rows[0]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[0, 1].Text = this.dtLTCG_2a.Rows[0]["col2"].ToString();
				}
				break;
			// Same single-row handling as LTCG_2a, but reading dtSTCG_2a. The count check likewise
			// avoids indexing row 0 of an empty table.
			case "STCG_2a":
				this.sprITRDetails_Sheet1.RowCount = 1;
				if (this.dtSTCG_2a.Rows.Count > 0)
				{
					this.sprITRDetails_Sheet1.Cells[0, 0].Text = this.dtSTCG_2a.Rows[0]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[0, 1].Text = this.dtSTCG_2a.Rows[0]["col2"].ToString();
				}
				break;
			// Two columns per row, using the shared growth rule from a two-row base.
			case "LTCG_9dDed":
			{
				int last = checked(this.dtLTCG_9dDed.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtLTCG_9dDed.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtLTCG_9dDed.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Six columns, col1 to col6, into grid columns 0 to 5. A table with fewer of these
			// columns throws at the first missing name.
			case "LTCG_DeemedInc":
			{
				int last = checked(this.dtLTCG_DeemedInc.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtLTCG_DeemedInc.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtLTCG_DeemedInc.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtLTCG_DeemedInc.Rows[num]["col3"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 3].Text = this.dtLTCG_DeemedInc.Rows[num]["col4"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 4].Text = this.dtLTCG_DeemedInc.Rows[num]["col5"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 5].Text = this.dtLTCG_DeemedInc.Rows[num]["col6"].ToString();
				}
				break;
			}
			// Nine columns, col1 to col9, into grid columns 0 to 8. The grid sheet must already
			// have at least nine columns, because this method never sets the column count.
			case "LTCG_Land":
			{
				int last = checked(this.dtLTCG_Land.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtLTCG_Land.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtLTCG_Land.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtLTCG_Land.Rows[num]["col3"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 3].Text = this.dtLTCG_Land.Rows[num]["col4"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 4].Text = this.dtLTCG_Land.Rows[num]["col5"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 5].Text = this.dtLTCG_Land.Rows[num]["col6"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 6].Text = this.dtLTCG_Land.Rows[num]["col7"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 7].Text = this.dtLTCG_Land.Rows[num]["col8"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 8].Text = this.dtLTCG_Land.Rows[num]["col9"].ToString();
				}
				break;
			}
			// Three columns, col1 to col3, with the shared growth rule.
			case "LTCG_LandDed":
			{
				int last = checked(this.dtLTCG_LandDed.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtLTCG_LandDed.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtLTCG_LandDed.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtLTCG_LandDed.Rows[num]["col3"].ToString();
				}
				break;
			}
			// Five columns, col1 to col5, into grid columns 0 to 4.
			case "STCG_DeemedCG":
			{
				int last = checked(this.dtSTCG_DeemedCG.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtSTCG_DeemedCG.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtSTCG_DeemedCG.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtSTCG_DeemedCG.Rows[num]["col3"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 3].Text = this.dtSTCG_DeemedCG.Rows[num]["col4"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 4].Text = this.dtSTCG_DeemedCG.Rows[num]["col5"].ToString();
				}
				break;
			}
			// Two columns per row. Empty tables leave the two blank base rows.
			case "STCG_6FDed":
			{
				int last = checked(this.dtSTCG_6FDed.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtSTCG_6FDed.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtSTCG_6FDed.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Three columns, matching the layout of the LTCG_LandDed branch but reading
			// dtSTCG_LandDed.
			case "STCG_LandDed":
			{
				int last = checked(this.dtSTCG_LandDed.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtSTCG_LandDed.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtSTCG_LandDed.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtSTCG_LandDed.Rows[num]["col3"].ToString();
				}
				break;
			}
			// Nine columns, the same layout as LTCG_Land but read from dtSTCG_Land. It relies on
			// the sheet having at least nine columns.
			case "STCG_Land":
			{
				int last = checked(this.dtSTCG_Land.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtSTCG_Land.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtSTCG_Land.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtSTCG_Land.Rows[num]["col3"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 3].Text = this.dtSTCG_Land.Rows[num]["col4"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 4].Text = this.dtSTCG_Land.Rows[num]["col5"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 5].Text = this.dtSTCG_Land.Rows[num]["col6"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 6].Text = this.dtSTCG_Land.Rows[num]["col7"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 7].Text = this.dtSTCG_Land.Rows[num]["col8"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 8].Text = this.dtSTCG_Land.Rows[num]["col9"].ToString();
				}
				break;
			}
			// This is the first of several PL_ and PLIAS_ pairs that share one two-column layout.
			// Each reads its own table, so the two tags of a pair can show different rows.
			case "PL_TR_OOR":
			{
				int last = checked(this.dtPL_TR_OOR.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPL_TR_OOR.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPL_TR_OOR.Rows[num]["col2"].ToString();
				}
				break;
			}
			// PLIAS counterpart of PL_TR_OOR, with the same two-column copy from its own table.
			case "PLIAS_TR_OOR":
			{
				int last = checked(this.dtPLIAS_TR_OOR.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPLIAS_TR_OOR.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPLIAS_TR_OOR.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Two columns, following the same pattern as the other PL_ tags.
			case "PL_TR_ODE":
			{
				int last = checked(this.dtPL_TR_ODE.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPL_TR_ODE.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPL_TR_ODE.Rows[num]["col2"].ToString();
				}
				break;
			}
			// PLIAS counterpart of PL_TR_ODE, with two columns from dtPLIAS_TR_ODE.
			case "PLIAS_TR_ODE":
			{
				int last = checked(this.dtPLIAS_TR_ODE.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPLIAS_TR_ODE.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPLIAS_TR_ODE.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Two columns from dtPL_AOI, using the shared growth rule.
			case "PL_AOI":
			{
				int last = checked(this.dtPL_AOI.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPL_AOI.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPL_AOI.Rows[num]["col2"].ToString();
				}
				break;
			}
			// PLIAS counterpart of PL_AOI, with two columns.
			case "PLIAS_AOI":
			{
				int last = checked(this.dtPLIAS_AOI.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPLIAS_AOI.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPLIAS_AOI.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Two columns from dtPL_OthEx.
			case "PL_OthEx":
			{
				int last = checked(this.dtPL_OthEx.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPL_OthEx.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPL_OthEx.Rows[num]["col2"].ToString();
				}
				break;
			}
			// PLIAS counterpart of PL_OthEx, with two columns.
			case "PLIAS_OthEx":
			{
				int last = checked(this.dtPLIAS_OthEx.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPLIAS_OthEx.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPLIAS_OthEx.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Two columns from dtPL_BadD.
			case "PL_BadD":
			{
				int last = checked(this.dtPL_BadD.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPL_BadD.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPL_BadD.Rows[num]["col2"].ToString();
				}
				break;
			}
			// PLIAS counterpart of PL_BadD, with two columns.
			case "PLIAS_BadD":
			{
				int last = checked(this.dtPLIAS_BadD.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPLIAS_BadD.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPLIAS_BadD.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Two columns from dtPLIAS_ItemsRecls. This tag has no PL_ counterpart among these
			// cases.
			case "PLIAS_ItemsRecls":
			{
				int last = checked(this.dtPLIAS_ItemsRecls.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPLIAS_ItemsRecls.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPLIAS_ItemsRecls.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Two columns from dtPLIAS_ItemsNotRecls, handled like ItemsRecls.
			case "PLIAS_ItemsNotRecls":
			{
				int last = checked(this.dtPLIAS_ItemsNotRecls.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPLIAS_ItemsNotRecls.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPLIAS_ItemsNotRecls.Rows[num]["col2"].ToString();
				}
				break;
			}
			// The widest layout in this method: ten columns, col1 to col10, into grid columns 0 to
			// 9. The sheet needs at least ten columns for these writes.
			case "PL_OthBadD":
			{
				int last = checked(this.dtPL_OthBadD.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPL_OthBadD.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPL_OthBadD.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtPL_OthBadD.Rows[num]["col3"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 3].Text = this.dtPL_OthBadD.Rows[num]["col4"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 4].Text = this.dtPL_OthBadD.Rows[num]["col5"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 5].Text = this.dtPL_OthBadD.Rows[num]["col6"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 6].Text = this.dtPL_OthBadD.Rows[num]["col7"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 7].Text = this.dtPL_OthBadD.Rows[num]["col8"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 8].Text = this.dtPL_OthBadD.Rows[num]["col9"].ToString();
					// col10 goes to index 9, which keeps the one-less mapping even past
					// single-digit suffixes.
					this.sprITRDetails_Sheet1.Cells[num, 9].Text = this.dtPL_OthBadD.Rows[num]["col10"].ToString();
				}
				break;
			}
			// PLIAS counterpart of PL_OthBadD, with the same ten-column copy from its own table.
			case "PLIAS_OthBadD":
			{
				int last = checked(this.dtPLIAS_OthBadD.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPLIAS_OthBadD.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPLIAS_OthBadD.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtPLIAS_OthBadD.Rows[num]["col3"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 3].Text = this.dtPLIAS_OthBadD.Rows[num]["col4"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 4].Text = this.dtPLIAS_OthBadD.Rows[num]["col5"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 5].Text = this.dtPLIAS_OthBadD.Rows[num]["col6"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 6].Text = this.dtPLIAS_OthBadD.Rows[num]["col7"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 7].Text = this.dtPLIAS_OthBadD.Rows[num]["col8"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 8].Text = this.dtPLIAS_OthBadD.Rows[num]["col9"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 9].Text = this.dtPLIAS_OthBadD.Rows[num]["col10"].ToString();
				}
				break;
			}
			// Five columns, col1 to col5, from dtPL_44AE.
			case "PL_44AE":
			{
				int last = checked(this.dtPL_44AE.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPL_44AE.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPL_44AE.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtPL_44AE.Rows[num]["col3"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 3].Text = this.dtPL_44AE.Rows[num]["col4"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 4].Text = this.dtPL_44AE.Rows[num]["col5"].ToString();
				}
				break;
			}
			// PLIAS counterpart of PL_44AE, with the same five-column copy.
			case "PLIAS_44AE":
			{
				int last = checked(this.dtPLIAS_44AE.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtPLIAS_44AE.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtPLIAS_44AE.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtPLIAS_44AE.Rows[num]["col3"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 3].Text = this.dtPLIAS_44AE.Rows[num]["col4"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 4].Text = this.dtPLIAS_44AE.Rows[num]["col5"].ToString();
				}
				break;
			}
			// Two columns from dtBP_Exempt, with the shared growth rule.
			case "BP_Exempt":
			{
				int last = checked(this.dtBP_Exempt.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtBP_Exempt.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtBP_Exempt.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Uses a fixed two-row layout. Column 0 holds labels set here, and column 1 takes the
			// values from the table.
			case "BP_IncCredited":
			{
				// Sets the count explicitly, although it already equals the base of two. The loop
				// below never grows the grid.
				this.sprITRDetails_Sheet1.RowCount = 2;
				// Labels come from code, not from the table. Table row 0 therefore pairs with the
				// first label and row 1 with the second, so the table's row order decides which
				// value sits beside which label.
				this.sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
				this.sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
				int num55 = checked(this.dtBP_IncCredited.Rows.Count - 1);
				// Writes row num of the grid without the growth test, so only tables of up to two
				// rows line up with the two labelled rows.
				for (int num = 0; num <= num55; num = checked(num + 1))
				{
					// Only col2 is read. Column 0 keeps the fixed label instead of any col1 value
					// the table may hold.
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtBP_IncCredited.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Two columns from dtOL_Sale, using the shared growth rule.
			case "OL_Sale":
			{
				int last = checked(this.dtOL_Sale.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtOL_Sale.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtOL_Sale.Rows[num]["col2"].ToString();
				}
				break;
			}
			// Three columns, col1 to col3, from dtOL_RecOth.
			case "OL_RecOth":
			{
				int last = checked(this.dtOL_RecOth.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtOL_RecOth.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtOL_RecOth.Rows[num]["col2"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 2].Text = this.dtOL_RecOth.Rows[num]["col3"].ToString();
				}
				break;
			}
			// Two columns from dtOL_Payment. This is the last tag handled here.
			case "OL_Payment":
			{
				int last = checked(this.dtOL_Payment.Rows.Count - 1);
				for (int num = 0; num <= last; num = checked(num + 1))
				{
					if (num >= checked(this.sprITRDetails_Sheet1.RowCount - 1))
					{
						this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
					}
					this.sprITRDetails_Sheet1.Cells[num, 0].Text = this.dtOL_Payment.Rows[num]["col1"].ToString();
					this.sprITRDetails_Sheet1.Cells[num, 1].Text = this.dtOL_Payment.Rows[num]["col2"].ToString();
				}
				break;
			}
			}
			// Invokes the grid's change handler directly with null sender and arguments after
			// every branch, including an unmatched tag. That handler therefore runs on the freshly
			// loaded cells and must accept null for both parameters.
			this.sprITRDetails_Change(null, null);
		}
	}
}
