/*
 * Fills a FarPoint spreadsheet grid on this form with the rows of whichever DataTable matches the
 * string in ITRDetailsTag, with one table per kind of detail. The tag and its matching table must
 * be set before ITRDetailsLoad runs, and that table must not be null, because its Rows are read
 * without a check. ITRDetailsLoad resets the grid to two blank rows and the txtITRDetails text to
 * 0. It then copies each table row's columns col1, col2 and so on into grid cells 0, 1 and so on
 * by position. Finally it calls sprITRDetails_Change by hand, so that handler runs over the loaded
 * cells.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System.Data;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Chooses which table ITRDetailsLoad shows. The switch treats null as an empty string, and
		/// that or any value outside the case labels leaves the grid with two blank rows.
		/// </summary>
		private string ITRDetailsTag;
		/// <summary>
		/// Each of these tables is read only through columns named col1, col2 and so on, with each
		/// value converted by ToString. A DBNull value therefore shows as an empty cell, and a
		/// table without a column its case reads throws at that cell.
		/// </summary>
		private DataTable dtLTCG_9dDed;
		private DataTable dtLTCG_DeemedInc;
		private DataTable dtLTCG_Land;
		private DataTable dtLTCG_LandDed;
		/// <summary>
		/// Only the first row of this table is shown, in a one-row grid, and any further rows are
		/// ignored.
		/// </summary>
		private DataTable dtLTCG_2a;

		/// <summary>
		/// Has four columns; its case starts the grid at four rows instead of two.
		/// </summary>
		private DataTable dtLTCG_Improve;
		private DataTable dtSTCG_DeemedCG;
		private DataTable dtSTCG_6FDed;
		private DataTable dtSTCG_LandDed;
		private DataTable dtSTCG_Land;
		/// <summary>
		/// Only the first row is shown, the same way as dtLTCG_2a.
		/// </summary>
		private DataTable dtSTCG_2a;
		private DataTable dtPL_TR_OOR;
		private DataTable dtPL_TR_ODE;
		private DataTable dtPL_AOI;
		private DataTable dtPL_OthEx;
		private DataTable dtPL_BadD;
		/// <summary>
		/// Has ten columns, and col7 passes through TPITRMod1.DecodeState before display.
		/// </summary>
		private DataTable dtPL_OthBadD;
		private DataTable dtPL_44AE;
		private DataTable dtBP_Exempt;
		/// <summary>
		/// Only col2 is read, and rows are paired with the two fixed labels by position.
		/// </summary>
		private DataTable dtBP_IncCredited;


		/// <summary>
		/// Rebuilds the grid for the current tag and returns nothing; its results are the grid
		/// contents, the reset text box and the change-handler call at the end.
		/// </summary>
		private void ITRDetailsLoad()
		{
			// Dropping to zero rows before setting two discards the rows of a previously shown
			// tag, so each load starts from two empty rows.
			sprITRDetails_Sheet1.RowCount = 0;
			sprITRDetails_Sheet1.RowCount = 2;
			// The text box is reset to 0 before any filling, so the change handler called at the
			// end runs after this reset.
			txtITRDetails.Text = Conversions.ToString(0);
			switch (ITRDetailsTag ?? "")
			{
				case "LTCG_Improve":
					{
						// Starting at four rows, up to three table rows fit before the grid grows,
						// and the fourth grid row stays spare.
						sprITRDetails_Sheet1.RowCount = 4;
						// An empty table gives a limit of -1, so the loop body never runs and the
						// grid keeps its starting rows.
						short loopTo = (short)(dtLTCG_Improve.Rows.Count - 1);
						for (short i = 0; i <= loopTo; i++)
						{
							// Growing whenever i reaches the last grid row keeps one spare blank
							// row below the data. Example with the usual start of two rows and
							// three table rows: i=0 fits; i=1 reaches row 1 and grows the grid to
							// 3; i=2 reaches row 2 and grows it to 4, leaving row 3 empty.
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							// Cells are filled by position, so table column colN goes to grid
							// column N-1.
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Improve.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Improve.Rows[i]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Improve.Rows[i]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Improve.Rows[i]["col4"].ToString();
						}

						break;
					}

				// Two-column list that uses the same spare-row growth as the case above.
				case "LTCG_9dDed":
					{
						short loopTo1 = (short)(dtLTCG_9dDed.Rows.Count - 1);
						for (short i = 0; i <= loopTo1; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_9dDed.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_9dDed.Rows[i]["col2"].ToString();
						}

						break;
					}

				case "LTCG_2a":
					{
						// Shrinks the grid to a single row with no spare row; an empty table
						// leaves that row blank.
						sprITRDetails_Sheet1.RowCount = 1;
						if (dtLTCG_2a.Rows.Count > 0)
						{
							sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
						}

						break;
					}

				// Six columns copied by position, with the same growth rule.
				case "LTCG_DeemedInc":
					{
						short loopTo2 = (short)(dtLTCG_DeemedInc.Rows.Count - 1);
						for (short i = 0; i <= loopTo2; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_DeemedInc.Rows[i]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_DeemedInc.Rows[i]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col5"].ToString();
							sprITRDetails_Sheet1.Cells[i, 5].Text = dtLTCG_DeemedInc.Rows[i]["col6"].ToString();
						}

						break;
					}

				// Nine columns copied by position, the widest layout in the capital-gains cases.
				case "LTCG_Land":
					{
						short loopTo3 = (short)(dtLTCG_Land.Rows.Count - 1);
						for (short i = 0; i <= loopTo3; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Land.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Land.Rows[i]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Land.Rows[i]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Land.Rows[i]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_Land.Rows[i]["col5"].ToString();
							sprITRDetails_Sheet1.Cells[i, 5].Text = dtLTCG_Land.Rows[i]["col6"].ToString();
							sprITRDetails_Sheet1.Cells[i, 6].Text = dtLTCG_Land.Rows[i]["col7"].ToString();
							sprITRDetails_Sheet1.Cells[i, 7].Text = dtLTCG_Land.Rows[i]["col8"].ToString();
							sprITRDetails_Sheet1.Cells[i, 8].Text = dtLTCG_Land.Rows[i]["col9"].ToString();
						}

						break;
					}

				case "LTCG_LandDed":
					{
						short loopTo4 = (short)(dtLTCG_LandDed.Rows.Count - 1);
						for (short i = 0; i <= loopTo4; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_LandDed.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_LandDed.Rows[i]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_LandDed.Rows[i]["col3"].ToString();
						}

						break;
					}

				// Five columns, with the same spare-row growth.
				case "STCG_DeemedCG":
					{
						short loopTo5 = (short)(dtSTCG_DeemedCG.Rows.Count - 1);
						for (short i = 0; i <= loopTo5; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_DeemedCG.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_DeemedCG.Rows[i]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_DeemedCG.Rows[i]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[i, 3].Text = dtSTCG_DeemedCG.Rows[i]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[i, 4].Text = dtSTCG_DeemedCG.Rows[i]["col5"].ToString();
						}

						break;
					}

				case "STCG_2a":
					{
						// Same single-row layout as the LTCG_2a case, with no spare row.
						sprITRDetails_Sheet1.RowCount = 1;
						if (dtSTCG_2a.Rows.Count > 0)
						{
							sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
						}

						break;
					}

				case "STCG_6FDed":
					{
						short loopTo6 = (short)(dtSTCG_6FDed.Rows.Count - 1);
						for (short i = 0; i <= loopTo6; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_6FDed.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_6FDed.Rows[i]["col2"].ToString();
						}

						break;
					}

				case "STCG_LandDed":
					{
						short loopTo7 = (short)(dtSTCG_LandDed.Rows.Count - 1);
						for (short i = 0; i <= loopTo7; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_LandDed.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_LandDed.Rows[i]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_LandDed.Rows[i]["col3"].ToString();
						}

						break;
					}

				case "STCG_Land":
					{
						short loopTo8 = (short)(dtSTCG_Land.Rows.Count - 1);
						for (short i = 0; i <= loopTo8; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_Land.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_Land.Rows[i]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_Land.Rows[i]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[i, 3].Text = dtSTCG_Land.Rows[i]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[i, 4].Text = dtSTCG_Land.Rows[i]["col5"].ToString();
							sprITRDetails_Sheet1.Cells[i, 5].Text = dtSTCG_Land.Rows[i]["col6"].ToString();
							sprITRDetails_Sheet1.Cells[i, 6].Text = dtSTCG_Land.Rows[i]["col7"].ToString();
							sprITRDetails_Sheet1.Cells[i, 7].Text = dtSTCG_Land.Rows[i]["col8"].ToString();
							sprITRDetails_Sheet1.Cells[i, 8].Text = dtSTCG_Land.Rows[i]["col9"].ToString();
						}

						break;
					}

				// The PL_TR_OOR, PL_TR_ODE, PL_AOI, PL_OthEx and PL_BadD cases below are identical
				// two-column copies that differ only in their source table.
				case "PL_TR_OOR":
					{
						short loopTo9 = (short)(dtPL_TR_OOR.Rows.Count - 1);
						for (short i = 0; i <= loopTo9; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_OOR.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_OOR.Rows[i]["col2"].ToString();
						}

						break;
					}

				case "PL_TR_ODE":
					{
						short loopTo10 = (short)(dtPL_TR_ODE.Rows.Count - 1);
						for (short i = 0; i <= loopTo10; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_ODE.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_ODE.Rows[i]["col2"].ToString();
						}

						break;
					}

				case "PL_AOI":
					{
						short loopTo11 = (short)(dtPL_AOI.Rows.Count - 1);
						for (short i = 0; i <= loopTo11; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_AOI.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_AOI.Rows[i]["col2"].ToString();
						}

						break;
					}

				case "PL_OthEx":
					{
						short loopTo12 = (short)(dtPL_OthEx.Rows.Count - 1);
						for (short i = 0; i <= loopTo12; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthEx.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthEx.Rows[i]["col2"].ToString();
						}

						break;
					}

				case "PL_BadD":
					{
						short loopTo13 = (short)(dtPL_BadD.Rows.Count - 1);
						for (short i = 0; i <= loopTo13; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_BadD.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_BadD.Rows[i]["col2"].ToString();
						}

						break;
					}

				// Widest list, at ten columns; the grid has to offer at least that many columns
				// for every cell index below to exist.
				case "PL_OthBadD":
					{
						short loopTo14 = (short)(dtPL_OthBadD.Rows.Count - 1);
						for (short i = 0; i <= loopTo14; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthBadD.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthBadD.Rows[i]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_OthBadD.Rows[i]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_OthBadD.Rows[i]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_OthBadD.Rows[i]["col5"].ToString();
							sprITRDetails_Sheet1.Cells[i, 5].Text = dtPL_OthBadD.Rows[i]["col6"].ToString();
							// Only this column is transformed: the text returned by
							// TPITRMod1.DecodeState is shown instead of the stored col7 value.
							sprITRDetails_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(dtPL_OthBadD.Rows[i]["col7"].ToString());
							sprITRDetails_Sheet1.Cells[i, 7].Text = dtPL_OthBadD.Rows[i]["col8"].ToString();
							sprITRDetails_Sheet1.Cells[i, 8].Text = dtPL_OthBadD.Rows[i]["col9"].ToString();
							sprITRDetails_Sheet1.Cells[i, 9].Text = dtPL_OthBadD.Rows[i]["col10"].ToString();
						}

						break;
					}

				// Five columns, with the same spare-row growth.
				case "PL_44AE":
					{
						short loopTo15 = (short)(dtPL_44AE.Rows.Count - 1);
						for (short i = 0; i <= loopTo15; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_44AE.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_44AE.Rows[i]["col2"].ToString();
							sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_44AE.Rows[i]["col3"].ToString();
							sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_44AE.Rows[i]["col4"].ToString();
							sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_44AE.Rows[i]["col5"].ToString();
						}

						break;
					}

				case "BP_IncCredited":
					{
						// Fixed at two labelled rows; this case never grows the grid.
						sprITRDetails_Sheet1.RowCount = 2;
						sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
						sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
						short loopTo16 = (short)(dtBP_IncCredited.Rows.Count - 1);
						for (short i = 0; i <= loopTo16; i++)
						{
							// Table row i supplies the amount beside label row i, so row 0 pairs
							// with the dividend label and row 1 with the other label. An empty
							// table leaves both amounts blank.
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_IncCredited.Rows[i]["col2"].ToString();
						}

						break;
					}

				// Plain two-column list with the same spare-row growth; unlike BP_IncCredited it
				// has no fixed labels in column 0.
				case "BP_Exempt":
					{
						short loopTo17 = (short)(dtBP_Exempt.Rows.Count - 1);
						for (short i = 0; i <= loopTo17; i++)
						{
							if (i >= sprITRDetails_Sheet1.RowCount - 1)
							{
								sprITRDetails_Sheet1.RowCount += 1;
							}
							sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_Exempt.Rows[i]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_Exempt.Rows[i]["col2"].ToString();
						}

						break;
					}
			}
			// Called with a null sender and null args, so the handler's logic must not depend on
			// them. It runs once after every case, including an unmatched tag, and so sees the
			// reset text box and the freshly loaded cells.
			sprITRDetails_Change(null, null);
		}
	}
}
