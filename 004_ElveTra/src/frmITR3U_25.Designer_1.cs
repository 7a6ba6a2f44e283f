/*
 * Loads one assessee's depreciation and section 35 deduction figures from the database into three
 * spreadsheet grids on the form. Depreciation rows for the assessee number and financial year held
 * in TPITRMod1 are split two ways: plant and machinery rows go into sprDPM columns chosen by rate,
 * and all other rows go into sprDOA columns chosen by block name and rate. Rows that map to the
 * same column add into the same cells. Section 35 rows for the assessment year are summed per
 * section name and written into fixed rows of sprDeduction35. The two depreciation grids' change
 * handlers run last, and TPITRMod1.strsql is overwritten twice along the way.
 */
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        private void FillDepreciation() {
			// The assessee number goes into the query unquoted and the financial year as a quoted
			// string, both read from the shared TPITRMod1 state.
			TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
			var DepTable = Connect.GetTable(TPITRMod1.strsql);
			// The filter needs an exact block name; if no row matches, the result is an empty
			// array and the loop below does nothing.
			var PMRows = DepTable.Select("BlockOfAsset='Plant & Machinery'");

			// The reset depends on the whole result, not on the plant and machinery rows. With no
			// rows at all, sprDPM keeps whatever it held before. With rows but none for plant and
			// machinery, every column is zeroed and nothing is added.
			if (DepTable.Rows.Count > 0)
			{
				int i, j;

				for (i = 0; i <= sprDPM_Sheet1.RowCount - 1; i++)
				{
					// Starting at 1 leaves column 0 untouched. Rows this method never writes, such
					// as 1, 2 and 5, stay 0 after the reset.
					for (j = 1; j <= sprDPM_Sheet1.ColumnCount - 1; j++)
					{
						sprDPM_Sheet1.Cells[i, j].Value = 0;
					}
				}

                int ColumnDPM;
				foreach (DataRow PMRow in PMRows)
                {
					if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 15d)
                    {
						ColumnDPM = 1;
					}
					else if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 30d)
					{
						ColumnDPM = 2;
					}
					else if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 40d)
					{
						ColumnDPM = 3;
					}
					else if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 45d)
					{
						ColumnDPM = 4;
					}
					else
					{
						// -1 marks a row whose rate has no column; that row is skipped entirely.
						ColumnDPM = -1;
					}

					if (ColumnDPM != -1)
					{
						// The 45% column gets only eight of the fields. Additions, sales after 30
						// Sep, and the 31 Mar and before/after 30 Sep depreciation figures are
						// never written there, so those cells stay 0.
						if (ColumnDPM == 4)
						{
							// Each cell accumulates: Val of the current value plus Val of the
							// field, where Val gives 0 for empty text. For example, two 45% rows
							// with OpeningBal 1000 and 500 turn cell [0,4] from 0 into 1000 and
							// then 1500.
							sprDPM_Sheet1.Cells[0, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[0, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["OpeningBal"].ToString());
							sprDPM_Sheet1.Cells[4, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[4, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["SaleBef30Sep"].ToString());
							sprDPM_Sheet1.Cells[9, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[9, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DeprOn30Sep"].ToString());
							sprDPM_Sheet1.Cells[13, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[13, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["AdditionalDep180Days"].ToString());
							sprDPM_Sheet1.Cells[15, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DepDisallow"].ToString());
							sprDPM_Sheet1.Cells[17, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["PropAggDep"].ToString());
							sprDPM_Sheet1.Cells[18, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[18, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["Expenditure"].ToString());
							sprDPM_Sheet1.Cells[19, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["CapitalGainOrLoss"].ToString());
						}
						else
						{
							// Rates 15, 30 and 40 fill fourteen grid rows, leaving rows 1, 2, 5,
							// 8, 14 and 16 at their reset value of 0.
							sprDPM_Sheet1.Cells[0, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[0, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["OpeningBal"].ToString());
							sprDPM_Sheet1.Cells[3, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[3, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["AddBef30Sep"].ToString());
							sprDPM_Sheet1.Cells[4, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[4, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["SaleBef30Sep"].ToString());
							sprDPM_Sheet1.Cells[6, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[6, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["AddAft30Sep"].ToString());
							sprDPM_Sheet1.Cells[7, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[7, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["SaleAft30Sep"].ToString());
							sprDPM_Sheet1.Cells[9, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[9, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DeprOn30Sep"].ToString());
							sprDPM_Sheet1.Cells[10, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[10, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DeprOn31Mar"].ToString());
							sprDPM_Sheet1.Cells[11, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[11, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DeprOnBefore30Sep"].ToString());
							sprDPM_Sheet1.Cells[12, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[12, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DeprOnAfter30Sep"].ToString());
							sprDPM_Sheet1.Cells[13, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[13, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["AdditionalDep180Days"].ToString());
							sprDPM_Sheet1.Cells[15, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DepDisallow"].ToString());
							sprDPM_Sheet1.Cells[17, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["PropAggDep"].ToString());
							sprDPM_Sheet1.Cells[18, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[18, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["Expenditure"].ToString());
							sprDPM_Sheet1.Cells[19, ColumnDPM].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, ColumnDPM].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["CapitalGainOrLoss"].ToString());
						}
					}
				}
			}

			// Everything whose block name is not exactly plant and machinery lands here, including
			// blocks that the mapping below ignores.
			var AssetRows = DepTable.Select("BlockOfAsset NOT IN('Plant & Machinery')");

			// Same condition as the first reset, so sprDOA is also zeroed from column 1 onward
			// whenever any depreciation row exists, and left as it was when none does.
			if (DepTable.Rows.Count > 0)
			{
				int i, j;

				for (i = 0; i <= sprDOA_Sheet1.RowCount - 1; i++)
				{
					for (j = 1; j <= sprDOA_Sheet1.ColumnCount - 1; j++)
					{
						sprDOA_Sheet1.Cells[i, j].Value = 0;
					}
				}

                int column;
				foreach (var PMRow in AssetRows)
				{
					if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 0d & Operators.CompareString(PMRow["BlockOfAsset"].ToString(), "Land", false) == 0)
					{
						column = 1;
					}
					else if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 5d & Operators.CompareString(PMRow["BlockOfAsset"].ToString(), "Building", false) == 0)
					{
						column = 2;
					}
					else if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 10d & Operators.CompareString(PMRow["BlockOfAsset"].ToString(), "Building", false) == 0)
					{
						column = 3;
					}
					else if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 40d & Operators.CompareString(PMRow["BlockOfAsset"].ToString(), "Building", false) == 0)
					{
						column = 4;
					}
					else if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 10d & Operators.CompareString(PMRow["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
					{
						column = 5;
					}
					else if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 25d & Operators.CompareString(PMRow["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
					{
						column = 6;
					}
					else if (Conversions.ToDouble(PMRow["DepRate"].ToString()) == 20d & Operators.CompareString(PMRow["BlockOfAsset"].ToString(), "Ships", false) == 0)
					{
						column = 7;
					}
					else
					{
						// Combinations not listed, such as a building at 15 or furniture at 15,
						// fall through to -1 and add nothing.
						column = -1;
					}

					// Land gets only its opening balance, added both to row 0 and to row 15 of
					// column 1.
					if (column == 1)
					{
						sprDOA_Sheet1.Cells[0, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[0, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["OpeningBal"].ToString());
						sprDOA_Sheet1.Cells[15, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[15, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["OpeningBal"].ToString());
					}
					else if(column != -1)
					{
						// Columns 2 to 7 fill rows 0, 1, 2, 4, 5, 7, 8, 10, 12, 13 and 14, so rows
						// 3, 6, 9 and 11 stay 0.
						sprDOA_Sheet1.Cells[0, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[0, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["OpeningBal"].ToString());
						sprDOA_Sheet1.Cells[1, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[1, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["AddBef30Sep"].ToString());
						sprDOA_Sheet1.Cells[2, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[2, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["SaleBef30Sep"].ToString());
						sprDOA_Sheet1.Cells[4, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[4, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["AddAft30Sep"].ToString());
						sprDOA_Sheet1.Cells[5, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[5, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["SaleAft30Sep"].ToString());
						sprDOA_Sheet1.Cells[7, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[7, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DeprOn30Sep"].ToString());
						sprDOA_Sheet1.Cells[8, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[8, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DeprOn31Mar"].ToString());
						sprDOA_Sheet1.Cells[10, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[10, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["DepDisallow"].ToString());
						sprDOA_Sheet1.Cells[12, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["PropAggDep"].ToString());
						sprDOA_Sheet1.Cells[13, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[13, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["Expenditure"].ToString());
						sprDOA_Sheet1.Cells[14, column].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, column].Value) + Microsoft.VisualBasic.Conversion.Val(PMRow["CapitalGainOrLoss"].ToString());
					}
				}
			}

			// This query filters by assessment year, not the financial year used above. GROUP BY
			// returns one summed row per distinct SectionName.
			TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable " + "FROM DeductionSec35 " + "WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " " + "AND AY = '" + TPITRMod1.strAY + "' "+" group by SectionName ";

			DepTable = new DataTable();
			DepTable.Clear();
			// The grouped result replaces the depreciation table in the same variable.
			DepTable = Connect.GetTable(TPITRMod1.strsql);
			// Declared outside the loop, so the last non-empty section name carries over to the
			// next row.
			string Section = "";
			// The upper bound is cast to short, so the loop only counts correctly up to 32767
			// rows.
			for (short i = 0, loopTo3 = (short)(DepTable.Rows.Count - 1);i <= loopTo3; i++)
			{
				// A row with an empty SectionName reuses the previous row's section and overwrites
				// that section's cells with its own sums.
				if (Operators.CompareString(DepTable.Rows[i]["SectionName"].ToString(), "", false) != 0)
				{
					// Only the text before the first hyphen is kept, and it is trimmed next; for
					// example "35CCC-xyz" becomes "35CCC".
					Section = DepTable.Rows[i]["SectionName"].ToString().Split('-')[0];
				}
				string Sec = Strings.Trim(Section);
				// Matching is exact and case-sensitive, and unlisted sections are ignored. Cells
				// are assigned, not added, so two names with the same prefix leave only the later
				// row's sums. This grid is not cleared first, so unmatched rows keep their old
				// values.
				switch (Sec)
				{
					case "35(1)(i)":
						{
							// Column 1 holds the debited sum and column 2 the allowable sum; for
							// example a 35(1)(i) group totalling 800 and 600 puts 800 and 600 in
							// row 0.
							sprDeduction35_Sheet1.Cells[0, 1].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[0, 2].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtAllowable"].ToString());
							break;
						}

					case "35(1)(ii)":
						{
							sprDeduction35_Sheet1.Cells[1, 1].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtAllowable"].ToString());
							break;
						}

					case "35(1)(iia)":
						{
							sprDeduction35_Sheet1.Cells[2, 1].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtAllowable"].ToString());
							break;
						}

					case "35(1)(iii)":
						{
							sprDeduction35_Sheet1.Cells[3, 1].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtAllowable"].ToString());
							break;
						}

					case "35(1)(iv)":
						{
							sprDeduction35_Sheet1.Cells[4, 1].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtAllowable"].ToString());
							break;
						}

					case "35(2AA)":
						{
							sprDeduction35_Sheet1.Cells[5, 1].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[5, 2].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtAllowable"].ToString());
							break;
						}

					case "35(2AB)":
						{
							sprDeduction35_Sheet1.Cells[6, 1].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[6, 2].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtAllowable"].ToString());
							break;
						}

					case "35CCC":
						{
							sprDeduction35_Sheet1.Cells[7, 1].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtAllowable"].ToString());
							break;
						}

					case "35CCD":
						{
							sprDeduction35_Sheet1.Cells[8, 1].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(DepTable.Rows[i]["AmtAllowable"].ToString());
							break;
						}
				}
			}

			// Only the section 35 table is disposed; the first depreciation table was already
			// replaced by the assignment above.
			DepTable.Dispose();

			// Both depreciation grids' change handlers run once all cells are filled. They receive
			// null for sender and event arguments, so they must not rely on either.
			sprDPM_Change(null, null);
			sprDOA_Change(null, null);
		}
	}
}
