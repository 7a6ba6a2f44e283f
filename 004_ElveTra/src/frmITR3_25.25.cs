/*
 * Loads the current assessee's depreciation schedule and section 35 deductions into three spread
 * grids. FillDepreciation reads the FinDepreciationSheet rows for the assessee and financial year.
 * It zeroes the Plant & Machinery grid and the other-assets grid, then adds each row's amounts
 * into the column chosen by its rate and block. Next it reads section 35 totals, grouped by
 * section for the assessment year, into the deduction grid. Finally it calls both depreciation
 * grids' change handlers. The query text and the assessee, FY and AY values are shared through
 * static members of TPITRMod1.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{

		private void FillDepreciation()
		{
			// The assessee number goes in as a bare number; the FY has single quotes doubled, and
			// a null FY becomes an empty string in the filter.
			TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + (TPITRMod1.strFY ?? "").Replace("'", "''") + "'";
			// Holds the target grid column for the current row; -1 means the row matches no column
			// and is skipped.
			int dr;
			DataTable dt = Connect.GetTable(TPITRMod1.strsql);
			// Filters the loaded table in memory; on an empty table this gives an empty array, so
			// the loop below does nothing.
			DataRow[] drPM = dt.Select("BlockOfAsset='Plant & Machinery'", "");
			// The grid is cleared only when the query returned rows; with no rows the values
			// already in the grid stay as they were.
			if (dt.Rows.Count > 0)
			{
				// Clear the Value of this Sheet
				
				 for(int row = sprDPM_Sheet1.RowCount - 1; row >= 0; row--) {
					// Stops at column 1, so column 0 is never overwritten; only cells from column
					// 1 rightwards are zeroed.
					for (double column = (sprDPM_Sheet1.ColumnCount - 1); column >= 1; column--)
						sprDPM_Sheet1.Cells[row, (int) column].Value = 0;
				}
				// Each value is added to what the cell already holds, so several rows with the
				// same rate are summed into one column rather than the last one winning.
				foreach( DataRow dr1 in drPM) {
					
					 // Rates are matched exactly: 15 goes to column 1, 30 to column 2, 40 to
					 // column 3 and 45 to column 4; a row at any other rate (say 25) is ignored.
					 if(Conversions.ToDouble(dr1["DepRate"].ToString()) == 15d)
					 {
					dr = 1;
					}
                    else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 30d)
                    {
						dr = 2;
					}
                    else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 40d)
                    {
						dr = 3;
					}
                    else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 45d)
                    {
						dr = 4;
					}
					else
					{
						dr = -1;
					}
					if (dr != -1)
					{
						// Column 4 takes only a subset of fields: no additions, no sales after 30
						// Sep and none of the 31 Mar or before/after split depreciation, so rows
						// 3, 6, 7, 10, 11 and 12 stay at the cleared zero.
						if (dr == 4 )
						{
							// Conversion.Val yields 0 for empty or non-numeric text, so a blank
							// field adds nothing; e.g. a cell holding 1000 plus an OpeningBal of
							// "500" becomes 1500.
							sprDPM_Sheet1.Cells[0,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[0,dr].Value) + Conversion.Val(dr1["OpeningBal"].ToString());
							sprDPM_Sheet1.Cells[4,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[4,dr].Value) + Conversion.Val(dr1["SaleBef30Sep"].ToString());
							sprDPM_Sheet1.Cells[9,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[9,dr].Value) + Conversion.Val(dr1["DeprOn30Sep"].ToString());
							sprDPM_Sheet1.Cells[13,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[13,dr].Value) + Conversion.Val(dr1["AdditionalDep180Days"].ToString());
							sprDPM_Sheet1.Cells[15,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[15,dr].Value) + Conversion.Val(dr1["DepDisallow"].ToString());
							sprDPM_Sheet1.Cells[17,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[17,dr].Value) + Conversion.Val(dr1["PropAggDep"].ToString());
							sprDPM_Sheet1.Cells[18,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[18,dr].Value) + Conversion.Val(dr1["Expenditure"].ToString());
							sprDPM_Sheet1.Cells[19,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[19,dr].Value) + Conversion.Val(dr1["CapitalGainOrLoss"].ToString());
						}
						else
						{
							sprDPM_Sheet1.Cells[0,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[0,dr].Value) + Conversion.Val(dr1["OpeningBal"].ToString());
							sprDPM_Sheet1.Cells[3,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[3,dr].Value) + Conversion.Val(dr1["AddBef30Sep"].ToString());
							sprDPM_Sheet1.Cells[4,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[4,dr].Value) + Conversion.Val(dr1["SaleBef30Sep"].ToString());
							sprDPM_Sheet1.Cells[6,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[6,dr].Value) + Conversion.Val(dr1["AddAft30Sep"].ToString());
							sprDPM_Sheet1.Cells[7,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[7,dr].Value) + Conversion.Val(dr1["SaleAft30Sep"].ToString());
							sprDPM_Sheet1.Cells[9,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[9,dr].Value) + Conversion.Val(dr1["DeprOn30Sep"].ToString());
							sprDPM_Sheet1.Cells[10,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[10,dr].Value) + Conversion.Val(dr1["DeprOn31Mar"].ToString());
							sprDPM_Sheet1.Cells[11,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[11,dr].Value) + Conversion.Val(dr1["DeprOnBefore30Sep"].ToString());
							sprDPM_Sheet1.Cells[12,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[12,dr].Value) + Conversion.Val(dr1["DeprOnAfter30Sep"].ToString());
							sprDPM_Sheet1.Cells[13,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[13,dr].Value) + Conversion.Val(dr1["AdditionalDep180Days"].ToString());
							sprDPM_Sheet1.Cells[15,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[15,dr].Value) + Conversion.Val(dr1["DepDisallow"].ToString());
							sprDPM_Sheet1.Cells[17,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[17,dr].Value) + Conversion.Val(dr1["PropAggDep"].ToString());
							sprDPM_Sheet1.Cells[18,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[18,dr].Value) + Conversion.Val(dr1["Expenditure"].ToString());
							sprDPM_Sheet1.Cells[19,dr].Value = Conversion.Val(sprDPM_Sheet1.Cells[19,dr].Value) + Conversion.Val(dr1["CapitalGainOrLoss"].ToString());
						}
					}
				}

			}
			// Every block other than Plant & Machinery goes to the second grid; the block name
			// comparison is exact text.
			DataRow[] drOthAsset = dt.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");
			if (dt.Rows.Count > 0)
			{
				// Clear the Value of this Sheet
				
				for(int row = sprDOA_Sheet1.RowCount - 1; row >= 0; row--) {
					// As with the first grid, column 0 is left unchanged and every other cell is
					// reset to 0 before accumulating.
					for (double column = (sprDOA_Sheet1.ColumnCount - 1); column >= 1; column--)
						sprDOA_Sheet1.Cells[row,(int)column].Value = 0;
                }

				foreach(DataRow dr1 in drOthAsset) {
					// Both the rate and the exact block name must match: Building at 10 goes to
					// column 3 but Furniture & Fittings at 10 goes to column 5, and Building at 15
					// matches nothing.
					if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 0d & dr1["BlockOfAsset"].ToString() == "Land")
					{
						dr = 1;
					}
					else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 5d & dr1["BlockOfAsset"].ToString() == "Building")
					{
						dr = 2;
					}
					else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 10d & dr1["BlockOfAsset"].ToString() == "Building")
					{
						dr = 3;
					}
					else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 40d & dr1["BlockOfAsset"].ToString() == "Building")
					{
						dr = 4;
					}
					else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 10d & dr1["BlockOfAsset"].ToString() == "Furniture & Fittings")
					{
						dr = 5;
					}
					else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 25d & dr1["BlockOfAsset"].ToString() == "Intangible Assets")
					{
						dr = 6;
					}
					else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 20d & dr1["BlockOfAsset"].ToString() == "Ships")
					{
						dr = 7;
					}
					else
					{
						dr = -1;
					}
					// Land takes only its opening balance, written both to row 0 and to row 15 of
					// its column.
					if (dr == 1)
					{
						sprDOA_Sheet1.Cells[0, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, dr].Value) + Conversion.Val(dr1["OpeningBal"].ToString());
						sprDOA_Sheet1.Cells[15, dr].Value =Conversion.Val( sprDOA_Sheet1.Cells[15, dr].Value) + Conversion.Val(dr1["OpeningBal"].ToString());
					}
					else if (dr != -1)
					{
						// Row positions in this grid differ from the Plant & Machinery grid (e.g.
						// AddBef30Sep is row 1 here, row 3 there), so field-to-row mappings cannot
						// be copied between the two blocks.
						sprDOA_Sheet1.Cells[0, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, dr].Value) + Conversion.Val(dr1["OpeningBal"].ToString());
						sprDOA_Sheet1.Cells[1, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, dr].Value) + Conversion.Val(dr1["AddBef30Sep"].ToString());
						sprDOA_Sheet1.Cells[2, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, dr].Value) + Conversion.Val(dr1["SaleBef30Sep"].ToString());
						sprDOA_Sheet1.Cells[4, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, dr].Value) + Conversion.Val(dr1["AddAft30Sep"].ToString());
						sprDOA_Sheet1.Cells[5, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, dr].Value) + Conversion.Val(dr1["SaleAft30Sep"].ToString());
						sprDOA_Sheet1.Cells[7, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, dr].Value) + Conversion.Val(dr1["DeprOn30Sep"].ToString());
						sprDOA_Sheet1.Cells[8, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, dr].Value) + Conversion.Val(dr1["DeprOn31Mar"].ToString());
						sprDOA_Sheet1.Cells[10, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, dr].Value) + Conversion.Val(dr1["DepDisallow"].ToString());
						sprDOA_Sheet1.Cells[12, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, dr].Value) + Conversion.Val(dr1["PropAggDep"].ToString());
						sprDOA_Sheet1.Cells[13, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, dr].Value) + Conversion.Val(dr1["Expenditure"].ToString());
						sprDOA_Sheet1.Cells[14, dr].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, dr].Value) + Conversion.Val(dr1["CapitalGainOrLoss"].ToString());
					}
				}
			}
			// Unlike the depreciation query this one filters on the assessment year, and the GROUP
			// BY gives one summed row per distinct SectionName.
			TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' group by SectionName ";
			dt = new DataTable();
			dt.Clear();
			dt = Connect.GetTable(TPITRMod1.strsql);
			string strSection = "";
			short J;
			for(J = 0; J <= dt.Rows.Count - 1; J++)
			{
				// When SectionName is empty, strSection keeps the previous row's value, so that
				// row's amounts land in the previous row's section; for the first row it stays
				// empty and matches no case.
				if (dt.Rows[J]["SectionName"].ToString() != "")
				{
					// Keeps the text before the first hyphen; e.g. "35(2AB) - something" gives
					// "35(2AB) ", which the Trim below turns into "35(2AB)", writing to grid row
					// 6.
					strSection = dt.Rows[J]["SectionName"].ToString().Split('-')[0];
				}
				switch (Strings.Trim(strSection))
				{
					case "35(1)(i)":
					{
						// Cells are assigned, not added, so two section names sharing the same
						// prefix leave only the later one's amounts; this grid is not cleared
						// first, so sections missing from the result keep their previous values.
						// Sections matching no case are ignored.
						sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(dt.Rows[J]["AmtDebited"].ToString());
						sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(dt.Rows[J]["AmtAllowable"].ToString());
						break;
					}

					case "35(1)(ii)":
					{
						sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(dt.Rows[J]["AmtDebited"].ToString());
						sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(dt.Rows[J]["AmtAllowable"].ToString());
						break;
					}

					case "35(1)(iia)":
					{
						sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(dt.Rows[J]["AmtDebited"].ToString());
						sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(dt.Rows[J]["AmtAllowable"].ToString());
						break;
					}

					case "35(1)(iii)":
					{
						sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(dt.Rows[J]["AmtDebited"].ToString());
						sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(dt.Rows[J]["AmtAllowable"].ToString());
						break;
					}

					case "35(1)(iv)":
					{
						sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(dt.Rows[J]["AmtDebited"].ToString());
						sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(dt.Rows[J]["AmtAllowable"].ToString());
						break;
					}

					case "35(2AA)":
					{
						sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(dt.Rows[J]["AmtDebited"].ToString());
						sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(dt.Rows[J]["AmtAllowable"].ToString());
						break;
					}

					case "35(2AB)":
					{
						sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(dt.Rows[J]["AmtDebited"].ToString());
						sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(dt.Rows[J]["AmtAllowable"].ToString());
						break;
					}

					case "35CCC":
					{
						sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(dt.Rows[J]["AmtDebited"].ToString());
						sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(dt.Rows[J]["AmtAllowable"].ToString());
						break;
					}

					case "35CCD":
					{
						sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(dt.Rows[J]["AmtDebited"].ToString());
						sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(dt.Rows[J]["AmtAllowable"].ToString());
						break;
					}
				}
			}
			dt.Dispose();
			// Called only after both grids have been filled, so the handlers see the final summed
			// values; null sender and event arguments are passed.
			sprDPM_Change(null, null);
			sprDOA_Change(null, null);
		}
	}
}
