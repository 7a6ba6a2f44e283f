/*
 * Loads one assessee's saved schedule data from the database into the form's spread grids.
 * FillHPInterestonBorrowedcapital copies interest-on-borrowed-capital records into one grid row
 * per record. FillDepreciation sums depreciation-sheet records into fixed cells of two grids, one
 * for Plant & Machinery and one for all other blocks, then copies grouped section 35 deduction
 * sums into fixed rows of a third grid. Every query is built from the shared fields
 * TPITRMod1.intAssesseeNo, strAY and strFY, so these must be set before either method runs. Each
 * method ends by calling the matching grids' Change handlers with null arguments.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System.Xml.Serialization;
using System.Xml.XPath;
using FarPoint.Win.Spread.CellType;
using ElveTra;


namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
		/// <summary>
		/// Writes the i-th database row into the i-th grid row. Text columns are copied as they
		/// are, and the three amount columns are normalised through Conversion.Val.
		/// </summary>
		void FillHPInterestonBorrowedcapital()
		{
			TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dtTemp = Connect.GetTable(TPITRMod1.strsql);
			if (dtTemp.Rows.Count > 0)
			{
				// Count - 1 is narrowed to short and used as an inclusive upper bound, so the loop
				// visits indices 0 to Count - 1. The Count > 0 check above keeps this from running
				// on an empty table.
				int loopTo = Conversions.ToShort(dtTemp.Rows.Count - 1);
				for (short i = 0; i <= loopTo; i++)
				{
					// The grid grows by one row only when the data has more rows than the sheet,
					// so earlier rows are reused in place.
					if (i >= sprHPInterest_Sheet1.RowCount)
						sprHPInterest_Sheet1.RowCount += 1;
					sprHPInterest_Sheet1.Cells[i, 0].Text = dtTemp.Rows[i]["HPNo"].ToString();
					sprHPInterest_Sheet1.Cells[i, 1].Text = dtTemp.Rows[i]["InterestFrom"].ToString();
					sprHPInterest_Sheet1.Cells[i, 2].Text = dtTemp.Rows[i]["BankName"].ToString();
					sprHPInterest_Sheet1.Cells[i, 3].Text = dtTemp.Rows[i]["LoanACNo"].ToString();
					// The sanction date is copied only when it parses as a date. Otherwise column
					// 4 keeps whatever text it already had.
					if (Information.IsDate(dtTemp.Rows[i]["LoanSanctionDate"].ToString()))
					{
						sprHPInterest_Sheet1.Cells[i, 4].Text = dtTemp.Rows[i]["LoanSanctionDate"].ToString();
					}
					// Conversion.Val reads the leading numeric part of the text and gives 0 for
					// non-numeric text. For example, "2500.50" becomes 2500.5 and is written back
					// as "2500.5".
					sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(dtTemp.Rows[i]["LoanTotAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(dtTemp.Rows[i]["LoanOutStandingAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(dtTemp.Rows[i]["IntAmt"].ToString()));
				}
			}

			// Passes null sender and event arguments, so the handler must not rely on either of
			// them.
			sprHPInterest_Change(null, null);

		}



		/// <summary>
		/// Rebuilds three grids from saved data. Plant &amp; Machinery rows are summed into sprDPM
		/// by rate, other blocks are summed into sprDOA by block name and rate, and section 35 sums
		/// are placed into sprDeduction35. The change handlers for the first two grids are called
		/// at the end.
		/// </summary>
		void FillDepreciation()
		{
            // Depreciation data is keyed by financial year (strFY). The section 35 query further
            // down uses the assessment year (strAY) instead.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
            #region blockofassets-interior

            int iBlockIndex;
			DataTable dtTemp = Connect.GetTable(TPITRMod1.strsql);

			// Only an exact BlockOfAsset value of 'Plant & Machinery' is selected here. Every
			// other block value is handled by the NOT IN selection further down.
			DataRow[] dr = dtTemp.Select("BlockOfAsset='Plant & Machinery'","");
			// The grid is reset only when the table holds at least one row of any block. If there
			// are no rows, the grid keeps its previous contents. If only non-P&M rows exist, the
			// grid is zeroed and then left at zero.
			if (dtTemp.Rows.Count > 0)
			{
				// Every cell from column 1 onward is set to 0, and column 0 is never touched. This
				// reset is needed because the loop below adds to the existing cell values rather
				// than replacing them.
				for (iBlockIndex = 0; iBlockIndex <= sprDPM_Sheet1.RowCount - 1; iBlockIndex++)
				{
					for (int iCol = 1; iCol <= sprDPM_Sheet1.ColumnCount - 1; iCol++)
					{
						sprDPM_Sheet1.Cells[iBlockIndex, iCol].Value = 0;
					}
				}

                // The rate picks the grid column, which is iBlockIndex + 1: 15 goes to column 1,
                // 30 to column 2, 40 to column 3 and 45 to column 4. A row with any other rate is
                // skipped. Several rows with the same rate add into the same column.
                foreach (DataRow dr1 in dr)
				{
						if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 15)
						{
							iBlockIndex = 0;
						}
						else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 30)
						{
							iBlockIndex = 1;
						}
						else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 40)
						{
							iBlockIndex = 2;
						}
						else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 45)
						{
							iBlockIndex = 3;
						}
						else
						{
							iBlockIndex = -1;
						}

						if (iBlockIndex != -1)
						{
							// The 45 column receives a smaller set of grid rows: 0, 4, 9, 10, 12,
							// 15, 17, 18 and 19. It gets no AddBef30Sep, AddAft30Sep,
							// SaleAft30Sep, DeprOnBefore30Sep or DeprOnAfter30Sep values, and its
							// AdditionalDep180Days goes to row 12 rather than row 13.
							if (iBlockIndex == 3)
							{
								// Each write adds Val of the current cell to Val of the field. For
								// example, two rate-45 rows with OpeningBal 1000 and 500 leave row
								// 0, column 4 at 1500.
								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(0), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(0), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["OpeningBal"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(4), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(4), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["SaleBef30Sep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(9), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(9), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DeprOn30Sep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(10), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(10), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DeprOn31Mar"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(12), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(12), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["AdditionalDep180Days"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(15), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(15), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DepDisallow"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(17), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(17), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["PropAggDep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(18), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(18), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["Expenditure"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(19), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(19), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["CapitalGainOrLoss"].ToString());
							}
							else
							{
								// For the 15, 30 and 40 columns, the fields fill rows 0, 3, 4, 6,
								// 7 and 9 through 19, skipping 14 and 16.
								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(0), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(0), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["OpeningBal"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(3), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(3), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["AddBef30Sep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(4), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(4), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["SaleBef30Sep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(6), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(6), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["AddAft30Sep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(7), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(7), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["SaleAft30Sep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(9), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(9), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DeprOn30Sep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(10), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(10), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DeprOn31Mar"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(11), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(11), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DeprOnBefore30Sep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(12), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(12), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DeprOnAfter30Sep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(13), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(13), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["AdditionalDep180Days"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(15), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(15), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DepDisallow"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(17), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(17), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["PropAggDep"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(18), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(18), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["Expenditure"].ToString());

								sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(19), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDPM_Sheet1.Cells[(int)Conversions.ToInteger(19), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["CapitalGainOrLoss"].ToString());
							}
						}
				}
			}




			//For Depreciation on Other than Plant & Machinery Items

			 dr = dtTemp.Select("BlockOfAsset NOT IN('Plant & Machinery')","");
			// Uses the same whole-table guard as the Plant & Machinery grid. sprDOA is zeroed
			// whenever any row was loaded, even if none of those rows are for other blocks.
			if (dtTemp.Rows.Count > 0)
			{
				for (iBlockIndex = 0; iBlockIndex <= sprDOA_Sheet1.RowCount - 1; iBlockIndex++)
				{
					for (int iCol = 1; iCol <= sprDOA_Sheet1.ColumnCount - 1; iCol++)
					{
						sprDOA_Sheet1.Cells[iBlockIndex, iCol].Value = 0;
					}
				}

                foreach (DataRow dr1 in dr)
				{
						// Both the exact rate and the block name must match. CompareString with
						// false compares case-sensitively. Land at 0 goes to column 1, Building at
						// 5, 10 or 40 goes to columns 2 to 4, Furniture & Fittings at 10 goes to
						// column 5, Intangible Assets at 25 goes to column 6, and Ships at 20 goes
						// to column 7. Any other combination is skipped.
						if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 0 && Operators.CompareString(dr1["BlockOfAsset"].ToString(), "Land", false) == 0)
						{
							iBlockIndex = 0;
						}
						else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 5 && Operators.CompareString(dr1["BlockOfAsset"].ToString(), "Building", false) == 0)
						{
							iBlockIndex = 1;
						}
						else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 10 && Operators.CompareString(dr1["BlockOfAsset"].ToString(), "Building", false) == 0)
						{
							iBlockIndex = 2;
						}
						else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 40 && Operators.CompareString(dr1["BlockOfAsset"].ToString(), "Building", false) == 0)
						{
							iBlockIndex = 3;
						}
						else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 10 && Operators.CompareString(dr1["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
						{
							iBlockIndex = 4;
						}
						else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 25 && Operators.CompareString(dr1["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
						{
							iBlockIndex = 5;
						}
						else if (Conversions.ToDouble(dr1["DepRate"].ToString()) == 20 && Operators.CompareString(dr1["BlockOfAsset"].ToString(), "Ships", false) == 0)
						{
							iBlockIndex = 6;
						}
						else
						{
							iBlockIndex = -1;
						}

						// A Land row contributes only its opening balance. That amount is added to
						// row 0 and also to row 15, so the Land column's row 15 equals its opening
						// balance.
						if (iBlockIndex == 0)
						{
							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(0), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(0), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["OpeningBal"].ToString());

							//Closing Balance
							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(15), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(15), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["OpeningBal"].ToString());
						}
						else if (iBlockIndex != -1)
						{
							// The other blocks fill rows 0, 1, 2, 4, 5, 7, 8, 10, 12, 13 and 14.
							// Each value is added to the current cell, just as in the Plant &
							// Machinery grid.
							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(0), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(0), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["OpeningBal"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(1), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(1), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["AddBef30Sep"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(2), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(2), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["SaleBef30Sep"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(4), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(4), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["AddAft30Sep"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(5), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(5), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["SaleAft30Sep"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(7), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(7), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DeprOn30Sep"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(8), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(8), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DeprOn31Mar"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(10), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(10), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["DepDisallow"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(12), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(12), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["PropAggDep"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(13), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(13), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["Expenditure"].ToString());

							sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(14), (int)Conversions.ToInteger(iBlockIndex + 1)].Value = Conversion.Val(sprDOA_Sheet1.Cells[(int)Conversions.ToInteger(14), (int)Conversions.ToInteger(iBlockIndex + 1)].Value) + Conversion.Val(dr1["CapitalGainOrLoss"].ToString());
						}


				}
			}

			#endregion blockofassets ends here
			#region deduction35

			// Declared outside the loop, so it carries over from one row to the next.
			string strTemp = "";
			// GROUP BY SectionName returns one row per distinct section name, with AmtDebited and
			// AmtAllowable summed across all matching records.
			TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE " + "AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' group by SectionName ";
			dtTemp = new DataTable();
			dtTemp.Clear();
			dtTemp = Connect.GetTable(TPITRMod1.strsql);
			if (dtTemp.Rows.Count > 0)
			{
				int loopTo1 = Conversions.ToShort(dtTemp.Rows.Count - 1);
				for (short i = 0; i <= loopTo1; i++)
				{
					if (Operators.CompareString(dtTemp.Rows[i]["SectionName"].ToString(), "", false) != 0)
					{
						// Keeps the text before the first hyphen, so a name such as "35CCC-abc"
						// yields "35CCC". A name with no hyphen is kept whole.
						strTemp = dtTemp.Rows[i]["SectionName"].ToString().Split('-')[0];
					}

					// Matching is an exact, case-sensitive comparison on the trimmed code. A code
					// that is not listed writes nothing. Cells are assigned rather than added, so
					// if two grouped names share the same code, the later row overwrites the
					// earlier one.
					switch (Strings.Trim(strTemp))
					{
						// Each recognised code has a fixed grid row from 0 to 8. Column 1 holds
						// the debited sum and column 2 the allowable sum.
						case "35(1)(i)":
							{
								sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTemp.Rows[i]["AmtDebited"].ToString());
								sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(dtTemp.Rows[i]["AmtAllowable"].ToString());
								break;
							}

						case "35(1)(ii)":
							{
								sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTemp.Rows[i]["AmtDebited"].ToString());
								sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(dtTemp.Rows[i]["AmtAllowable"].ToString());
								break;
							}

						case "35(1)(iia)":
							{
								sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTemp.Rows[i]["AmtDebited"].ToString());
								sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(dtTemp.Rows[i]["AmtAllowable"].ToString());
								break;
							}

						case "35(1)(iii)":
							{
								sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTemp.Rows[i]["AmtDebited"].ToString());
								sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(dtTemp.Rows[i]["AmtAllowable"].ToString());
								break;
							}

						case "35(1)(iv)":
							{
								sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTemp.Rows[i]["AmtDebited"].ToString());
								sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(dtTemp.Rows[i]["AmtAllowable"].ToString());
								break;
							}

						case "35(2AA)":
							{
								sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTemp.Rows[i]["AmtDebited"].ToString());
								sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(dtTemp.Rows[i]["AmtAllowable"].ToString());
								break;
							}

						case "35(2AB)":
							{
								sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTemp.Rows[i]["AmtDebited"].ToString());
								sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(dtTemp.Rows[i]["AmtAllowable"].ToString());
								break;
							}

						case "35CCC":
							{
								sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTemp.Rows[i]["AmtDebited"].ToString());
								sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(dtTemp.Rows[i]["AmtAllowable"].ToString());

								break;
							}

						case "35CCD":
							{
								sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTemp.Rows[i]["AmtDebited"].ToString());
								sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(dtTemp.Rows[i]["AmtAllowable"].ToString());
								break;
							}
					}
				}
			}
			// Frees the table that holds the section 35 results. The depreciation table was
			// replaced by this one earlier.
			dtTemp.Dispose();


			#endregion deduction35

			// Both change handlers run only after every cell has been filled, so each handler sees
			// the complete set of values. Both are passed null arguments.
			sprDPM_Change(null, null);

			sprDOA_Change(null, null);
		}
    }
}
