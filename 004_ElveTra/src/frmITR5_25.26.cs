/*
 * Loads the business-and-profession schedule from the database into the form's FarPoint grids and
 * helper DataTables, for the assessee in TPITRMod1.intAssesseeNo and the year in TPITRMod1.strAY.
 * FillScheduleBP reads five per-assessee tables and fills the activity grid and the 44AE vehicle
 * table. It then totals net profit, works out a deemed figure for each business, and places the
 * add/less rows into fixed cells by their description. Adjustment rows are routed by section name
 * into the OI and 10AA grids, and further queries load GST, ICDS and yes/no answers. Many cells
 * are added onto, and the grids' change handlers run last.
 */
using System.ComponentModel;
using System;
using System.Runtime.CompilerServices;
namespace ElveTra
{
	public partial class frmITR5_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Takes no arguments: every query is keyed by TPITRMod1.intAssesseeNo and TPITRMod1.strAY,
		/// so both must be set before the call. It can pause for the user, because a Yes/No message
		/// box appears when any speculation or specified business has a nonzero net result. Many
		/// cells are set to their current value plus a new amount. Calling it again on grids that
		/// still hold the previous figures therefore adds those figures a second time.
		/// </summary>
		private void FillScheduleBP()
		{
			// TotalSICAmt takes partner interest from the first firm row. TotalPL44AE is the
			// running sum of per-vehicle 44AE income. GarageIncome holds the net prior-period
			// figure written to the OI grid.
			double TotalSICAmt = 0, TotalPL44AE = 0, GarageIncome = 0;
			// SpcBusi marks that a deemed figure was gathered for the business row being
			// processed, so the Add step runs for it. It is cleared again after every
			// non-speculation business.
			bool SpcBusi = false;
			// TotExp takes salary to partners from the first firm row. OtherIncAdd sums the
			// add-type amounts that have no dedicated cell, together with prior-period additions.
			double TotExp = 0, OtherIncAdd = 0;
			// RentRates sums SalaryAllowable of the firm rows linked to each processed business
			// and is not reset between businesses. Apart from that sum, it is only used as a
			// nonzero test when choosing the deemed figure.
			double RentRates = 0;
			// Single quotes in the year are doubled so the value can sit inside the quoted SQL
			// literal of every query below. A null year becomes an empty string.
			string strAYSql = (TPITRMod1.strAY ?? "").Replace("'", "''");
			// Each of the five reads filters one table by the same assessee number and year. Their
			// rows are then searched in memory with loops, DataTable.Select and Compute; only the
			// 44AE, firm-income, GST, ICDS and yes/no data need further queries.
			TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "' ";
			// dtb holds one row per business or profession. Its SrNo is what the book-account,
			// add/less and firm rows point to through their BussSrNo column.
			System.Data.DataTable dtb = Connect.GetTable(TPITRMod1.strsql);
			TPITRMod1.strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + strAYSql + "'";
			// dtaBBK supplies DeemedProfit, GovtAgentIncome and Account6per for each business,
			// matched by BussSrNo.
			System.Data.DataTable dtaBBK = Connect.GetTable(TPITRMod1.strsql);
			TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
			// dtbAL holds the add/less rows. AddLessDesc selects the target cell, AddLessType is
			// Add or Less, AddLessAmt is the amount, and BussSrNo ties a row to one business.
			System.Data.DataTable dtbAL = Connect.GetTable(TPITRMod1.strsql);
			TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
			// dtbAdjDtls holds adjustment rows keyed by SectionName and Description, each with an
			// Amount. It feeds the other-heads, exempt-income and section cells, and the same
			// variable is later reused for the GST, ICDS and yes/no results.
			System.Data.DataTable dtbAdjDtls = Connect.GetTable(TPITRMod1.strsql);
			TPITRMod1.strsql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
			// dtbWithdrw holds partner salary and interest figures per business. Its first row
			// also carries the MultiBuss flag and the partner totals read just below.
			System.Data.DataTable dtbWithdrw = Connect.GetTable(TPITRMod1.strsql);
            // multiBuss stays empty when there is no firm row. Every test against "True" below
            // then fails, and the single-business branches apply.
            string multiBuss = "";
            if (dtbWithdrw.Rows.Count > 0)
            {
                // Only the first firm row is read for these three values. A boolean column's
                // ToString gives "True" or "False", which is the text compared against later.
                multiBuss = dtbWithdrw.Rows[0]["MultiBuss"].ToString();
                TotExp = Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dtbWithdrw.Rows[0]["SalaryToPartners"].ToString());
                TotalSICAmt = Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dtbWithdrw.Rows[0]["InterestToPartners"].ToString());
            }
			// i walks the business rows in the first loop and is reused later as the row index of
			// the GST and ICDS grids.
			short i = 0;
			// These are the NetProfitLoss totals of the rows whose nature is exactly Speculation
			// Business or Specified Business. Either one being nonzero brings up the Yes/No prompt
			// and the per-business fill at the end.
			double TotalSpecBus = 0, TotalSpecifiedBusi = 0;
			// TotalIncProfFrom is the net profit read back from cell [1,5] once that cell is
			// filled. Disallowableexp sums the less-type amounts that have no dedicated cell,
			// together with prior-period expenditure.
			double TotalIncProfFrom = 0, Disallowableexp=0;
			short j = 0;
			// sheetx is only used to raise a grid's RowCount by one before a row at or past its
			// end is written.
			FarPoint.Win.Spread.SheetView sheetx = default(FarPoint.Win.Spread.SheetView);
			string BsnNature = "";
            // dtTN receives the vehicle rows when a 44AE business is met, and drBC is the row
            // being built for dtPL_44AE.
            System.Data.DataTable dtTN = default(System.Data.DataTable);
            System.Data.DataRow drBC = null;
			short tt = 0;
			short ttf = 0;
			short k1 = 0;
            short k2 = 0;
            // RowBsnfirmtxn receives the businesses that are neither speculation nor specified,
            // used when the prompt is answered No.
            System.Data.DataRow[] RowBsnfirmtxn = null;
			int x = 0;
            System.Data.DataRow RowBsnfirmtxns = default(System.Data.DataRow);
			short k3 = 0;
            short k4 = 0;
            short k5 = 0;
            short k6 = 0;
			// TotDeemed is a running total over the businesses handled in the add/less pass and is
			// not reset between them. The 44AE branch replaces it outright.
			double TotDeemed = 0;
            // AddLessDesc is the trimmed description that picks the target cell for each add/less
            // row.
            string AddLessDesc = "";
			short nb = 0;
			short nd = 0;
			short nf = 0;
            short nh = 0;
			short np = 0;
			short nr = 0;
			short o1 = 0;
			short p1 = 0;
			int nn = 0;
			short q = 0;
			short k7 = 0;
			short k8 = 0;
            string strbt = "";
			int nxt = 0;
			int ny = 0;
			// tadd is the running net of Add minus Less amounts for the businesses processed, and
			// it is never reset. ttt is the BookProfit total of the current business's firm rows.
			// amt is that business's own NetProfitLoss.
			double tadd = 0;
			double ttt = 0;
			double amt = 0;
			short op2 = 0;
			// dDiv and dOtherDiv are the dividend and non-dividend other-source amounts, also kept
			// in the form fields dblDivIncome and dblOtherDivIncome.
			double dDiv = 0;
            System.Data.DataRow drDC = default(System.Data.DataRow);
            double dOtherDiv = 0;
            System.Data.DataRow[] RowOtherInc = null;
			int y = 0;
            System.Data.DataRow Rowa = null;
			int z = 0;
            System.Data.DataRow[] Row3 = null;
            System.Data.DataRow Row4 = default(System.Data.DataRow);
			short m = 0;
            System.Data.DataRow[] Row5 = null;
            System.Data.DataRow R = default(System.Data.DataRow);
            System.Data.DataRow[] Row6 = null;
            System.Data.DataRow R1 = default(System.Data.DataRow);
			// TotPrft and TT take allowable salary and salary to partners from the first firm row,
			// and their difference is written as a disallowance.
			double TotPrft = 0, TT = 0;
            string AOBVFAItem = "";
            string strDesc = "", strDesc1 = "";
            System.Data.DataRow drOE= null;
			
			//'Fill Business Activity Code
			if (dtb.Rows.Count > 0)
				{
						// j is the last row index, and the while loop runs i from 0 through j. An
						// empty table never reaches this point because of the test above.
						j = (short) (dtb.Rows.Count - 1);
						while (!(i > j))
						{
							// The grid grows by one row whenever i reaches its last row, which
							// always keeps one empty row after the data. With RowCount 3, writing
							// i = 2 first raises it to 4, so row 3 stays blank.
							if (i >=sprBusinessActivity_Sheet1.RowCount - 1)
							{
								sheetx = sprBusinessActivity_Sheet1;
								sheetx.RowCount++;
							}
							// The first three columns copy code, name and nature. The grid is
							// never shrunk here, so rows after the last business keep any text
							// they held before.
							sprBusinessActivity_Sheet1.Cells[i, 0].Text = dtb.Rows[i]["BusinessCode"].ToString();
							sprBusinessActivity_Sheet1.Cells[i, 1].Text = dtb.Rows[i]["BusinessName"].ToString();
							sprBusinessActivity_Sheet1.Cells[i, 2].Text = dtb.Rows[i]["BusinessNature"].ToString();
							// AuditSection decides the section column. 44AD and 44ADA are copied
							// as they are; any other value leaves the cell alone unless the
							// Business column reads exactly "44AE Details".
							BsnNature = dtb.Rows[i]["AuditSection"].ToString();
							switch (BsnNature)
							{
								case "44AD":
									sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AD";
									break;
								case "44ADA":
									sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44ADA";
									break;
								default:
									// CompareString with false is a binary comparison, so case and
									// spacing must match exactly. The same holds for every
									// CompareString and ConditionalCompareObjectEqual call in this
									// method.
									if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtb.Rows[i]["Business"].ToString(), "44AE Details", false) == 0)
									{
										sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AE";
										// The vehicle rows are read only when a business is marked
										// 44AE. dtPL_44AE is cleared first, so it holds just the
										// vehicles from this read.
										TPITRMod1.strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "'";
                                        dtTN = Connect.GetTable(TPITRMod1.strsql);
										dtPL_44AE.Clear();
										// tt is set to the last vehicle index and ttf counts up to
										// it. An empty vehicle table therefore adds no rows and
										// leaves TotalPL44AE unchanged.
										for (tt = (short) (dtTN.Rows.Count - 1), ttf = 0; ttf <= tt; ttf++)
										{
											drBC = dtPL_44AE.NewRow();
											drBC["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											drBC["AY"] = TPITRMod1.strAY;
											// Each vehicle row takes the tag of cell [123,5] of
											// the P&L grid as its description, tying the rows to
											// that cell.
											drBC["Description"] = sprPLAccount_Sheet1.Cells[123, 5].Tag;
											drBC["col1"] = dtTN.Rows[ttf]["Desc44AE"].ToString().ToUpper();
											// OwnedType text Owned, Leased and Hired becomes OWN,
											// LEASE and HIRED. Any other text leaves col2 unset.
											if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtTN.Rows[ttf]["OwnedType"].ToString(), "Owned", false) == 0)
											{
												drBC["col2"] = "OWN";
											}
											else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtTN.Rows[ttf]["OwnedType"].ToString(), "Leased", false) == 0)
											{
												drBC["col2"] = "LEASE";
											}
											else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtTN.Rows[ttf]["OwnedType"].ToString(), "Hired", false) == 0)
											{
												drBC["col2"] = "HIRED";
											}
											// Val reads the leading number of the text and yields
											// 0 for empty or non-numeric text, so a missing
											// tonnage or month count becomes 0 rather than an
											// error.
											drBC["col3"] = Microsoft.VisualBasic.Conversion.Val(dtTN.Rows[ttf]["NoofTon"].ToString());
											drBC["col4"] = Microsoft.VisualBasic.Conversion.Val(dtTN.Rows[ttf]["Months"].ToString());
											
											// The larger of the shown income and the computed 44AE
											// income is kept for the vehicle and added to
											// TotalPL44AE. Shown 50000 against computed 45000
											// gives 50000; shown 40000 against 45000 gives 45000.
											// Equal values take the shown one.
											if (Microsoft.VisualBasic.Conversion.Val(dtTN.Rows[ttf]["Income44AEShown"].ToString()) >= Microsoft.VisualBasic.Conversion.Val(dtTN.Rows[ttf]["Income44AE"].ToString()))
											{
												drBC["col5"] = Microsoft.VisualBasic.Conversion.Val(dtTN.Rows[ttf]["Income44AEShown"].ToString());
												TotalPL44AE = TotalPL44AE + Microsoft.VisualBasic.Conversion.Val(dtTN.Rows[ttf]["Income44AEShown"].ToString());
											}
											else
											{
												drBC["col5"] = Microsoft.VisualBasic.Conversion.Val(dtTN.Rows[ttf]["Income44AE"].ToString());
												TotalPL44AE = TotalPL44AE + Microsoft.VisualBasic.Conversion.Val(Microsoft.VisualBasic.Conversion.Val(dtTN.Rows[ttf]["Income44AE"].ToString()));
											}
											dtPL_44AE.Rows.Add(drBC);
										}
										// The vehicle total is written to cell [123,6] of the P&L
										// grid, which the Add step later copies into cell [93,5]
										// of the BP grid.
										sprPLAccount_Sheet1.Cells[123, 6].Value = TotalPL44AE;
									}
									break;
							}
							
							//'To Set off profit with losses or no
							blnBPSetOff = Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.Information.IsDBNull(dtb.Rows[i]["SetOffFlag"]), false, Microsoft.VisualBasic.Conversion.Val(dtb.Rows[i]["SetOffFlag"].ToString())));
							
							//'Incase if only firm profit & Interest
							if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtb.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtb.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
							{
                                // blnIsMySql picks the SQL dialect: the non-MySQL text converts
                                // each column to bigint before summing, while the MySQL text sums
                                // directly. Both return one row of sums over all firm-income rows
                                // for the assessee and year.
                                if (!TPITRMod1.blnIsMySql)
                                {
                                    TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
                                }
                                else
                                {
                                    TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
                                }
								// dt1 is a form field rather than a local, so these sums stay
								// reachable after the method returns, until it is next assigned.
								dt1 = new System.Data.DataTable();
								dt1 = Connect.GetTable(TPITRMod1.strsql);
								// An aggregate without GROUP BY returns one row even when nothing
								// matches. Its sums are then NULL, whose text is empty, so Val
								// writes 0.
								if (dt1.Rows.Count > 0)
								{
									
									// Allowable salary and interest go to cells [72,5] and [75,5].
									// When add/less rows exist, cell [72,5] is later overwritten
									// with the other-additions total.
									sprSchBP_Sheet1.Cells[72, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
									sprSchBP_Sheet1.Cells[75, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
								}
							}
							// i advances only at the end of the body, so the 44AE and firm
							// branches above both see the current row.
							i++;
						}
						
						//'To know if any speculation profit/loss
						for (k1 = (short) (dtb.Rows.Count - 1), k2 = 0; k2 <= k1; k2++)
						{
							if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtb.Rows[k2]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
							{
                                TotalSpecBus = TotalSpecBus + Microsoft.VisualBasic.Conversion.Val(dtb.Rows[k2]["NetProfitLoss"].ToString());
							}
						}
						
						//'To know if any specified business profit/loss
						for (k3 = (short) (dtb.Rows.Count - 1), k4 = 0; k4 <= k3; k4++)
						{
							// Specified Business rows are summed the same way into
							// TotalSpecifiedBusi.
							if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtb.Rows[k4]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
							{
                                TotalSpecifiedBusi = TotalSpecifiedBusi + Microsoft.VisualBasic.Conversion.Val(dtb.Rows[k4]["NetProfitLoss"].ToString());
							}
						}
						
						//'To Fill Speculation & Spacified Business Details
						if (TotalSpecBus != 0 | TotalSpecifiedBusi != 0)
						{
							// Yes means cell [1,5] takes every business's NetProfitLoss, while
							// cells [2,5] and [3,5] show the speculation and specified totals.
							// With ordinary 100000 and speculation -20000, cell [1,5] gets 80000
							// and cell [2,5] gets -20000.
							if (Microsoft.VisualBasic.Interaction.MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", Microsoft.VisualBasic.MsgBoxStyle.YesNo, null) == Microsoft.VisualBasic.MsgBoxResult.Yes)
							{
								for (k5 = (short) (dtb.Rows.Count - 1), k6 = 0; k6 <= k5; k6++)
								{
									// Each step adds to the current value of cell [1,5], so the
									// sum builds on whatever the cell held when the method
									// started.
									sprSchBP_Sheet1.Cells[1, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[1, 5].Value)) + Microsoft.VisualBasic.Conversion.Val(dtb.Rows[k6]["NetProfitLoss"].ToString()));
								}
								sprSchBP_Sheet1.Cells[2, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TotalSpecBus);
								sprSchBP_Sheet1.Cells[3, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TotalSpecifiedBusi);
								// Cells [113,5] and [118,5] repeat the two totals, copied as text
								// from cells [2,5] and [3,5].
								sprSchBP_Sheet1.Cells[113, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
								sprSchBP_Sheet1.Cells[118, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
							}
							else
							{
                                // No means cell [1,5] sums only the other businesses, while cells
                                // [113,5] and [118,5] still get the two totals. With the same
                                // figures, cell [1,5] gets 100000 and cell [113,5] gets -20000.
                                RowBsnfirmtxn = dtb.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");
								for (x = 0; x <= RowBsnfirmtxn.Length - 1; x++)
								{
									RowBsnfirmtxns = RowBsnfirmtxn[x];
									sprSchBP_Sheet1.Cells[1, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[1, 5].Value)) + Microsoft.VisualBasic.Conversion.Val(RowBsnfirmtxns["NetProfitLoss"].ToString()));
								}
								sprSchBP_Sheet1.Cells[113, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TotalSpecBus);
								sprSchBP_Sheet1.Cells[118, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TotalSpecifiedBusi);
							}
						}
						else
						{
							// With no speculation or specified result, cell [1,5] is simply the
							// sum of every business's NetProfitLoss.
							for (k3 = (short) (dtb.Rows.Count - 1), k4 = 0; k4 <= k3; k4++)
							{
								sprSchBP_Sheet1.Cells[1, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[1, 5].Value)) + Microsoft.VisualBasic.Conversion.Val(dtb.Rows[k4]["NetProfitLoss"].ToString()));
							}
						}
                        // TotalIncProfFrom captures the filled net profit for the deemed-figure
                        // comparison in the next loop, whichever path filled it.
                        TotalIncProfFrom = Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value);
						
						//'Add/Less Filling
						for (k5 = (short) (dtb.Rows.Count - 1), k6 = 0; k6 <= k5; k6++)
						{
							// Speculation and specified businesses are skipped here. For the
							// others, a deemed figure is gathered from the book-account rows whose
							// BussSrNo equals the business's SrNo.
							if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtb.Rows[k6]["BusOrProfNature"].ToString(), "Speculation Business", false) != 0 & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtb.Rows[k6]["BusOrProfNature"].ToString(), "Specified Business", false) != 0)
							{
                                strbt = dtb.Rows[k6]["Business"].ToString();
								// Business values other than the three Details texts leave SpcBusi
								// false, so no Add step runs for that business.
								if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strbt, "44AD Details", false) != 0)
								{
									if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strbt, "44ADA Details", false) == 0)
									{
										// For 44ADA, DeemedProfit of every linked book-account row
										// is added to TotDeemed.
										for (o1 = (short) (dtaBBK.Rows.Count - 1), p1 = 0; p1 <= o1; p1++)
										{
                                            // BussSrNo and SrNo are compared as text, so two
                                            // values match only when their text is identical.
                                            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtaBBK.Rows[p1]["BussSrNo"].ToString(), dtb.Rows[k6]["SrNo"].ToString(), false) == 0)
											{
												TotDeemed = TotDeemed + Microsoft.VisualBasic.Conversion.Val(dtaBBK.Rows[p1]["DeemedProfit"].ToString());
											}
										}
										// SpcBusi is set for 44ADA even when no book-account row
										// is linked; TotDeemed then stays as it was.
										SpcBusi = true;
									}
									else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strbt, "44AE Details", false) == 0)
									{
										// For 44AE, TotDeemed is replaced, not increased, by the
										// vehicle income total computed in the first loop.
										TotDeemed = TotalPL44AE;
										SpcBusi = true;
									}
								}
								else
								{
                                    // For 44AD, the trimmed nature text picks the book-account
                                    // column: DeemedProfit for civil construction, GovtAgentIncome
                                    // for bond agents, and DeemedProfit plus Account6per for any
                                    // other nature. DeemedProfit 60000 and Account6per 12000 on
                                    // one linked row add 72000.
                                    string busNature = dtb.Rows[k6]["BusOrProfNature"].ToString().Trim();
                                    if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(busNature, "Civil Construction (Contractor)", false) == 0)
									{
										//'To Get Deemed Profit of instruments
										for (nb = (short) (dtaBBK.Rows.Count - 1), nd = 0; nd <= nb; nd++)
										{
                                            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtaBBK.Rows[nd]["BussSrNo"].ToString(), dtb.Rows[k6]["SrNo"].ToString(), false) == 0)
											{
												TotDeemed = TotDeemed + Microsoft.VisualBasic.Conversion.Val(dtaBBK.Rows[nd]["DeemedProfit"].ToString());
											}
										}
									}
                                    else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(busNature, "Agents of Govt. Bonds & Securities", false) == 0)
									{
										//'To get Govt Bond Agent Seclurties Income
										for (nf = (short) (dtaBBK.Rows.Count - 1), nh = 0; nh <= nf; nh++)
										{
                                            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtaBBK.Rows[nh]["BussSrNo"].ToString(), dtb.Rows[k6]["SrNo"].ToString(), false) == 0)
											{
												TotDeemed = TotDeemed + Microsoft.VisualBasic.Conversion.Val(dtaBBK.Rows[nh]["GovtAgentIncome"].ToString());
											}
										}
									}
									else
									{
										//'To Get Deemed Profit of - Other type
										for (np = (short) (dtaBBK.Rows.Count - 1), nr = 0; nr <= np; nr++)
										{
                                            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtaBBK.Rows[nr]["BussSrNo"].ToString(), dtb.Rows[k6]["SrNo"].ToString(), false) == 0)
											{
												TotDeemed = TotDeemed + Microsoft.VisualBasic.Conversion.Val(dtaBBK.Rows[nr]["DeemedProfit"].ToString()) + Microsoft.VisualBasic.Conversion.Val(dtaBBK.Rows[nr]["Account6per"].ToString());
											}
										}
									}
									SpcBusi = true;
								}
								// amt is this business's own net result. tadd adds its Add rows
								// and subtracts its Less rows: Add rows of 5000 and 1000 with a
								// Less row of 2000 raise tadd by 4000.
								if (SpcBusi)
								{
									amt = Microsoft.VisualBasic.Conversion.Val(dtb.Rows[k6]["NetProfitLoss"].ToString());
									for (y = 0; y <= dtbAL.Rows.Count - 1; y++)
									{
                                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtbAL.Rows[y]["AddLessType"].ToString(), "Add", false) == 0 & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtbAL.Rows[y]["BussSrNo"].ToString(), dtb.Rows[k6]["SrNo"].ToString(), false) == 0)
										{
											tadd = tadd + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[y]["AddLessAmt"].ToString());
										}
									}
									
									for (nn = 0; nn <= dtbAL.Rows.Count - 1; nn++)
									{
                                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtbAL.Rows[nn]["AddLessType"].ToString(), "Less", false) == 0 & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtbAL.Rows[nn]["BussSrNo"].ToString(), dtb.Rows[k6]["SrNo"].ToString(), false) == 0)
										{
											tadd = tadd - Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[nn]["AddLessAmt"].ToString());
										}
									}
									
									//'Here Check if Partner Entry is there
									ttt = 0;
									for (q = (short) (dtbWithdrw.Rows.Count - 1), k7 = 0; k7 <= q; k7++)
									{
                                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtbWithdrw.Rows[k7]["BussSrNo"].ToString(), dtb.Rows[k6]["SrNo"].ToString(), false) == 0)
										{
											ttt = ttt + Microsoft.VisualBasic.Conversion.Val(dtbWithdrw.Rows[k7]["BookProfit"].ToString());
										}
									}
									for (k8 = (short) (dtbWithdrw.Rows.Count - 1), m = 0; m <= k8; m++)
									{
                                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtbWithdrw.Rows[m]["BussSrNo"].ToString(), dtb.Rows[k6]["SrNo"].ToString(), false) == 0)
										{
											RentRates += Microsoft.VisualBasic.Conversion.Val(dtbWithdrw.Rows[m]["SalaryAllowable"].ToString());
										}
									}
									// The deemed figure is revised only when ttt or RentRates is
									// nonzero, that is, when firm rows carry book profit or
									// allowable salary.
									if (ttt != 0 | RentRates != 0)
									{
                                        // With MultiBuss "True", a positive TotDeemed stands; a
                                        // zero or negative one becomes TotalIncProfFrom + tadd
                                        // when that is at least as large. Otherwise TotDeemed
                                        // rises to TotalIncProfFrom + TotExp + TotalSICAmt when
                                        // that is larger: 80000 + 30000 + 10000 against 100000
                                        // gives 120000.
                                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(multiBuss, "True", false) == 0 & TotDeemed > 0)
										{
											TotDeemed = TotDeemed;
                                        }
                                        else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(multiBuss, "True", false) == 0)
										{
                                            if (TotalIncProfFrom + tadd >= TotDeemed)
                                            {
                                                TotDeemed = TotalIncProfFrom + tadd;
                                            }
                                            else
                                            {
												TotDeemed = TotDeemed;
											}
                                        }
                                        else if (TotalIncProfFrom + TotExp + TotalSICAmt > TotDeemed)
										{
                                            TotDeemed = TotalIncProfFrom + TotExp + TotalSICAmt;
                                        }
									}
									
									//'Add
									AOBVFAItem = dtb.Rows[k6]["Business"].ToString();
                                    // The Business text chooses the Add cell. 44ADA fills cell
                                    // [92,5] from cell [122,6] of the P&L grid, and 44AE fills
                                    // cell [93,5] from cell [123,6]. Each is written only while
                                    // the target reads 0, so once nonzero it is not changed.
                                    if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(AOBVFAItem, "44AD Details", false) != 0)
									{
										if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(AOBVFAItem, "44ADA Details", false) == 0)
										{
											if (Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) == 0)
											{
												sprSchBP_Sheet1.Cells[92, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value));
											}
										}
										else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(AOBVFAItem, "44AE Details", false) == 0)
										{
											if (Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) == 0)
											{
												sprSchBP_Sheet1.Cells[93, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((sprPLAccount_Sheet1.Cells[123, 6].Value)));
											}
										}
									}
									else
									{
										// For 44AD, cell [91,5] gets the larger of the business's
										// net result and TotDeemed, again only while it reads 0.
										// amt 40000 with TotDeemed 55000 gives 55000; amt 60000
										// gives 60000.
										if (Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) == 0)
										{
											// AddObject adds the cell's Val to the IIf result.
											// Both are doubles here, so this is a plain sum, and
											// with the cell at 0 it equals the larger figure.
											sprSchBP_Sheet1.Cells[91, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject((Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[91, 5].Value))), Microsoft.VisualBasic.Interaction.IIf((amt > TotDeemed), amt, TotDeemed)));
										}
									}
								}
								// SpcBusi is cleared after each non-speculation business so the
								// next one starts without the flag.
								SpcBusi = false;
							}
						}
						
                        // Negative results in cells [91,5], [92,5] and [93,5] are shown as 0, so a
                        // deemed figure of -3000 becomes 0.
                        sprSchBP_Sheet1.Cells[91, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf((Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[91, 5].Value)) < 0), 0, Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value)));
                        sprSchBP_Sheet1.Cells[92, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf((Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) < 0), 0, Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value)));
                        sprSchBP_Sheet1.Cells[93, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf((Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[93, 5].Value)) < 0), 0, Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value)));
						// The clamped values are copied as numbers to cells [10,5], [11,5] and
						// [12,5].
						sprSchBP_Sheet1.Cells[10, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value));
						sprSchBP_Sheet1.Cells[11, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value));
						sprSchBP_Sheet1.Cells[12, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value));
						
						// Each add/less row is dispatched on its trimmed description. Cases that
						// write a Compute sum cover every row with that description, so a repeated
						// description writes the same total again. Cases that read dtbAL.Rows[z]
						// act once per row.
						if (dtbAL.Rows.Count > 0)
						{

                            for (z = 0; z <= dtbAL.Rows.Count - 1; z++)
							{
                                // Trim removes surrounding spaces before the switch, but the
                                // Compute filters below compare the stored column as it is.
                                AddLessDesc = dtbAL.Rows[z]["AddLessDesc"].ToString().Trim();
                                switch (AddLessDesc)
                                {
                                    case "Depreciation debited to P & L A/c":
                                        {
                                            // Compute returns DBNull when no row matches the
                                            // filter. Its text is empty, so Val turns it into 0.
                                            sprSchBP_Sheet1.Cells[45, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
                                            break;
                                        }

                                    case "Depreciation allowable as per Income Tax act":
                                        {
                                            sprSchBP_Sheet1.Cells[47, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
                                            break;
                                        }

                                    case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
                                        {
                                            sprSchBP_Sheet1.Cells[48, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
                                            break;
                                        }

                                    case "Income credited to P&L A/c consider under other heads of income":
                                        {
                                            // This case reads the adjustment rows, not the
                                            // add/less amount. House property and capital gain
                                            // sums go to cells [4,5] and [5,5].
                                            sprSchBP_Sheet1.Cells[4, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
                                            sprSchBP_Sheet1.Cells[5, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));

                                            // The dividend and non-dividend sums become two rows
                                            // of dtBP_IncCredited, both tagged with cell [6,4]'s
                                            // tag, and cell [6,5] shows their sum: 12000 and 3000
                                            // give 15000.
                                            dDiv = Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
                                            // dtBP_IncCredited is cleared first, so it ends
                                            // holding only these two rows.
                                            dtBP_IncCredited.Clear();
                                            drDC = dtBP_IncCredited.NewRow();
                                            drDC["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            drDC["AY"] = TPITRMod1.strAY;
                                            drDC["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                                            drDC["col1"] = "Dividend Income";
                                            drDC["col2"] = dDiv;
                                            dtBP_IncCredited.Rows.Add(drDC);
                                            // The amounts are also kept in dblDivIncome and
                                            // dblOtherDivIncome, form fields that outlive this
                                            // call.
                                            dblDivIncome = dDiv;

                                            dOtherDiv = Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
                                            drDC = dtBP_IncCredited.NewRow();
                                            drDC["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            drDC["AY"] = TPITRMod1.strAY;
                                            drDC["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                                            drDC["col1"] = "Other than Dividend Income";
                                            drDC["col2"] = dOtherDiv;
                                            dtBP_IncCredited.Rows.Add(drDC);
                                            dblOtherDivIncome = dOtherDiv;

                                            sprSchBP_Sheet1.Cells[6, 5].Value = dDiv + dOtherDiv;
                                            // Cells [7,5] to [9,5] take the 115BBF, 115BBG and
                                            // 115BBH sums from the same OtherHeadsIncome section.
                                            sprSchBP_Sheet1.Cells[7, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                            sprSchBP_Sheet1.Cells[8, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                            sprSchBP_Sheet1.Cells[9, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                            break;
                                        }

                                    case "Expenses debited to P&L A/c considered under other heads of income":
                                        {
                                            // Cells [35,5] to [37,5] read the 'Expence Other Heads
                                            // Income' section, whose filter text must match the
                                            // stored SectionName exactly. Cells [38,5] to [40,5]
                                            // read the 115BB sums from OtherHeadsIncome.
                                            sprSchBP_Sheet1.Cells[35, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
                                            sprSchBP_Sheet1.Cells[36, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
                                            sprSchBP_Sheet1.Cells[37, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
                                            sprSchBP_Sheet1.Cells[38, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                            sprSchBP_Sheet1.Cells[39, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                            sprSchBP_Sheet1.Cells[40, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                            break;
                                        }

                                    case "Exempt Income included  in P & L A/c":
                                        {
                                            // Firm shares and AOP/BOI shares go to cells [30,5]
                                            // and [31,5]. Every other PL Exempt row is listed
                                            // separately below.
                                            sprSchBP_Sheet1.Cells[30, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
                                            sprSchBP_Sheet1.Cells[31, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
                                            RowOtherInc = dtbAdjDtls.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
                                            // dtBP_Exempt is cleared before listing, so it holds
                                            // only the rows found now. Each row is tagged with
                                            // cell [32,3]'s tag.
                                            dtBP_Exempt.Clear();
                                            foreach (System.Data.DataRow Rowa_loopVariable in RowOtherInc)
                                            {
                                                Rowa = Rowa_loopVariable;
                                                drOE = dtBP_Exempt.NewRow();
                                                drOE["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                                drOE["AY"] = TPITRMod1.strAY;
                                                drOE["Description"] = sprSchBP_Sheet1.Cells[32, 3].Tag;
                                                drOE["col1"] = Rowa["Description"].ToString();
                                                drOE["col2"] = Microsoft.VisualBasic.Conversion.Val(Rowa["Amount"].ToString());
                                                dtBP_Exempt.Rows.Add(drOE);
                                                // Each listed amount is added onto cell [32,5], so
                                                // the cell ends with these amounts plus whatever it
                                                // held before.
                                                sprSchBP_Sheet1.Cells[32, 5].Value = Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[32, 5].Value)) + Microsoft.VisualBasic.Conversion.Val(Rowa["Amount"].ToString());
                                            }
                                            break;
                                        }

                                    case "Expenses debited to P & L A/c related to exempt income":
                                        {
                                            sprSchBP_Sheet1.Cells[41, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
                                            break;
                                        }

                                    case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
                                        {
                                            sprSchBP_Sheet1.Cells[42, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
                                            // The 14A disallowance is also copied to cell [111,4]
                                            // of the OI grid.
                                            sprOI_Sheet1.Cells[111, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[42, 5].Value)));
                                            break;
                                        }

                                    case "Income of the prior period credited to the profit and loss account":
                                        {
                                            // Prior-period income marked Add raises OtherIncAdd,
                                            // and any other type raises Disallowableexp. Both
                                            // totals also collect unmatched rows, so cell [110,4]
                                            // of the OI grid shows the net so far: 7000 added and
                                            // 2000 less show 5000.
                                            if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtbAL.Rows[z]["AddLessType"], "Add", false))
                                            {
                                                OtherIncAdd += Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString());
                                            }
                                            else
                                            {
                                                Disallowableexp = Disallowableexp + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString());
                                            }
                                            GarageIncome = OtherIncAdd - Disallowableexp;
                                            sprOI_Sheet1.Cells[110, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(GarageIncome);
                                            break;
                                        }

                                    case "Expenditure of the prior period debited to the profit and loss account":
                                        {
                                            // Prior-period expenditure mirrors the income case
                                            // with the types swapped: Less raises Disallowableexp,
                                            // and any other type raises OtherIncAdd.
                                            if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtbAL.Rows[z]["AddLessType"], "Less", false))
                                            {
                                                Disallowableexp = Disallowableexp + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString());
                                            }
                                            else
                                            {
                                                OtherIncAdd = OtherIncAdd + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString());
                                            }
                                            GarageIncome = OtherIncAdd - Disallowableexp;
                                            sprOI_Sheet1.Cells[110, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(GarageIncome);
                                            break;
                                        }

                                    case "Amount debited to P & L A/c to the extent disallowable u/s 36":
                                        {
                                            // Cells [51,5] to [56,5] take the sums for sections
                                            // 36, 37, 40, 40A, 43B and the MSME interest. Cell
                                            // [52,5] is later overwritten by the partner salary
                                            // difference.
                                            sprSchBP_Sheet1.Cells[51, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
                                            break;
                                        }

                                    case "Amount debited to P & L A/c to the extent disallowable u/s 37":
                                        {
                                            sprSchBP_Sheet1.Cells[52, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
                                            break;
                                        }

                                    case "Amount debited to P & L A/c to the extent disallowable u/s 40":
                                        {
                                            sprSchBP_Sheet1.Cells[53, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
                                            break;
                                        }

                                    case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
                                        {
                                            sprSchBP_Sheet1.Cells[54, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
                                            break;
                                        }

                                    case "Amount debited to P & L A/c disallowable u/s 43B":
                                        {
                                            sprSchBP_Sheet1.Cells[55, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
                                            break;
                                        }

                                    case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
                                        {
                                            sprSchBP_Sheet1.Cells[56, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
                                            break;
                                        }

                                    case "Deemed income u/s 41":
                                        {
                                            sprSchBP_Sheet1.Cells[57, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
                                            // The section 41 amount is also copied to cell [109,4]
                                            // of the OI grid.
                                            sprOI_Sheet1.Cells[109, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[57, 5].Value)));
                                            break;
                                        }

                                    case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
                                        {
                                            // Section 33 adjustment rows are matched on exact
                                            // description, and the Amount text is copied as
                                            // stored, without Val. Descriptions not listed are
                                            // ignored.
                                            Row3 = dtbAdjDtls.Select("SectionName = '33'", "");
                                            foreach (System.Data.DataRow Row4_loopVariable in Row3)
                                            {
                                                Row4 = Row4_loopVariable;
                                                strDesc = Row4["Description"].ToString();
                                                switch (strDesc)
                                                {
                                                    case "Deemed Income u/s 32AC":
                                                        {
                                                            sprSchBP_Sheet1.Cells[58, 5].Text = Row4["Amount"].ToString();
                                                            // The 32AC amount fills cell [58,5] and also cell
                                                            // [107,5].
                                                            sprSchBP_Sheet1.Cells[107, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed Income u/s 32AD":
                                                        {
                                                            sprSchBP_Sheet1.Cells[59, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed income u/s 33AB":
                                                        {
                                                            sprSchBP_Sheet1.Cells[60, 5].Text = Row4["Amount"].ToString();
                                                            // The 33AB and 33ABA amounts also go to cells
                                                            // [105,5] and [106,5].
                                                            sprSchBP_Sheet1.Cells[105, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed income u/s 33ABA":
                                                        {
                                                            sprSchBP_Sheet1.Cells[61, 5].Text = Row4["Amount"].ToString();
                                                            sprSchBP_Sheet1.Cells[106, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed income u/s 35ABA":
                                                        {
                                                            sprSchBP_Sheet1.Cells[62, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed income u/s 35ABB":
                                                        {
                                                            sprSchBP_Sheet1.Cells[63, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed income u/s 35AC":
                                                        {
                                                            sprSchBP_Sheet1.Cells[64, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed Income u/s 40A(3A)":
                                                        {
                                                            sprSchBP_Sheet1.Cells[65, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed income u/s 33AC":
                                                        {
                                                            sprSchBP_Sheet1.Cells[66, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed income u/s 72A":
                                                        {
                                                            sprSchBP_Sheet1.Cells[67, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed income u/s 80HHD":
                                                        {
                                                            sprSchBP_Sheet1.Cells[68, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }

                                                    case "Deemed income u/s 80-IA":
                                                        {
                                                            sprSchBP_Sheet1.Cells[69, 5].Text = Row4["Amount"].ToString();
                                                            break;
                                                        }
                                                }
                                            }
                                            break;
                                        }

                                    case "Deemed income under section 43CA":
                                        {
                                            // Cells [71,5] and [81,5] hold the 43CA and 32(1)(iii)
                                            // sums.
                                            sprSchBP_Sheet1.Cells[71, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString()));
                                            break;
                                        }

                                    case "Deduction allowable u/s 32(1)(iii)":
                                        {
                                            sprSchBP_Sheet1.Cells[81, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString()));
                                            break;
                                        }

                                    case "Deduction u/s 35 in excess of amount debited to P & L A/c":
                                        {
                                            // Cells [83,5] to [85,5] take the Compute result
                                            // converted straight to text, without Val.
                                            sprSchBP_Sheet1.Cells[83, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'"));
                                            break;
                                        }

                                    case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
                                        {
                                            sprSchBP_Sheet1.Cells[84, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'"));
                                            // Cell [84,5] is also copied, through Val, to cell
                                            // [64,4] of the OI grid.
                                            sprOI_Sheet1.Cells[64, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprSchBP_Sheet1.Cells[84, 5].Value));
                                            break;
                                        }

                                    case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
                                        {
                                            sprSchBP_Sheet1.Cells[85, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'"));
                                            break;
                                        }

                                    case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
                                        {
                                            // Both capitalisations of the speculative deduction
                                            // text are listed because the string switch is
                                            // case-sensitive. The row's own amount overwrites cell
                                            // [115,5], so the last such row wins before the
                                            // per-business additions at the end.
                                            sprSchBP_Sheet1.Cells[115, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            break;
                                        }

                                    case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
                                        {
                                            sprSchBP_Sheet1.Cells[115, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            break;
                                        }

                                    case "Deduction in accordance with section 28 to 44DA (Specified Business)":
                                        {
                                            // The specified-business deduction overwrites cell
                                            // [120,5] in the same way.
                                            sprSchBP_Sheet1.Cells[120, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            break;
                                        }

                                    case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
                                        {
                                            // ICDS decreases accumulate in cell [87,5] and ICDS
                                            // increases in cell [79,5], under either
                                            // capitalisation.
                                            sprSchBP_Sheet1.Cells[87, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            break;
                                        }

                                    case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
                                        {
                                            sprSchBP_Sheet1.Cells[87, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            break;
                                        }

                                    case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
                                        {
                                            // A 145A deviation counts only when positive. It sets
                                            // cell [7,4] of the OI grid to Yes, records the amount
                                            // in cell [9,4] and adds it to cell [87,5]. A zero or
                                            // negative amount is ignored.
                                            if (Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()) > 0)
                                            {
                                                sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                                sprOI_Sheet1.Cells[9, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                                sprSchBP_Sheet1.Cells[87, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            }
                                            break;
                                        }

                                    case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
                                        {
                                            sprSchBP_Sheet1.Cells[79, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            break;
                                        }

                                    case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
                                        {
                                            sprSchBP_Sheet1.Cells[79, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            break;
                                        }

                                    case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
                                        {
                                            // The increase case mirrors this using cell [8,4] and
                                            // cell [79,5].
                                            if (Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()) > 0)
                                            {
                                                sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                                sprOI_Sheet1.Cells[8, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                                sprSchBP_Sheet1.Cells[79, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            }
                                            break;
                                        }

                                    case "Deduction in accordance with section 35AD":
                                        {
                                            // Cell [122,5] takes the 35AD row amount, overwritten
                                            // by each such row.
                                            sprSchBP_Sheet1.Cells[122, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString()));
                                            break;
                                        }

                                    default:
                                        {
                                            // Descriptions with no case land here: Add amounts go
                                            // to OtherIncAdd and Less amounts to Disallowableexp.
                                            // Any other type is dropped.
                                            if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtbAL.Rows[z]["AddLessType"], "Add", false))
                                            {
                                                OtherIncAdd += Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString());
                                            }
                                            else if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtbAL.Rows[z]["AddLessType"], "Less", false))
                                            {
                                                Disallowableexp = Disallowableexp + Microsoft.VisualBasic.Conversion.Val(dtbAL.Rows[z]["AddLessAmt"].ToString());
                                            }
                                            break;
                                        }
                                }
							}
							// After all rows, cell [72,5] gets the other-additions total and cell
							// [86,5] the other-deductions total, replacing what they held.
							// Unmatched Add rows of 4000 and 1000 give 5000.
							sprSchBP_Sheet1.Cells[72, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(OtherIncAdd);
							sprSchBP_Sheet1.Cells[86, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Disallowableexp);
						}
						
						// For speculation and specified businesses, rows carrying the generic
						// 28-to-44DA texts are summed per business by BussSrNo. SrNo is placed
						// unquoted into the filter, so it is compared as a number.
						if (TotalSpecBus != 0 | TotalSpecifiedBusi != 0)
						{
							for (nxt = (short) (dtb.Rows.Count - 1), ny = 0; ny <= nxt; ny++)
							{
								if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtb.Rows[ny]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
								{
                                    // A Compute with no matching row returns DBNull, whose text is
                                    // empty, so Val adds 0 for a business without such rows.
                                    sprSchBP_Sheet1.Cells[114, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[114, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtb.Rows[ny]["SrNo"].ToString()).ToString()));
                                    // The deduction side sums rows with the plain 'Deduction in
                                    // accordance with section 28 to 44DA' text, and adds onto any
                                    // value the switch already wrote to cell [115,5].
                                    sprSchBP_Sheet1.Cells[115, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtb.Rows[ny]["SrNo"].ToString()).ToString()));
								}
								else if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtb.Rows[ny]["BusOrProfNature"], "Specified Business", false))
								{
                                    // Specified businesses use cells [119,5] and [120,5] in the
                                    // same way.
                                    sprSchBP_Sheet1.Cells[119, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtb.Rows[ny]["SrNo"].ToString()).ToString()));
                                    sprSchBP_Sheet1.Cells[120, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value) + Microsoft.VisualBasic.Conversion.Val(dtbAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtb.Rows[ny]["SrNo"].ToString()).ToString()));
								}
							}
						}
				}
				// From here the code runs whether or not any business rows were found. Only the
				// first firm row feeds the partner figures.
				if (dtbWithdrw.Rows.Count > 0)
				{
					TotPrft += Microsoft.VisualBasic.Conversion.Val(dtbWithdrw.Rows[0]["SalaryAllowable"].ToString());
					TT += Microsoft.VisualBasic.Conversion.Val(dtbWithdrw.Rows[0]["SalaryToPartners"].ToString());
                    // InterestDisallowable is written as text into cell [61,4] of the OI grid, and
                    // later additions read its leading number through Val.
                    sprOI_Sheet1.Cells[61, 4].Value = dtbWithdrw.Rows[0]["InterestDisallowable"].ToString();
                }
				// Salary paid beyond the allowable amount replaces cell [52,5]: paid 300000 and
				// allowable 250000 give 50000. With no firm row, both are 0 and so is the cell.
				sprSchBP_Sheet1.Cells[52, 5].Value = TT - TotPrft;
				// With MultiBuss "True", the allowable salary is added to cell [86,5]. Otherwise
				// the excess salary is added onto cell [61,4] of the OI grid, on top of
				// InterestDisallowable.
				if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(multiBuss, "True", false) == 0)
				{
					sprSchBP_Sheet1.Cells[86, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Text) + TotPrft);
				}
				else
				{
                    sprOI_Sheet1.Cells[61, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[61, 4].Value)) + TT - TotPrft;
                }
				// The BP grid's change handler is called directly with null sender and arguments.
				// This happens after the BP cells above are filled and before the OI section rows
				// are added, so the handler has to accept nulls.
				sprSchBP_Change((System.Object) System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(null), null);
				
				//'Section 37
				Row5 = dtbAdjDtls.Select("SectionName = '37'", "");
				// Section 37 rows add onto OI cells [43,4] to [51,4] by exact description, and
				// descriptions not listed are ignored.
				foreach (System.Data.DataRow R_loopVariable in Row5)
				{
					R = R_loopVariable;
					strDesc1 = R["Description"].ToString();
					switch (strDesc1)
					{
                        case "Expenditure of capital nature":
							{
								sprOI_Sheet1.Cells[43, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[43, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

                        case "Expenditure of personal nature":
							{
								sprOI_Sheet1.Cells[44, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[44, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

						case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
							{
								sprOI_Sheet1.Cells[45, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[45, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

                        case "Expenditure on advertisement in any souvenir etc. published by political party":
							{
								sprOI_Sheet1.Cells[46, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[46, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

						case "Expenditure by way of penalty or fine":
							{
								sprOI_Sheet1.Cells[47, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[47, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

						case "Any other penalty or fine":
							{
								sprOI_Sheet1.Cells[48, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[48, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

                        case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
							{
								sprOI_Sheet1.Cells[49, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[49, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

						case "Amount of any liability of a contingent nature":
							{
								sprOI_Sheet1.Cells[50, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[50, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

                        case "Any other amount not allowable u/s 37":
							{
								sprOI_Sheet1.Cells[51, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[51, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}
					}
				}
				
				//'Section 36
				Row6 = dtbAdjDtls.Select("SectionName = '36'", "");
				// Section 36 rows add onto OI cells [18,4] to [35,4]. Unlike section 37, any
				// description not listed is collected in cell [36,4].
				foreach (System.Data.DataRow R1_loopVariable in Row6)
				{
					R1 = R1_loopVariable;
					strDesc = R1["Description"].ToString();
					switch (strDesc)
					{
						case "Premium paid for insurance against risk of damage or destruction of stocks or store":
							{
								sprOI_Sheet1.Cells[18, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[18, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

                        case "Premium paid for insurance on the health of employees":
							{
								sprOI_Sheet1.Cells[19, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[19, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
							{
								sprOI_Sheet1.Cells[20, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[20, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

                        case "Any amount of interest paid in respect of borrowed capital":
							{
								sprOI_Sheet1.Cells[21, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[21, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Amount of discount on zero coupon bond":
							{
								sprOI_Sheet1.Cells[22, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[22, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Amount of contributions to a reconginsed providend fund":
							{
								sprOI_Sheet1.Cells[23, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[23, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Amount of contributions to an approved superannuation fund":
							{
								sprOI_Sheet1.Cells[24, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[24, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Amount of contribution to a pension scheme referred to in section 80CCD":
							{
								sprOI_Sheet1.Cells[25, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[25, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Amount of contributions to an approved graduity":
							{
								sprOI_Sheet1.Cells[26, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[26, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Amount of contributions to any other fund":
							{
								sprOI_Sheet1.Cells[27, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[27, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
							{
								sprOI_Sheet1.Cells[28, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[28, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Amount of bad & doubtful debts":
							{
								sprOI_Sheet1.Cells[29, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[29, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Provision for bad & doubtful debts":
							{
								sprOI_Sheet1.Cells[30, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[30, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Amount transfer to any special reserve":
							{
								sprOI_Sheet1.Cells[31, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[31, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Expenditure for the purpose of promoting family planning amongst employees":
							{
								sprOI_Sheet1.Cells[32, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[32, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
							{
								sprOI_Sheet1.Cells[33, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[33, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

                        case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
							{
								sprOI_Sheet1.Cells[34, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[34, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}
						case "Expenditure for purchase of sugarcane in excess of the government approved price":
							{
								sprOI_Sheet1.Cells[35, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[35, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}
						default:
							{
								sprOI_Sheet1.Cells[36, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[36, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}
					}
				}
				
				//'Section 40
				Row3 = dtbAdjDtls.Select("SectionName = '40'", "");
				// Section 40 rows add onto OI cells [54,4] to [62,4]. The partner-payment
				// description adds onto cell [61,4], which already holds the firm figures.
				foreach (System.Data.DataRow Row4_loopVariable in Row3)
				{
					Row4 = Row4_loopVariable;
					strDesc = Row4["Description"].ToString();
					switch (strDesc)
					{
						case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
							{
								sprOI_Sheet1.Cells[54, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[54, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString());
								break;
							}

                        case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
							{
								sprOI_Sheet1.Cells[55, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[55, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString());
								break;
							}

                        case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
							{
								sprOI_Sheet1.Cells[56, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[56, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString());
								break;
							}

                        case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
							{
								sprOI_Sheet1.Cells[57, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[57, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString());
								break;
							}

                        case "Amount of tax or rate levied on the basis of profits":
							{
								sprOI_Sheet1.Cells[58, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[58, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString());
								break;
							}

						case "Amount paid as wealth tax":
							{
								sprOI_Sheet1.Cells[59, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[59, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString());
								break;
							}

                        case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
							{
								sprOI_Sheet1.Cells[60, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[60, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString());
								break;
							}

                        case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
							{
								sprOI_Sheet1.Cells[61, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[61, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString());
								break;
							}

						case "Any other disallowance":
							{
								sprOI_Sheet1.Cells[62, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[62, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString());
								break;
							}
					}
				}
				
				//'Section 40A
				Row5 = dtbAdjDtls.Select("SectionName = '40A'", "");
				// Section 40A rows add onto OI cells [66,4] to [71,4], and descriptions not listed
				// are ignored.
				foreach (System.Data.DataRow R_loopVariable in Row5)
				{
					R = R_loopVariable;
					strDesc1 = R["Description"].ToString();
					switch (strDesc1)
					{
						case "Amount paid to persons specified in section 40A(2)(b)":
							{
								sprOI_Sheet1.Cells[66, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[66, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

                        case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
							{
								sprOI_Sheet1.Cells[67, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[67, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

                        case "Provision for payment of gradiuty":
							{
								sprOI_Sheet1.Cells[68, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[68, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

                        case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
							{
								sprOI_Sheet1.Cells[69, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[69, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

                        case "Marked to market loss or other expected loss except as allowable u/s 36(1)(xviii) [40A(13)]":
							{
								sprOI_Sheet1.Cells[70, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[70, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}

						case "Any other disallowance":
							{
								sprOI_Sheet1.Cells[71, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[71, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
								break;
							}
					}
				}
				
				//'Section 43B
				Row6 = dtbAdjDtls.Select("SectionName = '43B disallowable'", "");
				// Disallowable 43B rows add onto OI cells [85,4] to [93,4]. Each case text must
				// equal the stored description exactly, character for character.
				foreach (System.Data.DataRow R1_loopVariable in Row6)
				{
					R1 = R1_loopVariable;
					strDesc = R1["Description"].ToString();
					switch (strDesc)
					{
						case "Any sum in the nature of tax, duty, cess or fee under any law":
							{
								sprOI_Sheet1.Cells[85, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[85, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

                        case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
							{
								sprOI_Sheet1.Cells[86, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[86, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

                        case "Any sum payable to an employee as bonus or commission for services rendered":
							{
								sprOI_Sheet1.Cells[87, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[87, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

                        case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
							{
								sprOI_Sheet1.Cells[88, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[88, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

                        case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
							{
								sprOI_Sheet1.Cells[89, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[89, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

                        case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
							{
								sprOI_Sheet1.Cells[90, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[90, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Any sum payable towards leave encashment":
							{
								sprOI_Sheet1.Cells[91, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[91, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

						case "Any sum payable to the Indian Railways for the use of railway assets":
							{
								sprOI_Sheet1.Cells[92, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[92, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}

                        case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
							{
								sprOI_Sheet1.Cells[93, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[93, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R1["Amount"].ToString());
								break;
							}
					}
				}
				
				// op2 indexes the 10AA grid from row 0. Here the grid grows only when op2 reaches
				// RowCount, so no spare row is kept: with RowCount 2, writing op2 = 2 first raises
				// it to 3.
				op2 = 0;
				Row3 = dtbAdjDtls.Select("SectionName = '10AA'", "");
                foreach (System.Data.DataRow Row4_loopVariable in Row3)
				{
                    Row4 = Row4_loopVariable;
					if (op2 >= sprSch10AA_Sheet1.RowCount)
					{
						sheetx = sprSch10AA_Sheet1;
						sheetx.RowCount++;
					}
					
					// Only the text before the first '|' is shown, so "Unit A|X" appears as "Unit
					// A", and a description without '|' is shown whole.
					if (Row4["Description"].ToString().Contains("|"))
					{
						sprSch10AA_Sheet1.Cells[op2, 0].Text = Row4["Description"].ToString().Split('|')[0];
					}
					else
					{
						sprSch10AA_Sheet1.Cells[op2, 0].Text = Row4["Description"].ToString();
					}
					// The amount column goes through Val, so an empty or non-numeric amount shows
					// as 0.
					sprSch10AA_Sheet1.Cells[op2, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(Row4["Amount"].ToString()));
					op2++;
				}
				
				// The 10AA change handler runs right after its rows are filled, with null
				// arguments.
				sprSch10AA_Change(null, null);

                //'Section 43B To be Add
                Row5 = dtbAdjDtls.Select("SectionName = '43B Allowable'", "");
                // Allowable 43B rows add onto OI cells [74,4] to [82,4]: the same categories as
                // the disallowable block, but separate cells.
                foreach (System.Data.DataRow R_loopVariable in Row5)
                {
                    R = R_loopVariable;
                    strDesc1 = R["Description"].ToString();
                    switch (strDesc1)
                    {
                        case "Any sum in the nature of tax, duty, cess or fee under any law":
                            {
                                sprOI_Sheet1.Cells[74, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[74, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
                                break;
                            }

                        case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                            {
                                sprOI_Sheet1.Cells[75, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[75, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
                                break;
                            }

                        case "Any sum payable to an employee as bonus or commission for services rendered":
                            {
                                sprOI_Sheet1.Cells[76, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[76, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
                                break;
                            }

                        case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                            {
                                sprOI_Sheet1.Cells[77, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[77, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
                                break;
                            }

                        case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                            {
                                sprOI_Sheet1.Cells[78, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[78, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
                                break;
                            }

                        case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                            {
                                sprOI_Sheet1.Cells[79, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[79, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
                                break;
                            }

                        case "Any sum payable towards leave encashment":
                            {
                                sprOI_Sheet1.Cells[80, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[80, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
                                break;
                            }

                        case "Any sum payable to the Indian Railways for the use of railway assets":
                            {
                                sprOI_Sheet1.Cells[81, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[81, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
                                break;
                            }

                        case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                            {
                                sprOI_Sheet1.Cells[82, 4].Value = Microsoft.VisualBasic.Conversion.Val((sprOI_Sheet1.Cells[82, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(R["Amount"].ToString());
                                break;
                            }
                    }
                }

			//'To Fill GST Details            
			TPITRMod1.strsql = "select * from GSTDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "'";
			// dtbAdjDtls is emptied and then replaced by the GST result, so the adjustment rows
			// are gone after this point.
			dtbAdjDtls.Clear();
            dtbAdjDtls = Connect.GetTable(TPITRMod1.strsql);
            // eq is the last GST row index. With no rows it is -1, the loop does not run, and the
            // grid keeps its contents.
            short eq = (short)(dtbAdjDtls.Rows.Count - 1);
            for (i = 0; i <= eq; i++)
            {
                // GST rows fill the grid from row 0 with the same spare-row growth as the activity
                // grid.
                if (i >= sprGST_Sheet1.RowCount - 1)
                {
                    sheetx = sprGST_Sheet1;
                    sheetx.RowCount++;
                }
                sprGST_Sheet1.Cells[i, 0].Text = dtbAdjDtls.Rows[i]["GSTINNo"].ToString();
                sprGST_Sheet1.Cells[i, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Rows[i]["GSTAmt"].ToString()));
            }
            //'To Fill ICDS Details            
            TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "'";
			// ICDS rows go into four columns: description, increase, decrease and net effect, each
			// amount through Val.
			dtbAdjDtls.Clear();
			dtbAdjDtls = Connect.GetTable(TPITRMod1.strsql);
			short er = (short) (dtbAdjDtls.Rows.Count - 1);
			// i is reset explicitly because the GST loop left it past the last GST row and this
			// for has no initializer.
			i = 0;
			for (; i <= er; i++)
			{
				if (i >= sprSchICDS_Sheet1.RowCount - 1)
				{
					sheetx = sprSchICDS_Sheet1;
					sheetx.RowCount++;
				}
				sprSchICDS_Sheet1.Cells[i, 0].Text = dtbAdjDtls.Rows[i]["ICDSDesc"].ToString();
				sprSchICDS_Sheet1.Cells[i, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Rows[i]["ICDSAmtInc"].ToString()));
				sprSchICDS_Sheet1.Cells[i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Rows[i]["ICDSAmtDec"].ToString()));
				sprSchICDS_Sheet1.Cells[i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(dtbAdjDtls.Rows[i]["ICDSNetEffect"].ToString()));
			}
			
			
			TPITRMod1.strsql = "select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "'";
			// A fresh table replaces the ICDS rows. Only the first yes/no row fills the four combo
			// boxes; with no row, they keep their current text.
			dtbAdjDtls = new System.Data.DataTable();
			dtbAdjDtls = Connect.GetTable(TPITRMod1.strsql);
			if (dtbAdjDtls.Rows.Count > 0)
			{
				cboIncDclrdUs.Text = dtbAdjDtls.Rows[0]["DeemedSecApp"].ToString();
				cboTotalSalesExcOneCr.Text = dtbAdjDtls.Rows[0]["Exceed1Crore"].ToString();
				cboAgrOFAllAmtsRcvd.Text = dtbAdjDtls.Rows[0]["AgregateReceive"].ToString();
				cboAgrOFAllPayMade.Text = dtbAdjDtls.Rows[0]["AgregateExp"].ToString();

            }
            // The yes/no table is disposed once its values are copied into the combo boxes.
            dtbAdjDtls.Dispose();

            // The change handlers run last, after every grid is filled: ICDS, then OI, then BP,
            // each with null arguments.
            sprSchICDS_Change((System.Object) System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(null), null);
			sprSchICDS_Change((System.Object) System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(null), null);
			sprOI_Change((System.Object) System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(null), null);
			sprSchBP_Change((System.Object) System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(null), null);
            // The 10AA handler gets a non-null sender and a ChangeEventArgs for cell (0,0) on a
            // new SpreadView of sprSch10AA.
            sprSch10AA_Change((System.Object)System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
        }
    }
}
