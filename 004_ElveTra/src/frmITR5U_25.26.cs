/*
 * Builds the business and profession part of a tax return form for the current assessee
 * (intAssesseeNo) and year (strAY). It reads the business records, book figures, add/less items,
 * adjustment details and partner salary/interest rows, then writes them into the form's grids and
 * shared tables. The business-activity grid, Schedule BP, the OI grid, the 10AA, ICDS and GST
 * grids and four yes/no combo boxes are all filled. Work runs in a fixed order: per-business
 * totals and presumptive income first, then add/less items keyed by description, then partner
 * salary, then section-wise disallowances. After that come 10AA, 43B, ICDS, GST and yes/no
 * details. Many cells are increased from their current value rather than overwritten, so results
 * depend on what the grids hold on entry. The grids' change handlers are called along the way and
 * at the end.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static ElveTra.TPITRMod1;

namespace ElveTra {

public partial class frmITR5U_25
{
		/// <summary>
		/// Fills every business-related grid from the database in one pass and returns nothing. It
		/// needs intAssesseeNo and strAY already set, because every query filters on them. It can
		/// stop for user input: when any speculation or specified business amount is non-zero, it
		/// shows a Yes/No message box before building the net profit figure. It also overwrites the
		/// shared tables dtPL_44AE, dtBP_IncCredited and dtBP_Exempt and the fields blnBPSetOff,
		/// dblDivIncome and dblOtherDivIncome.
		/// </summary>
		private void FillScheduleBP()
		{
			double dblPrtnrSal = 0;
			double dblPrtnrInt = 0;
			double dblFirmSal = 0;
			double dblPrtnrSalTotal = 0;
			// True only while the current business row is of type "44AD Details", "44ADA Details"
			// or "44AE Details". It gates the block that compares profit with presumptive income
			// and is reset to false at the end of each pass of that per-business loop.
			var blnAddInc24Tand8 = default(bool);
			// Sum of NetProfitLoss over rows whose BusOrProfNature is "Speculation Business".
			// dblOtherPLoss is the matching sum for "Specified Business". Either being non-zero
			// triggers the user prompt and the speculative/specified cell updates.
			double dblSpecifiedPLoss = 0;
			double dblOtherPLoss = 0;
			double dblTerriPLoss = 0;
			// Sum of the 44AE income chosen per goods carriage: for each vehicle, the larger of
			// the shown and computed amounts.
			double dblPL4AE = 0;
			int intCnt = 0;
			// Running total of add/less items treated as deductions, written to Schedule BP cell
			// [86,5]. dblAddInc44T45to50 is the matching total of additions, written to [72,5].
			double dblBookProfitTotal = 0;
			// Net of "Add" minus "Less" amounts from BussAddLess for presumptive-income
			// businesses. It keeps growing over every such business the loop processes.
			double dblAddInc44T = 0;
			double dblAddInc44T45to50 = 0;
			DataRow drNewRow;
			// Presumptive income figure for the business being processed: deemed profit, 44AE
			// income, or a larger profit-based figure chosen when firm salary data exists.
			double dblTotalDiv = 0;
			// The business row's own NetProfitLoss, compared with dblTotalDiv when the 44AD amount
			// is written.
			double dblTotOcmeGC = 0;
			
			// Each of the five queries loads every row for this assessee and year. Later code
			// links rows across these tables by matching their BussSrNo to the SrNo of a
			// BusinessProfessionDetails row, as text.
			strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo + " AND AY = '" + strAY + "' ";
			DataTable dtBusinessProf = Connect.GetTable(strsql);
			strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + intAssesseeNo + " And AY = '" + strAY + "'";
			DataTable dtBookAccountDetails = Connect.GetTable(strsql);
			strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo + " AND AY = '" + strAY + "'";
			DataTable dtBussAddLess = Connect.GetTable(strsql);
			strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo + " AND AY = '" + strAY + "'";
			DataTable dtBussAdjDetails = Connect.GetTable(strsql);
			strsql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " + intAssesseeNo + " AND AY = '" + strAY + "'";
			DataTable dtBussFirmSalInt = Connect.GetTable(strsql);
			short i;
			string strMultiBus = "";
			if (dtBussFirmSalInt.Rows.Count > 0)
			{
				// Kept as text and later compared, case-sensitively, with exactly "True" to choose
				// between the multi-business and single-business rules.
				strMultiBus = dtBussFirmSalInt.Rows[0]["MultiBuss"].ToString();
				dblPrtnrSal = Conversions.ToDouble(dtBussFirmSalInt.Rows[0]["SalaryToPartners"].ToString());
				dblPrtnrInt = Conversions.ToDouble(dtBussFirmSalInt.Rows[0]["InterestToPartners"].ToString());
			}
			short k;
			double dblBussProf = 0;
			short j;
			short l;
			short m;
			short n;
			string strAuditSect;
			short p;
			double dblBookProfit;
			double dblSalAllowable = 0;
			short x;
			short y;
			short z;
			short x1;
			short y1;
			short x2;
			short y2;
			double dblDivInc;
			double dblOtherDivInc;
			string strDescription;
			short x3;
			short w;
			DataRow[] dtdr;
			short x4;
			DataRow dr;
			DataRow dr1;
			DataRow[] dtdra;
			DataRow dr2;
			DataRow[] dtdrb;
			int cnt;
			DataRow dr3;
			string strDescription33;
			if (dtBusinessProf.Rows.Count > 0)
			{
				// The row count is narrowed to a short for the loop bound. Convert.ToInt16 throws
				// OverflowException once the table holds more than 32768 rows. An empty table
				// never reaches here because of the enclosing count check.
				short ai = System.Convert.ToInt16(dtBusinessProf.Rows.Count - 1);
				for (i = 0; i <= ai; i++)
				{
					// Keeps one spare row below the last filled one. For example, with RowCount 3,
					// filling index 2 makes 2 >= 2 true, so RowCount becomes 4 before row 2 is
					// written.
					if (i >= sprBusinessActivity.Sheets[0].RowCount - 1)
						sprBusinessActivity.Sheets[0].RowCount += 1;
					sprBusinessActivity.Sheets[0].Cells[i, 0].Text = dtBusinessProf.Rows[i]["BusinessCode"].ToString();
					sprBusinessActivity.Sheets[0].Cells[i, 1].Text = dtBusinessProf.Rows[i]["BusinessName"].ToString();
					sprBusinessActivity.Sheets[0].Cells[i, 2].Text = dtBusinessProf.Rows[i]["BusinessNature"].ToString();
					strAuditSect = dtBusinessProf.Rows[i]["AuditSection"].ToString();
					// Column 3 shows the audit section. "44AD" and "44ADA" are copied directly.
					// Otherwise the cell is set to "44AE" only when the Business column reads
					// exactly "44AE Details"; in every other case it keeps whatever it held.
					switch (strAuditSect ?? "")
					{
						case "44AD":
							{
								sprBusinessActivity.Sheets[0].Cells[i, 3].Text = "44AD";
								break;
							}

						case "44ADA":
							{
								sprBusinessActivity.Sheets[0].Cells[i, 3].Text = "44ADA";
								break;
							}

						default:
							{
								if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBusinessProf.Rows[i]["Business"].ToString(), "44AE Details", false) == 0)
								{
									sprBusinessActivity.Sheets[0].Cells[i, 3].Text = "44AE";
									
									// Loads every goods-carriage row for the assessee and year and
									// rebuilds dtPL_44AE from them. The table is cleared first, so
									// calling the method again does not stack duplicate vehicle
									// rows.
									strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + intAssesseeNo + " and AY='" + strAY + "'";
									DataTable dt32 = Connect.GetTable(strsql);
									dtPL_44AE.Clear();
									for (j = System.Convert.ToInt16(dt32.Rows.Count - 1), k = 0; k <= j; k++)
									{
										drNewRow = dtPL_44AE.NewRow();
										drNewRow["AssesseeNo"] = intAssesseeNo;
										drNewRow["AY"] = strAY;
										// Each vehicle row carries the Tag of P&L grid cell
										// [123,5] as its Description, tying these detail rows to
										// that line of the P&L grid.
										drNewRow["Description"] = sprPLAccount.Sheets[0].Cells[123, 5].Tag;
										drNewRow["col1"] = Strings.UCase(dt32.Rows[k]["Desc44AE"].ToString());
										// OwnedType is matched case-sensitively against "Owned",
										// "Leased" and "Hired" and stored as OWN, LEASE or HIRED.
										// Any other value leaves col2 unassigned.
										if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dt32.Rows[k]["OwnedType"].ToString(), "Owned", false) == 0)
										{
											drNewRow["col2"] = "OWN";
										}
										else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dt32.Rows[k]["OwnedType"].ToString(), "Leased", false) == 0)
										{
											drNewRow["col2"] = "LEASE";
										}
										else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dt32.Rows[k]["OwnedType"].ToString(), "Hired", false) == 0)
										{
											drNewRow["col2"] = "HIRED";
										}
										drNewRow["col3"] = Conversion.Val(dt32.Rows[k]["NoofTon"].ToString());
										drNewRow["col4"] = Conversion.Val(dt32.Rows[k]["Months"].ToString());
										// The larger of the shown and computed 44AE income is
										// stored and added to dblPL4AE. For example, shown 90000
										// and computed 84000 stores 90000, while shown 70000 and
										// computed 84000 stores 84000. Equal values take the shown
										// amount.
										if (Conversion.Val(dt32.Rows[k]["Income44AEShown"].ToString()) >= Conversion.Val(dt32.Rows[k]["Income44AE"].ToString()))
										{
											drNewRow["col5"] = Conversion.Val(dt32.Rows[k]["Income44AEShown"].ToString());
											dblPL4AE = dblPL4AE + Conversion.Val(dt32.Rows[k]["Income44AEShown"].ToString());
										}
										else
										{
											drNewRow["col5"] = Conversion.Val(dt32.Rows[k]["Income44AE"].ToString());
											dblPL4AE = dblPL4AE + Conversion.Val(dt32.Rows[k]["Income44AE"].ToString());
										}
										dtPL_44AE.Rows.Add(drNewRow);
									}
									// The 44AE total goes to P&L cell [123,6]. That cell is read
									// back later as the Schedule BP 44AE amount in cell [93,5].
									sprPLAccount.Sheets[0].Cells[123, 6].Value = dblPL4AE;
								}

								break;
							}
					}
					// A DBNull SetOffFlag gives false; otherwise the flag's numeric value becomes
					// a boolean, so any non-zero number gives true. The shared field is
					// overwritten on each row, so after the loop it holds the last business row's
					// flag.
					blnBPSetOff = Conversions.ToBoolean(Interaction.IIf(Information.IsDBNull(dtBusinessProf.Rows[i]["SetOffFlag"]), false, Conversion.Val(dtBusinessProf.Rows[i]["SetOffFlag"].ToString())));
					
					// For firm or LLP income rows, the allowable salary and interest totals are
					// fetched for the whole assessee, not for this business. Every such row
					// therefore writes the same totals into cells [72,5] and [75,5].
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBusinessProf.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBusinessProf.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
					{
						// blnIsMySql picks the SQL dialect. The SQL Server form converts each
						// column to bigint before summing, while the MySQL form sums the columns
						// as they are.
						if (blnIsMySql == false)
						{
							strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, " + "sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + intAssesseeNo + " AND AY = '" + strAY + "'";
						}
						else
						{
							strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, " + "sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + intAssesseeNo + " AND AY = '" + strAY + "'";
						}
						dt1 = new DataTable();
						dt1 = Connect.GetTable(strsql);
						if (dt1.Rows.Count > 0)
						{
							// Conversion.Val turns a NULL sum, when no rows exist, into 0. Cell
							// [72,5] is overwritten later with the add/less total whenever
							// BussAddLess has any rows.
							sprSchBP.Sheets[0].Cells[72, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
							sprSchBP.Sheets[0].Cells[75, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
						}
					}
				}
				// Totals speculation business profit/loss across all business rows. Names are
				// compared case-sensitively and must match exactly.
				for (l = System.Convert.ToInt16(dtBusinessProf.Rows.Count - 1), m = 0; m <= l; m++)
				{
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBusinessProf.Rows[m]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
					{
						dblSpecifiedPLoss = dblSpecifiedPLoss + Conversion.Val(dtBusinessProf.Rows[m]["NetProfitLoss"].ToString());
					}
				}
				// Totals "Specified Business" profit/loss the same way into dblOtherPLoss.
				for (n = System.Convert.ToInt16(dtBusinessProf.Rows.Count - 1), p = 0; p <= n; p++)
				{
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBusinessProf.Rows[p]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
					{
						dblOtherPLoss = dblOtherPLoss + Conversion.Val(dtBusinessProf.Rows[p]["NetProfitLoss"].ToString());
					}
				}
				// The prompt decides whether speculative and specified results count in net profit
				// cell [1,5]. Example: normal 100000, speculation 5000, specified -2000. Yes adds
				// 103000 to [1,5], puts 5000 in [2,5] and -2000 in [3,5], and copies them to
				// [113,5] and [118,5]. No adds only 100000 to [1,5] and writes 5000 and -2000
				// straight to [113,5] and [118,5].
				if (dblSpecifiedPLoss != 0 | dblOtherPLoss != 0)
				{
					if (Interaction.MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
					{
						for (x = System.Convert.ToInt16(dtBusinessProf.Rows.Count - 1), y = 0; y <= x; y++)
						{
							// Adds onto the cell's current value instead of replacing it, so [1,5]
							// must start empty or zero for the total to be just these rows.
							sprSchBP.Sheets[0].Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[1, 5].Value) + Conversion.Val(dtBusinessProf.Rows[y]["NetProfitLoss"].ToString()));
						}
						sprSchBP.Sheets[0].Cells[2, 5].Text = Conversions.ToString(dblSpecifiedPLoss);
						sprSchBP.Sheets[0].Cells[3, 5].Text = Conversions.ToString(dblOtherPLoss);
						sprSchBP.Sheets[0].Cells[113, 5].Text = sprSchBP.Sheets[0].Cells[2, 5].Text;
						sprSchBP.Sheets[0].Cells[118, 5].Text = sprSchBP.Sheets[0].Cells[3, 5].Text;
					}
					else
					{
						// The DataTable filter keeps only rows whose nature is neither of the two
						// special kinds, so only their NetProfitLoss enters cell [1,5].
						dtdra = dtBusinessProf.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");
						foreach (DataRow dr4 in dtdra)
						{
							dr = dr4;
							sprSchBP.Sheets[0].Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[1, 5].Value) + Conversion.Val(dr["NetProfitLoss"].ToString()));
						}
						sprSchBP.Sheets[0].Cells[113, 5].Text = Conversions.ToString(dblSpecifiedPLoss);
						sprSchBP.Sheets[0].Cells[118, 5].Text = Conversions.ToString(dblOtherPLoss);
					}
				}
				else
				{
					// With no speculative or specified amounts, every row's NetProfitLoss is added
					// to cell [1,5] without asking the user.
					for (x1 = System.Convert.ToInt16(dtBusinessProf.Rows.Count - 1), y1 = 0; y1 <= x1; y1++)
					{
						sprSchBP.Sheets[0].Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[1, 5].Value) + Conversion.Val(dtBusinessProf.Rows[y1]["NetProfitLoss"].ToString()));
					}
				}
				// Net profit is read back from the grid cell, so it includes anything the cell
				// held before this method added to it.
				dblBussProf = Conversion.Val(sprSchBP.Sheets[0].Cells[1, 5].Value);
				// Second pass over the business rows. For each row that is neither speculation nor
				// specified business, it works out presumptive income and, for 44AD, 44ADA and
				// 44AE rows, writes the Schedule BP presumptive cells.
				for (x2 = System.Convert.ToInt16(dtBusinessProf.Rows.Count - 1), y2 = 0; y2 <= x2; y2++)
				{
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBusinessProf.Rows[y2]["BusOrProfNature"].ToString(), "Speculation Business", false) != 0 & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBusinessProf.Rows[y2]["BusOrProfNature"].ToString(), "Specified Business", false) != 0)
					{
						// The Business column selects the presumptive scheme. Rows with any other
						// Business value leave the flag false and skip the income block.
						switch (dtBusinessProf.Rows[y2]["Business"].ToString() ?? "")
						{
							case "44AD Details":
								{
									switch (dtBusinessProf.Rows[y2]["BusOrProfNature"].ToString().Trim() ?? "")
									{
										// The 44AD deemed income depends on the trimmed nature of
										// business, and is always summed over BookAccountDetails
										// rows whose BussSrNo text equals this row's SrNo.
										case "Civil Construction (Contractor)":
											{
												// a
												for (cnt = 0; cnt <= dtBookAccountDetails.Rows.Count - 1; cnt++)
												{
													if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBookAccountDetails.Rows[cnt]["BussSrNo"].ToString(), dtBusinessProf.Rows[y2]["SrNo"].ToString(), false) == 0)
													{
														// Civil construction contractors add only the
														// DeemedProfit column.
														dblTotalDiv = dblTotalDiv + Conversion.Val(dtBookAccountDetails.Rows[cnt]["DeemedProfit"].ToString());
													}
												}
												break;
											}

										case "Agents of Govt. Bonds & Securities":
											{
												// a.1
												for (cnt = 0; cnt <= dtBookAccountDetails.Rows.Count - 1; cnt++)
												{
													if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBookAccountDetails.Rows[cnt]["BussSrNo"].ToString(), dtBusinessProf.Rows[y2]["SrNo"].ToString(), false) == 0)
													{
														// Agents of government bonds and securities add the
														// GovtAgentIncome column instead of deemed profit.
														dblTotalDiv = dblTotalDiv + Conversion.Val(dtBookAccountDetails.Rows[cnt]["GovtAgentIncome"].ToString());
													}
												}
												break;
											}

										default:
											{
												// else b
												for (cnt = 0; cnt <= dtBookAccountDetails.Rows.Count - 1; cnt++)
												{
													if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBookAccountDetails.Rows[cnt]["BussSrNo"].ToString(), dtBusinessProf.Rows[y2]["SrNo"].ToString(), false) == 0)
													{
														// Any other 44AD nature adds DeemedProfit plus
														// Account6per for each matching row. For example,
														// 80000 and 12000 add 92000.
														dblTotalDiv = dblTotalDiv + Conversion.Val(dtBookAccountDetails.Rows[cnt]["DeemedProfit"].ToString()) + Conversion.Val(dtBookAccountDetails.Rows[cnt]["Account6per"].ToString());
													}
												}

												break;
											}
									}
									
									blnAddInc24Tand8 = true;
									break;
								}

							case "44ADA Details":
								{
									for (cnt = 0; cnt <= dtBookAccountDetails.Rows.Count - 1; cnt++)
									{
										if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBookAccountDetails.Rows[cnt]["BussSrNo"].ToString(), dtBusinessProf.Rows[y2]["SrNo"].ToString(), false) == 0)
										{
											dblTotalDiv = dblTotalDiv + Conversion.Val(dtBookAccountDetails.Rows[cnt]["DeemedProfit"].ToString());
										}
									}
									blnAddInc24Tand8 = true;
									break;
								}

							case "44AE Details":
								{
									// 44AE replaces, rather than adds to, the running figure with
									// the vehicle income total built while the activity grid was
									// filled.
									dblTotalDiv = dblPL4AE;
									blnAddInc24Tand8 = true;
									break;
								}
						}
						if (blnAddInc24Tand8 == true)
						{
							// The block below uses this row's reported profit, its own add/less
							// items and its own firm salary rows, all matched through SrNo.
							dblTotOcmeGC = Conversion.Val(dtBusinessProf.Rows[y2]["NetProfitLoss"].ToString());
							// Two passes over BussAddLess: "Add" items for this business raise
							// dblAddInc44T and "Less" items lower it. For example, Add 10000 and
							// Less 3000 change it by +7000.
							for (x3 = System.Convert.ToInt16(dtBussAddLess.Rows.Count - 1), w = 0; w <= x3; w++)
							{
								if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBussAddLess.Rows[w]["AddLessType"].ToString(), "Add", false) == 0 & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBussAddLess.Rows[w]["BussSrNo"].ToString(), dtBusinessProf.Rows[y2]["SrNo"].ToString(), false) == 0)
								{
									dblAddInc44T = dblAddInc44T + Conversion.Val(dtBussAddLess.Rows[w]["AddLessAmt"].ToString());
								}
							}
							for (x3 = System.Convert.ToInt16(dtBussAddLess.Rows.Count - 1), w = 0; w <= x3; w++)
							{
								if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBussAddLess.Rows[w]["AddLessType"].ToString(), "Less", false) == 0 & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBussAddLess.Rows[w]["BussSrNo"].ToString(), dtBusinessProf.Rows[y2]["SrNo"].ToString(), false) == 0)
								{
									dblAddInc44T = dblAddInc44T - Conversion.Val(dtBussAddLess.Rows[w]["AddLessAmt"].ToString());
								}
							}
							// Book profit is summed only over salary/interest rows of this
							// business. dblSalAllowable is added to without being reset here.
							dblBookProfit = 0;
							for (z = System.Convert.ToInt16(dtBussFirmSalInt.Rows.Count - 1), x4 = 0; x4 <= z; x4++)
							{
								if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBussFirmSalInt.Rows[x4]["BussSrNo"].ToString(), dtBusinessProf.Rows[y2]["SrNo"].ToString(), false) == 0)
								{
									dblBookProfit = dblBookProfit + Conversion.Val(dtBussFirmSalInt.Rows[x4]["BookProfit"].ToString());
								}
							}
							for (z = System.Convert.ToInt16(dtBussFirmSalInt.Rows.Count - 1), x4 = 0; x4 <= z; x4++)
							{
								if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBussFirmSalInt.Rows[x4]["BussSrNo"].ToString(), dtBusinessProf.Rows[y2]["SrNo"].ToString(), false) == 0)
								{
									dblSalAllowable = dblSalAllowable + Conversion.Val(dtBussFirmSalInt.Rows[x4]["SalaryAllowable"].ToString());
								}
							}
							// The presumptive figure is revised only when this business has a
							// non-zero book profit or allowable salary.
							if (!(dblBookProfit == 0 & dblSalAllowable == 0))
							{
								// Three rules apply. With MultiBuss "True" and a positive figure,
								// the figure stays. With MultiBuss "True" and zero or negative, it
								// becomes net profit plus adjustments when that is at least as
								// large, e.g. 200000 + 7000 = 207000 >= 0 gives 207000. Without
								// MultiBuss it becomes net profit plus partner salary and interest
								// when larger, e.g. 200000 + 50000 + 20000 = 270000 > 150000 gives
								// 270000.
								if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strMultiBus, "True", false) == 0 & dblTotalDiv > 0)
								{
									dblTotalDiv = dblTotalDiv;
								}
								else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strMultiBus, "True", false) == 0)
								{
									if (dblBussProf + dblAddInc44T >= dblTotalDiv)
									{
										dblTotalDiv = dblBussProf + dblAddInc44T;
									}
									else
									{
										dblTotalDiv = dblTotalDiv;
									}
								}
								else
								{
									if (dblBussProf + dblPrtnrSal + dblPrtnrInt > dblTotalDiv)
									{
										dblTotalDiv = dblBussProf + dblPrtnrSal + dblPrtnrInt;
									}
								}
							}
							// Each presumptive cell is written only while it is still zero, so for
							// each scheme only the first qualifying business row sets the amount
							// and later rows of the same scheme leave it unchanged.
							switch (dtBusinessProf.Rows[y2]["Business"].ToString() ?? "")
							{
								case "44AD Details":
									{
										// 44AD CGIncomeGCY
										if (Conversion.Val(sprSchBP.Sheets[0].Cells[91, 5].Value) == 0)
										{
											// 44AD income is the larger of the row's reported
											// profit and the presumptive figure. For example,
											// 120000 against 96000 writes 120000. Since the cell
											// was zero, adding to its value just sets it.
											sprSchBP.Sheets[0].Cells[91, 5].Text = Conversions.ToString(Operators.AddObject(Conversion.Val(sprSchBP.Sheets[0].Cells[91, 5].Value), Interaction.IIf(dblTotOcmeGC > dblTotalDiv, dblTotOcmeGC, dblTotalDiv)));
										}
										break;
									}

								case "44ADA Details":
									{
										if (Conversion.Val(sprSchBP.Sheets[0].Cells[92, 5].Value) == 0)
										{
											// 44ADA income comes from P&L cell [122,6], not from
											// the deemed profit summed above.
											sprSchBP.Sheets[0].Cells[92, 5].Text = Conversions.ToString(Conversion.Val(sprPLAccount.Sheets[0].Cells[122, 6].Value));
										}
										break;
									}

								case "44AE Details":
									{
										//  44AE
										if (Conversion.Val(sprSchBP.Sheets[0].Cells[93, 5].Value) == 0)
										{
											// 44AE income comes from P&L cell [123,6], which holds
											// the vehicle total written earlier.
											sprSchBP.Sheets[0].Cells[93, 5].Text = Conversions.ToString(Conversion.Val(sprPLAccount.Sheets[0].Cells[123, 6].Value));
										}
										break;
									}
							}
						}
					}
					// Reset for every row, including skipped speculative and specified ones, so
					// the next row runs the income block only if its own Business type sets the
					// flag.
					blnAddInc24Tand8 = false;
				}
				// Floors the 44AD amount at zero: -5000 becomes 0 and 8000 stays 8000. The two
				// following lines do the same for the 44ADA and 44AE cells.
				sprSchBP.Sheets[0].Cells[91, 5].Text = Conversions.ToString(Interaction.IIf(Conversions.ToDouble(Interaction.IIf(Conversion.Val(sprSchBP.Sheets[0].Cells[91, 5].Value) < 0, 0, Conversion.Val(sprSchBP.Sheets[0].Cells[91, 5].Value))) < 0, 0, Interaction.IIf(Conversion.Val(sprSchBP.Sheets[0].Cells[91, 5].Value) < 0, 0, Conversion.Val(sprSchBP.Sheets[0].Cells[91, 5].Value))));
				sprSchBP.Sheets[0].Cells[92, 5].Text = Conversions.ToString(Interaction.IIf(Conversions.ToDouble(Interaction.IIf(Conversion.Val(sprSchBP.Sheets[0].Cells[92, 5].Value) < 0, 0, Conversion.Val(sprSchBP.Sheets[0].Cells[92, 5].Value))) < 0, 0, Interaction.IIf(Conversion.Val(sprSchBP.Sheets[0].Cells[92, 5].Value) < 0, 0, Conversion.Val(sprSchBP.Sheets[0].Cells[92, 5].Value))));
				sprSchBP.Sheets[0].Cells[93, 5].Text = Conversions.ToString(Interaction.IIf(Conversions.ToDouble(Interaction.IIf(Conversion.Val(sprSchBP.Sheets[0].Cells[93, 5].Value) < 0, 0, Conversion.Val(sprSchBP.Sheets[0].Cells[93, 5].Value))) < 0, 0, Interaction.IIf(Conversion.Val(sprSchBP.Sheets[0].Cells[93, 5].Value) < 0, 0, Conversion.Val(sprSchBP.Sheets[0].Cells[93, 5].Value))));
				// The floored presumptive amounts are copied into cells [10,5] to [12,5], so those
				// cells never show a negative presumptive income.
				sprSchBP.Sheets[0].Cells[10, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[91, 5].Value));
				sprSchBP.Sheets[0].Cells[11, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[92, 5].Value));
				sprSchBP.Sheets[0].Cells[12, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[93, 5].Value));
				// Maps each add/less row, by its trimmed description, to one Schedule BP or OI
				// cell. Cases using Compute set the cell to the sum over all rows with that exact
				// description, so a repeated description rewrites the same total. With no match,
				// Compute's DBNull gives "" and Val gives 0. Descriptions not listed fall to the
				// default, which only adds to the running add or deduction totals.
				if (dtBussAddLess.Rows.Count > 0)
				{
					for (intCnt = 0; intCnt <= dtBussAddLess.Rows.Count - 1; intCnt++)
					{
						switch (dtBussAddLess.Rows[intCnt]["AddLessDesc"].ToString().Trim() ?? "")
						{
							case "Depreciation debited to P & L A/c":
								{
									// Depreciation debited, allowable under the Act and allowable
									// under section 32(1)(i) go to cells [45,5], [47,5] and [48,5]
									// respectively.
									sprSchBP.Sheets[0].Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
									break;
								}

							case "Depreciation allowable as per Income Tax act":
								{
									sprSchBP.Sheets[0].Cells[47, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
									break;
								}

							case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
								{
									sprSchBP.Sheets[0].Cells[48, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
									break;
								}

							// Triggered by an add/less row, but its amounts are read from
							// BussAdjDetails rows of section "OtherHeadsIncome", split by
							// description into house property [4,5], capital gain [5,5], dividend
							// and other-source income [6,5], and the three special sections [7,5]
							// to [9,5].
							case "Income credited to P&L A/c consider under other heads of income":
								{
									////Sch OI 4(c){Add in}
									sprSchBP.Sheets[0].Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
									sprSchBP.Sheets[0].Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
									dblDivInc = Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
									// dtBP_IncCredited is cleared and refilled with exactly two
									// rows, dividend and non-dividend. Both carry the Tag of cell
									// [6,4] and the same split is copied to the shared
									// dblDivIncome and dblOtherDivIncome.
									dtBP_IncCredited.Clear();
									drNewRow = dtBP_IncCredited.NewRow();
									drNewRow["AssesseeNo"] = intAssesseeNo;
									drNewRow["AY"] = strAY;
									drNewRow["Description"] = sprSchBP.Sheets[0].Cells[6, 4].Tag;
									drNewRow["col1"] = "Dividend Income";
									drNewRow["col2"] = dblDivInc;
									dtBP_IncCredited.Rows.Add(drNewRow);
									dblDivIncome = dblDivInc;
									dblOtherDivInc = Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
									drNewRow = dtBP_IncCredited.NewRow();
									drNewRow["AssesseeNo"] = intAssesseeNo;
									drNewRow["AY"] = strAY;
									drNewRow["Description"] = sprSchBP.Sheets[0].Cells[6, 4].Tag;
									drNewRow["col1"] = "Other than Dividend Income";
									drNewRow["col2"] = dblOtherDivInc;
									dtBP_IncCredited.Rows.Add(drNewRow);
									dblOtherDivIncome = dblOtherDivInc;
									// Cell [6,5] is the sum of the two parts, e.g. 15000 dividend
									// plus 4000 other gives 19000.
									sprSchBP.Sheets[0].Cells[6, 5].Value = dblDivInc + dblOtherDivInc;
									sprSchBP.Sheets[0].Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
									sprSchBP.Sheets[0].Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
									sprSchBP.Sheets[0].Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
									break;
								}

							// Uses section "Expence Other Heads Income" for house property,
							// capital gain and other sources in [35,5] to [37,5]. The three
							// special-section cells [38,5] to [40,5] are read from
							// "OtherHeadsIncome", the same source as the credited-income case.
							case "Expenses debited to P&L A/c considered under other heads of income":
								{
									// Sch OI 12(a) {Less}
									sprSchBP.Sheets[0].Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
									sprSchBP.Sheets[0].Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
									sprSchBP.Sheets[0].Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
									// Sch OI 13
									sprSchBP.Sheets[0].Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
									sprSchBP.Sheets[0].Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
									sprSchBP.Sheets[0].Cells[40, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
									break;
								}

							case "Exempt Income included  in P & L A/c":
								{
									// Exempt income from firms and from AOP/BOI get their own
									// cells. Every other "PL Exempt" description becomes a row in
									// dtBP_Exempt and is added onto cell [32,5].
									sprSchBP.Sheets[0].Cells[30, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
									sprSchBP.Sheets[0].Cells[31, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
									// other exempt income
									dtdrb = dtBussAdjDetails.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
									dtBP_Exempt.Clear();
									foreach (DataRow dr5 in dtdrb)
									{
										dr2 = dr5;
										dr1 = dtBP_Exempt.NewRow();
										dr1["AssesseeNo"] = intAssesseeNo;
										dr1["AY"] = strAY;
										// Each exempt detail row carries the Tag of cell [32,3],
										// with its description in col1 and amount in col2.
										dr1["Description"] = sprSchBP.Sheets[0].Cells[32, 3].Tag;
										dr1["col1"] = dr2["Description"].ToString();
										dr1["col2"] = Conversion.Val(dr2["Amount"].ToString());
										dtBP_Exempt.Rows.Add(dr1);
										sprSchBP.Sheets[0].Cells[32, 5].Value = Conversion.Val(sprSchBP.Sheets[0].Cells[32, 5].Value) + Conversion.Val(dr2["Amount"].ToString());
									}
									break;
								}

							case "Expenses debited to P & L A/c related to exempt income":
								{
									sprSchBP.Sheets[0].Cells[41, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
									break;
								}

							case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
								{
									// Schedule OI 16
									sprSchBP.Sheets[0].Cells[42, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
									// The section 14A disallowance is also copied to OI cell
									// [111,4].
									sprOI.Sheets[0].Cells[111, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[42, 5].Value));
									break;
								}

							// Prior-period income with type "Add" raises the addition total, and
							// any other type raises the deduction total. OI cell [110,4] is
							// rewritten with additions minus deductions after every such row,
							// using the running totals built so far from all add/less rows.
							case "Income of the prior period credited to the profit and loss account":
								{
									// Schedule 15
									if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[intCnt]["AddLessType"], "Add", false))
									{
										dblAddInc44T45to50 = dblAddInc44T45to50 + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString());
									}
									else
									{
										dblBookProfitTotal = dblBookProfitTotal + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString());
									}
									dblTerriPLoss = dblAddInc44T45to50 - dblBookProfitTotal;
									sprOI.Sheets[0].Cells[110, 4].Text = Conversions.ToString(dblTerriPLoss);
									break;
								}

							case "Expenditure of the prior period debited to the profit and loss account":
								{
									// Prior-period expenditure works the other way round: "Less"
									// raises the deduction total and any other type raises
									// additions. For example, Add income 4000 then Less
									// expenditure 1500 leaves OI [110,4] at 2500.
									if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[intCnt]["AddLessType"], "Less", false))
									{
										dblBookProfitTotal = dblBookProfitTotal + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString());
									}
									else
									{
										dblAddInc44T45to50 = dblAddInc44T45to50 + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString());
									}
									dblTerriPLoss = dblAddInc44T45to50 - dblBookProfitTotal;
									sprOI.Sheets[0].Cells[110, 4].Text = Conversions.ToString(dblTerriPLoss);
									break;
								}

							case "Amount debited to P & L A/c to the extent disallowable u/s 36":
								{
									// Disallowances under sections 36, 37, 40, 40A and 43B and the
									// MSMED Act interest land in cells [51,5] to [56,5] in that
									// order.
									sprSchBP.Sheets[0].Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
									break;
								}

							case "Amount debited to P & L A/c to the extent disallowable u/s 37":
								{
									sprSchBP.Sheets[0].Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
									break;
								}

							case "Amount debited to P & L A/c to the extent disallowable u/s 40":
								{
									sprSchBP.Sheets[0].Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
									break;
								}

							case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
								{
									sprSchBP.Sheets[0].Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
									break;
								}

							case "Amount debited to P & L A/c disallowable u/s 43B":
								{
									sprSchBP.Sheets[0].Cells[55, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
									break;
								}

							case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
								{
									sprSchBP.Sheets[0].Cells[56, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
									break;
								}

							case "Deemed income u/s 41":
								{
									sprSchBP.Sheets[0].Cells[57, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
									// Deemed income under section 41 is also copied to OI cell
									// [109,4].
									sprOI.Sheets[0].Cells[109, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[57, 5].Value));
									break;
								}

							case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
								{
									// Reads the individual deemed-income amounts from
									// BussAdjDetails section "33". Each known description copies
									// its Amount text as stored, without numeric conversion, into
									// one cell. Three of them also fill a second cell: 32AC into
									// [107,5], 33AB into [105,5] and 33ABA into [106,5]. A later
									// row with the same description overwrites an earlier one.
									dtdr = dtBussAdjDetails.Select("SectionName = '33'", "");
									foreach (DataRow dr6 in dtdr)
									{
										dr3 = dr6;
										strDescription33 = dr3["Description"].ToString();
										switch (strDescription33 ?? "")
										{
											case "Deemed Income u/s 32AC":
												{
													// a
													sprSchBP.Sheets[0].Cells[58, 5].Text = dr3["Amount"].ToString();
													sprSchBP.Sheets[0].Cells[107, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed Income u/s 32AD":
												{
													// b
													sprSchBP.Sheets[0].Cells[59, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed income u/s 33AB":
												{
													// c
													sprSchBP.Sheets[0].Cells[60, 5].Text = dr3["Amount"].ToString();
													sprSchBP.Sheets[0].Cells[105, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed income u/s 33ABA":
												{
													// d
													sprSchBP.Sheets[0].Cells[61, 5].Text = dr3["Amount"].ToString();
													sprSchBP.Sheets[0].Cells[106, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed income u/s 35ABA":
												{
													// e
													sprSchBP.Sheets[0].Cells[62, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed income u/s 35ABB":
												{
													// f
													sprSchBP.Sheets[0].Cells[63, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed income u/s 35AC":
												{
													sprSchBP.Sheets[0].Cells[64, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed Income u/s 40A(3A)":
												{
													// g
													sprSchBP.Sheets[0].Cells[65, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed income u/s 33AC":
												{
													// h
													sprSchBP.Sheets[0].Cells[66, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed income u/s 72A":
												{
													// i
													sprSchBP.Sheets[0].Cells[67, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed income u/s 80HHD":
												{
													// j
													sprSchBP.Sheets[0].Cells[68, 5].Text = dr3["Amount"].ToString();
													break;
												}

											case "Deemed income u/s 80-IA":
												{
													sprSchBP.Sheets[0].Cells[69, 5].Text = dr3["Amount"].ToString();
													break;
												}
										}
									}
									break;
								}

							case "Deemed income under section 43CA":
								{
									sprSchBP.Sheets[0].Cells[71, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString()));
									break;
								}

							case "Deduction allowable u/s 32(1)(iii)":
								{
									sprSchBP.Sheets[0].Cells[81, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString()));
									break;
								}

							case "Deduction u/s 35 in excess of amount debited to P & L A/c":
								{
									// These three cases store Compute's sum without passing it
									// through Conversion.Val.
									sprSchBP.Sheets[0].Cells[83, 5].Text = Conversions.ToString(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'"));
									break;
								}

							case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
								{
									sprSchBP.Sheets[0].Cells[84, 5].Text = Conversions.ToString(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'"));
									// (14)(c)
									sprOI.Sheets[0].Cells[64, 4].Value = Conversion.Val(sprSchBP.Sheets[0].Cells[84, 5].Value);
									break;
								}

							case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
								{
									sprSchBP.Sheets[0].Cells[85, 5].Text = Conversions.ToString(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'"));
									break;
								}

							case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
								{
									// Both spellings of this description write cell [115,5] with
									// this single row's amount, not a sum. The speculative pass
									// afterwards adds further amounts onto that cell.
									sprSchBP.Sheets[0].Cells[115, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									break;
								}

							case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
								{
									sprSchBP.Sheets[0].Cells[115, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									break;
								}

							case "Deduction in accordance with section 28 to 44DA (Specified Business)":
								{
									sprSchBP.Sheets[0].Cells[120, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									break;
								}

							case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
								{
									// ICDS decreases from either spelling accumulate in cell
									// [87,5], so several rows add up instead of replacing each
									// other.
									sprSchBP.Sheets[0].Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[87, 5].Value) + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									break;
								}

							case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
								{
									sprSchBP.Sheets[0].Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[87, 5].Value) + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									break;
								}

							case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
								{
									// A 145A valuation decrease counts only when positive. It
									// marks OI cell [7,4] "Yes", records the amount in [9,4] and
									// adds it to [87,5].
									if (Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()) > 0)
									{
										sprOI.Sheets[0].Cells[7, 4].Text = "Yes";
										sprOI.Sheets[0].Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
										sprSchBP.Sheets[0].Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[87, 5].Value) + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									}
									break;
								}

							case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
								{
									// ICDS increases from either spelling accumulate in cell
									// [79,5].
									sprSchBP.Sheets[0].Cells[79, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[79, 5].Value) + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									break;
								}

							case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
								{
									sprSchBP.Sheets[0].Cells[79, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[79, 5].Value) + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									break;
								}

							case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
								{
									// A positive 145A valuation increase marks OI [7,4] "Yes",
									// records the amount in [8,4] and adds it to [79,5].
									if (Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()) > 0)
									{
										sprOI.Sheets[0].Cells[7, 4].Text = "Yes";
										sprOI.Sheets[0].Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
										sprSchBP.Sheets[0].Cells[79, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[79, 5].Value) + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									}
									break;
								}

							case "Deduction in accordance with section 35AD":
								{
									sprSchBP.Sheets[0].Cells[122, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString()));
									break;
								}

							default:
								{
									// Unlisted descriptions feed the running totals: "Add" to
									// additions and "Less" to deductions. Any other type is
									// ignored.
									if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[intCnt]["AddLessType"], "Add", false))
									{
										dblAddInc44T45to50 = dblAddInc44T45to50 + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString());
									}
									else if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[intCnt]["AddLessType"], "Less", false))
									{
										dblBookProfitTotal = dblBookProfitTotal + Conversion.Val(dtBussAddLess.Rows[intCnt]["AddLessAmt"].ToString());
									}
									break;
								}
						}
					}
					// Overwrites cell [72,5], including the firm salary total written earlier,
					// with all additions, and cell [86,5] with all deductions gathered from the
					// add/less rows.
					sprSchBP.Sheets[0].Cells[72, 5].Text = Conversions.ToString(dblAddInc44T45to50);
					sprSchBP.Sheets[0].Cells[86, 5].Text = Conversions.ToString(dblBookProfitTotal);
				}
				// Speculative 
				if (dblSpecifiedPLoss != 0 | dblOtherPLoss != 0)
				{
					var loopTo1 = System.Convert.ToInt16(dtBusinessProf.Rows.Count - 1);
					for (y1 = 0; y1 <= loopTo1; y1++)
					{
						if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBusinessProf.Rows[y1]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
						{
							sprSchBP.Sheets[0].Cells[114, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[114, 5].Value) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", " AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBusinessProf.Rows[y1]["SrNo"]).ToString()));
							sprSchBP.Sheets[0].Cells[115, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[115, 5].Value) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", " AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBusinessProf.Rows[y1]["SrNo"]).ToString()));
						}
						else if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(dtBusinessProf.Rows[y1]["BusOrProfNature"], "Specified Business", false))
						{
							sprSchBP.Sheets[0].Cells[119, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[119, 5].Value) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", " AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBusinessProf.Rows[y1]["SrNo"]).ToString()));
							sprSchBP.Sheets[0].Cells[120, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[120, 5].Value) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", " AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBusinessProf.Rows[y1]["SrNo"]).ToString()));
						}
					}
				}
			}
			// Partner Salary And Interest
			if (dtBussFirmSalInt.Rows.Count > 0)
			{
				// Only the first salary/interest row is used. OI cell [61,4] first receives that
				// row's InterestDisallowable text.
				dblFirmSal = dblFirmSal + Conversion.Val(dtBussFirmSalInt.Rows[0]["SalaryAllowable"].ToString());
				dblPrtnrSalTotal = dblPrtnrSalTotal + Conversion.Val(dtBussFirmSalInt.Rows[0]["SalaryToPartners"].ToString());
				sprOI.Sheets[0].Cells[61, 4].Value = dtBussFirmSalInt.Rows[0]["InterestDisallowable"].ToString();
			}
			// Cell [52,5] becomes partner salary paid minus salary allowable, replacing any
			// section 37 amount written there. Even with no rows it is set to 0. For example,
			// 600000 paid and 450000 allowable gives 150000.
			sprSchBP.Sheets[0].Cells[52, 5].Value = dblPrtnrSalTotal - dblFirmSal;
			// With MultiBuss "True", the allowable salary is added to deduction cell [86,5].
			// Otherwise the excess salary is added to OI [61,4]; with 10000 interest disallowable
			// and the example above, that cell becomes 160000.
			if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strMultiBus, "True", false) == 0)
			{
				sprSchBP.Sheets[0].Cells[86, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP.Sheets[0].Cells[86, 5].Text) + dblFirmSal);
			}
			else
			{
				sprOI.Sheets[0].Cells[61, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[61, 4].Value) + dblPrtnrSalTotal - dblFirmSal;
			}
			// Invokes the Schedule BP change handler directly with null sender and arguments,
			// after the BP cells are filled and before the section-wise disallowances are added
			// into the OI grid.
			sprSchBP_Change(null, null);
			// For A ---------
			dtdr = dtBussAdjDetails.Select("SectionName = '37'", "");
			foreach (DataRow dr7 in dtdr)
			{
				dr3 = dr7;
				strDescription = dr3["Description"].ToString();
				switch (strDescription ?? "")
				{
					case "Expenditure of capital nature":
						{
							sprOI.Sheets[0].Cells[43, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[43, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Expenditure of personal nature":
						{
							sprOI.Sheets[0].Cells[44, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[44, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
						{
							sprOI.Sheets[0].Cells[45, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[45, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Expenditure on advertisement in any souvenir etc. published by political party":
						{
							sprOI.Sheets[0].Cells[46, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[46, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Expenditure by way of penalty or fine":
						{
							sprOI.Sheets[0].Cells[47, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[47, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any other penalty or fine":
						{
							sprOI.Sheets[0].Cells[48, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[48, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
						{
							sprOI.Sheets[0].Cells[49, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[49, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of any liability of a contingent nature":
						{
							sprOI.Sheets[0].Cells[50, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[50, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any other amount not allowable u/s 37":
						{
							sprOI.Sheets[0].Cells[51, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[51, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}
				}
			}
			// For B -------
			dtdr = dtBussAdjDetails.Select("SectionName = '36'", "");
			// Section 36 rows add into OI cells [18,4] to [35,4]. Unlike the other sections, any
			// unlisted description is collected in [36,4].
			foreach (DataRow dr8 in dtdr)
			{
				dr3 = dr8;
				strDescription = dr3["Description"].ToString();
				switch (strDescription ?? "")
				{
					case "Premium paid for insurance against risk of damage or destruction of stocks or store":
						{
							sprOI.Sheets[0].Cells[18, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[18, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Premium paid for insurance on the health of employees":
						{
							sprOI.Sheets[0].Cells[19, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[19, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
						{
							sprOI.Sheets[0].Cells[20, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[20, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any amount of interest paid in respect of borrowed capital":
						{
							sprOI.Sheets[0].Cells[21, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[21, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of discount on zero coupon bond":
						{
							sprOI.Sheets[0].Cells[22, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[22, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of contributions to a reconginsed providend fund":
						{
							sprOI.Sheets[0].Cells[23, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[23, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of contributions to an approved superannuation fund":
						{
							sprOI.Sheets[0].Cells[24, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[24, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of contribution to a pension scheme referred to in section 80CCD":
						{
							sprOI.Sheets[0].Cells[25, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[25, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of contributions to an approved graduity":
						{
							sprOI.Sheets[0].Cells[26, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[26, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of contributions to any other fund":
						{
							sprOI.Sheets[0].Cells[27, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[27, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
						{
							sprOI.Sheets[0].Cells[28, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[28, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of bad & doubtful debts":
						{
							sprOI.Sheets[0].Cells[29, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[29, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Provision for bad & doubtful debts":
						{
							sprOI.Sheets[0].Cells[30, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[30, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount transfer to any special reserve":
						{
							sprOI.Sheets[0].Cells[31, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[31, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Expenditure for the purpose of promoting family planning amongst employees":
						{
							sprOI.Sheets[0].Cells[32, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[32, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
						{
							sprOI.Sheets[0].Cells[33, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[33, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
						{
							sprOI.Sheets[0].Cells[34, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[34, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Expenditure for purchase of sugarcane in excess of the government approved price":
						{
							sprOI.Sheets[0].Cells[35, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[35, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					default:
						{
							sprOI.Sheets[0].Cells[36, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[36, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}
				}
			}
			// For C -----------
			dtdr = dtBussAdjDetails.Select("SectionName = '40'", "");
			// Section 40 rows add into OI cells [54,4] to [62,4]. The partner-payment case adds
			// onto [61,4], which already holds the interest disallowable and, for single
			// businesses, the excess partner salary.
			foreach (DataRow dr9 in dtdr)
			{
				dr3 = dr9;
				strDescription = dr3["Description"].ToString();
				switch (strDescription ?? "")
				{
					case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
						{
							sprOI.Sheets[0].Cells[54, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[54, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
						{
							sprOI.Sheets[0].Cells[55, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[55, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
						{
							sprOI.Sheets[0].Cells[56, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[56, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
						{
							sprOI.Sheets[0].Cells[57, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[57, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of tax or rate levied on the basis of profits":
						{
							sprOI.Sheets[0].Cells[58, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[58, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount paid as wealth tax":
						{
							sprOI.Sheets[0].Cells[59, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[59, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
						{
							sprOI.Sheets[0].Cells[60, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[60, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
						{
							sprOI.Sheets[0].Cells[61, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[61, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any other disallowance":
						{
							sprOI.Sheets[0].Cells[62, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[62, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}
				}
			}
			// For D ------------
			dtdr = dtBussAdjDetails.Select("SectionName = '40A'", "");
			// Section 40A rows add into OI cells [66,4] to [71,4]; unlisted descriptions are
			// dropped.
			foreach (DataRow dr10 in dtdr)
			{
				dr3 = dr10;
				strDescription = dr3["Description"].ToString();
				switch (strDescription ?? "")
				{
					case "Amount paid to persons specified in section 40A(2)(b)":
						{
							sprOI.Sheets[0].Cells[66, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[66, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
						{
							sprOI.Sheets[0].Cells[67, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[67, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Provision for payment of gradiuty":
						{
							sprOI.Sheets[0].Cells[68, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[68, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
						{
							sprOI.Sheets[0].Cells[69, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[69, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Marked to market loss or other expected loss except as allowable u/s 36(1)(xviii) [40A(13)]":
						{
							sprOI.Sheets[0].Cells[70, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[70, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any other disallowance":
						{
							sprOI.Sheets[0].Cells[71, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[71, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}
				}
			}
			// For E -----------
			dtdr = dtBussAdjDetails.Select("SectionName = '43B disallowable'", "");
			// Disallowable 43B rows add into OI cells [85,4] to [93,4]; their allowable
			// counterparts are handled after the 10AA block.
			foreach (DataRow dr11 in dtdr)
			{
				dr3 = dr11;
				strDescription = dr3["Description"].ToString();
				switch (strDescription ?? "")
				{
					case "Any sum in the nature of tax, duty, cess or fee under any law":
						{
							sprOI.Sheets[0].Cells[85, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[85, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
						{
							sprOI.Sheets[0].Cells[86, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[86, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable to an employee as bonus or commission for services rendered":
						{
							sprOI.Sheets[0].Cells[87, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[87, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
						{
							sprOI.Sheets[0].Cells[88, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[88, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
						{
							sprOI.Sheets[0].Cells[89, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[89, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
						{
							sprOI.Sheets[0].Cells[90, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[90, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable towards leave encashment":
						{
							sprOI.Sheets[0].Cells[91, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[91, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable to the Indian Railways for the use of railway assets":
						{
							sprOI.Sheets[0].Cells[92, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[92, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
						{
							sprOI.Sheets[0].Cells[93, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[93, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}
				}
			}
			// Reused as the row index for the 10AA grid, starting again from its first row.
			k = 0;
			// Get Scheeduele 10A from BussAdjDetails
			dtdr = dtBussAdjDetails.Select("SectionName = '10AA'", "");
			foreach (DataRow dr13 in dtdr)
			{
				dr3 = dr13;
				// The 10AA grid grows only when the index reaches RowCount, so unlike the other
				// grids it keeps no spare row.
				if (k >= sprSch10AA.Sheets[0].RowCount)
					sprSch10AA.Sheets[0].RowCount += 1;
				// When the description contains "|", only the text before the first "|" is shown.
				// For example, "Unit A|X" shows "Unit A".
				if (dr3["Description"].ToString().Contains("|"))
				{
					sprSch10AA.Sheets[0].Cells[k, 0].Text = dr3["Description"].ToString().Split('|')[0];
				}
				else
				{
					sprSch10AA.Sheets[0].Cells[k, 0].Text = dr3["Description"].ToString();
				}
				sprSch10AA.Sheets[0].Cells[k, 1].Text = Conversions.ToString(Conversion.Val(dr3["Amount"].ToString()));
				k += 1;
			}
			// The 10AA change handler is called once its rows are written, with null sender and
			// arguments.
			sprSch10AA_Change(null, null);
			// End Schedule10a
			
			// Schedule 43B from BussAdjDetails-------------------------------------------------------
			dtdr = dtBussAdjDetails.Select("SectionName = '43B Allowable'", "");
			// Allowable 43B rows add into OI cells [74,4] to [82,4], parallel to the disallowable
			// block.
			foreach (DataRow dr14 in dtdr)
			{
				dr3 = dr14;
				strDescription = dr3["Description"].ToString();
				switch (strDescription ?? "")
				{
					case "Any sum in the nature of tax, duty, cess or fee under any law":
						{
							sprOI.Sheets[0].Cells[74, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[74, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
						{
							sprOI.Sheets[0].Cells[75, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[75, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable to an employee as bonus or commission for services rendered":
						{
							sprOI.Sheets[0].Cells[76, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[76, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
						{
							sprOI.Sheets[0].Cells[77, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[77, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
						{
							sprOI.Sheets[0].Cells[78, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[78, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
						{
							sprOI.Sheets[0].Cells[79, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[79, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable towards leave encashment":
						{
							sprOI.Sheets[0].Cells[80, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[80, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable to the Indian Railways for the use of railway assets":
						{
							sprOI.Sheets[0].Cells[81, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[81, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}

					case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
						{
							sprOI.Sheets[0].Cells[82, 4].Value = Conversion.Val(sprOI.Sheets[0].Cells[82, 4].Value) + Conversion.Val(dr3["Amount"].ToString());
							break;
						}
				}
			}
			// Schedule ICDS
			strsql = "select * from ScheduleICDS where AssesseeNo=" + intAssesseeNo + " and AY='" + strAY + "'";
			// The same variable is reused for the ICDS rows, so every read of the adjustment
			// details must come before this point.
			dtBussAdjDetails.Clear();
			dtBussAdjDetails = Connect.GetTable(strsql);
			// As with the other grids, the ICDS grid always keeps one spare row below the filled
			// ones, and each amount passes through Val, so empty values show as 0.
			short ai1 = System.Convert.ToInt16(dtBussAdjDetails.Rows.Count - 1);
			for (i = 0; i <= ai1; i++)
			{
				if (i >= sprSchICDS.Sheets[0].RowCount - 1)
					sprSchICDS.Sheets[0].RowCount += 1;
				sprSchICDS.Sheets[0].Cells[i, 0].Text = dtBussAdjDetails.Rows[i]["ICDSDesc"].ToString();
				sprSchICDS.Sheets[0].Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[i]["ICDSAmtInc"].ToString()));
				sprSchICDS.Sheets[0].Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[i]["ICDSAmtDec"].ToString()));
				sprSchICDS.Sheets[0].Cells[i, 3].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[i]["ICDSNetEffect"].ToString()));
			}
			// Schedule GST
			strsql = "select * from GSTDetails where AssesseeNo=" + intAssesseeNo + " and AY='" + strAY + "'";
			// One GST row per registration: its number in column 0 and its amount in column 1,
			// growing the grid as above.
			DataTable dtGST = new DataTable();
			dtGST.Clear();
			dtGST = Connect.GetTable(strsql);
			short ai2 = System.Convert.ToInt16(dtGST.Rows.Count - 1);
			for (i = 0; i <= ai2; i++)
			{
				if (i >= sprGST.Sheets[0].RowCount - 1)
					sprGST.Sheets[0].RowCount += 1;
				sprGST.Sheets[0].Cells[i, 0].Text = dtGST.Rows[i]["GSTINNo"].ToString();
				sprGST.Sheets[0].Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtGST.Rows[i]["GSTAmt"].ToString()));
			}
			// YesNO
			strsql = "Select * from BussYesNoDtls where AssesseeNo=" + intAssesseeNo + " and AY='" + strAY + "'";
			DataTable dt2 = new DataTable();
			dt2 = Connect.GetTable(strsql);
			// Only the first yes/no row is used. With no row the four combo boxes keep their
			// current text.
			if (dt2.Rows.Count > 0)
			{
				cboIncDclrdUs.Text = dt2.Rows[0]["DeemedSecApp"].ToString();
				cboTotalSalesExcOneCr.Text = dt2.Rows[0]["Exceed1Crore"].ToString();
				cboAgrOFAllAmtsRcvd.Text = dt2.Rows[0]["AgregateReceive"].ToString();
				cboAgrOFAllPayMade.Text = dt2.Rows[0]["AgregateExp"].ToString();
			}
			dt2.Dispose();
			// Net total income BP ------------------------- for Schedule BP
			sprSchICDS_Change(null, null);
			// Second Level netting
			sprSchICDS_Change(null, null);
			// After the ICDS handler runs, the OI and then the Schedule BP change handlers run in
			// this order, with null arguments.
			sprOI_Change(null, null);
			// After this call the 10AA handler runs once more, this time with a real change event
			// for cell 0,0 of its own view.
			sprSchBP_Change(null, null);
			//Set 10AA
			sprSch10AA_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
		}
	}
}
