/*
 * Fills the business-and-profession schedules of an income-tax return form from stored data for
 * the current assessee and assessment year, both held in TPITRMod1. It reads business details,
 * book-account figures, add/less items and adjustment details into DataTables. It then writes
 * business activity rows, presumptive income, firm salary and interest, speculative and specified
 * results and add/less items into the BP sheet, and disallowance amounts into the OI sheet. Two
 * yes/no prompts to the user decide where firm income and speculative/specified results go. Last
 * it loads the 10A/10AA, ICDS, GST and yes/no detail rows, and it calls the BP and ICDS change
 * handlers once their cells are filled.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Runs as one long pass, and the order of its stages matters. Business activity rows and
		/// 44AE vehicles come first, then firm and LLP salary and interest, then book-account
		/// amounts, then the profit split and presumptive minimums, then add/less routing. Most BP
		/// cells are read with Conversion.Val and added to, so any value already in a cell is kept
		/// and added on. Each query is built in TPITRMod1.strsql, which is overwritten every time.
		/// </summary>
		private void FillScheduleBP()
		{
			// Set only when a row's Business column is one of the presumptive labels handled
			// below. It is reset after every row, so it never carries over from one business to
			// the next.
			bool blnFlag = false;
			double dblDedDeemedInc = 0.0;
			double dblAddLess = 0.0;
			// Holds the difference of the two add/less running totals. It is written to the OI
			// sheet each time a prior-period income or expenditure item is met.
			double dblnetTurnover = 0.0;
			int intPrevRow;
			// Running total of add/less amounts of type Add (and of prior-period items counted as
			// additions). It goes to BP cell [66,5] after the add/less loop, despite its int
			// prefix.
			double intQuadruplePrevRow = 0.0;
			// Running total of add/less amounts of type Less (and of prior-period items counted as
			// reductions). It goes to BP cell [80,5] after the add/less loop.
			double intQuadrupleCurrentRow = 0.0;
			// Each of the four source tables is filtered on the same assessee number and AY, so
			// all later matches between tables by SrNo/BussSrNo stay within one return.
			TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' ";
			DataTable dtBusinessProfessionDetails = Connect.GetTable(TPITRMod1.strsql);
			TPITRMod1.strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "'";
			DataTable dtBookAccount = Connect.GetTable(TPITRMod1.strsql);
			TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
			DataTable dtBussAddLess = Connect.GetTable(TPITRMod1.strsql);
			// dtBussAdjDetails serves the whole first half of the method. Later it is replaced by
			// the ICDS and then the GST rows, so every read of adjustment details must come before
			// that point.
			TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
			DataTable dtBussAdjDetails = Connect.GetTable(TPITRMod1.strsql);
			// Only the BP schedule work depends on there being business rows. The section
			// 37/36/40/40A/43B, 10AA, ICDS, GST and yes/no parts after this block run even when
			// the table is empty.
			if (dtBusinessProfessionDetails.Rows.Count > 0)
			{
				//'Business Activity
				for (int intccnt = 0, loopTo = (int)Math.Round(dtBusinessProfessionDetails.Rows.Count - 1d); intccnt <= loopTo; intccnt++)
				{
					// Adds a row as soon as the index reaches the sheet's last row, so a spare row
					// stays after the data. Example: RowCount 1 and index 0 gives 0 ≥ 0, so
					// RowCount becomes 2 before row 0 is written.
					if (intccnt >= sprBusinessActivity_Sheet1.RowCount - 1)
						sprBusinessActivity_Sheet1.RowCount += 1;
					sprBusinessActivity_Sheet1.Cells[intccnt, 0].Text = dtBusinessProfessionDetails.Rows[intccnt]["BusinessCode"].ToString();
					// Strings.Replace with start 1 and count −1 removes every en-dash character
					// from the name, using a binary comparison.
					sprBusinessActivity_Sheet1.Cells[intccnt, 1].Text = Strings.Replace(dtBusinessProfessionDetails.Rows[intccnt]["BusinessName"].ToString(), "–", "", 1, -1, CompareMethod.Binary);
					sprBusinessActivity_Sheet1.Cells[intccnt, 2].Text = Strings.Replace(dtBusinessProfessionDetails.Rows[intccnt]["BusinessNature"].ToString(), "–", "", 1, -1, CompareMethod.Binary);
					// The nature text is cut to its first 75 characters when it is longer.
					if (Strings.Len(sprBusinessActivity_Sheet1.Cells[intccnt, 2].Text.ToString()) > 75)
					{
						sprBusinessActivity_Sheet1.Cells[intccnt, 2].Text = Strings.Left(sprBusinessActivity_Sheet1.Cells[intccnt, 2].Text, 75);
					}

					// CompareString with false compares binary and case-sensitive, so "44ad" would
					// not match and would fall to "NA".
					if (Operators.CompareString(dtBusinessProfessionDetails.Rows[intccnt]["AuditSection"].ToString(), "44AD", false) == 0)
					{
						sprBusinessActivity_Sheet1.Cells[intccnt, 3].Text = "44AD";
					}
					else if (Operators.CompareString(dtBusinessProfessionDetails.Rows[intccnt]["AuditSection"].ToString(), "44ADA", false) == 0)
					{
						sprBusinessActivity_Sheet1.Cells[intccnt, 3].Text = "44ADA";
					}
					else
					{
						// Set to "NA" first and replaced with "44AE" only when the Business column
						// is exactly "44AE Details".
						sprBusinessActivity_Sheet1.Cells[intccnt, 3].Text = "NA";
						if (Operators.CompareString(dtBusinessProfessionDetails.Rows[intccnt]["Business"].ToString(), "44AE Details", false) == 0)
						{
							sprBusinessActivity_Sheet1.Cells[intccnt, 3].Text = "44AE";
							// The goods-carriage query is not limited to this business's SrNo.
							// Every 44AE business row therefore rebuilds the same list from all
							// vehicles of the assessee and AY.
							TPITRMod1.strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
							var dt2 = Connect.GetTable(TPITRMod1.strsql);
							double dblIncome44AE = 0d;
							// Cleared before refilling, so when several 44AE rows exist the table
							// holds one copy of the vehicle list, not one per business.
							dtPL_44AE.Clear();
							for (int intRow = 0, loopTo1 = (int)Math.Round(dt2.Rows.Count - 1d); intRow <= loopTo1; intRow++)
							{
								var dtRow = dtPL_44AE.NewRow();
								dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dtRow["AY"] = TPITRMod1.strAY;
								// The Description of each vehicle row is taken from the Tag of P&L
								// cell [118,5], linking these detail rows to that sheet line.
								dtRow["Description"] = sprPLAccount_Sheet1.Cells[118, 5].Tag;
								dtRow["col1"] = Strings.UCase(dt2.Rows[intRow]["Desc44AE"].ToString());
								// Only the three exact values Owned, Leased and Hired are mapped.
								// Any other OwnedType leaves col2 unset in the new row.
								if (Operators.CompareString(dt2.Rows[intRow]["OwnedType"].ToString(), "Owned", false) == 0)
								{
									dtRow["col2"] = "OWN";
								}
								else if (Operators.CompareString(dt2.Rows[intRow]["OwnedType"].ToString(), "Leased", false) == 0)
								{
									dtRow["col2"] = "LEASE";
								}
								else if (Operators.CompareString(dt2.Rows[intRow]["OwnedType"].ToString(), "Hired", false) == 0)
								{
									dtRow["col2"] = "HIRED";
								}

								dtRow["col3"] = Conversion.Val(dt2.Rows[intRow]["NoofTon"].ToString());
								dtRow["col4"] = Conversion.Val(dt2.Rows[intRow]["Months"].ToString());
								// Uses the larger of shown and computed income per vehicle.
								// Example: shown 90000 and computed 75000 gives 90000. Shown 60000
								// and computed 75000 gives 75000. Equal values take the shown
								// amount.
								if (Conversion.Val(dt2.Rows[intRow]["Income44AEShown"].ToString()) >= Conversion.Val(dt2.Rows[intRow]["Income44AE"].ToString()))
								{
									dtRow["col5"] = Conversion.Val(dt2.Rows[intRow]["Income44AEShown"].ToString());
									dblIncome44AE = dblIncome44AE + Conversion.Val(dt2.Rows[intRow]["Income44AEShown"].ToString());
								}

								else
								{
									dtRow["col5"] = Conversion.Val(dt2.Rows[intRow]["Income44AE"].ToString());
									dblIncome44AE = dblIncome44AE + Conversion.Val(Conversions.ToString(Conversion.Val(dt2.Rows[intRow]["Income44AE"].ToString())));
								}

								dtPL_44AE.Rows.Add(dtRow);
							}

							// The summed vehicle income replaces whatever P&L cell [118,6] held.
							// It does not add to it.
							sprPLAccount_Sheet1.Cells[118, 6].Value = dblIncome44AE;
						}
						//---44AE Ends
					}
				}

				// blnFirmFlag lets the firm salary/interest query be applied at most once, however
				// many firm or LLP rows qualify.
				bool blnFirmFlag = false;
				// blnAOP limits the LIC Agent income lookup below to the first zero-profit LIC
				// Agent row.
				bool blnAOP = false;
				double dblAOPFirm = 0.0;
				double dblAoPProCount = 0.0;
				for (int intRow = 0, loopTo2 = (int)Math.Round(dtBusinessProfessionDetails.Rows.Count - 1d); intRow <= loopTo2; intRow++)
				{
					// The | operator evaluates both comparisons on bool operands. The row counts
					// as firm income when its nature is either firm or LLP.
					if (Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
					{
						dblAOPFirm += Conversion.Val(dtBusinessProfessionDetails.Rows[intRow]["NetProfitLoss"].ToString());
						dblAoPProCount += 1.0;
					}

					// A LIC Agent row with zero NetProfitLoss brings in the whole assessee's
					// BussLICAgent income, not only that row's. The income is added to BP cell
					// [69,5], the same cell that later receives book-account commission.
					if (Conversion.Val(dtBusinessProfessionDetails.Rows[intRow]["NetProfitLoss"].ToString()) == 0d & !blnAOP & Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "LIC Agent", false) == 0)
					{
						TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "'";
						sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
						blnAOP = true;
					}
				}
				// The user is asked only when the summed firm/LLP NetProfitLoss is positive. A
				// total of zero or less goes straight to the zero-profit scan in the outer else
				// branch.
				if (dblAOPFirm > 0d)
				{
					if (Interaction.MsgBox("Whether income from Firm/LLP are included in P/L account under the Business head?", MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes)
					{
						// In this branch blnFirmFlag is still false and dblAOPFirm is already
						// known positive, so this test passes whenever it is reached.
						if (dblAOPFirm > 0d & !blnFirmFlag)
						{
							// The non-MySQL query wraps each column in convert(bigint, …) before
							// summing. The MySQL query sums the columns as they are.
							if (!TPITRMod1.blnIsMySql)
							{
								TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
							}
							else
							{
								TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
							}

							// dt1 is a form-level table, not a local. It is reused at the end of
							// the method for the yes/no details.
							dt1 = new DataTable();
							dt1 = Connect.GetTable(TPITRMod1.strsql);
							if (dt1.Rows.Count > 0)
							{
								// On Yes the summed allowable salary and interest replace BP cells
								// [67,5] and [70,5]. The zero-profit branches below add to these
								// cells instead.
								sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
								sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
							}

							blnFirmFlag = true;
						}
					}
					else
					{
						// On No, allowable salary and interest are taken only when some firm or
						// LLP row has zero NetProfitLoss. The first such row triggers the query
						// and sets blnFirmFlag, so later rows add nothing.
						for (int intRow = 0, loopTo3 = (int)Math.Round(dtBusinessProfessionDetails.Rows.Count - 1d); intRow <= loopTo3; intRow++)
						{
							if (Conversion.Val(dtBusinessProfessionDetails.Rows[intRow]["NetProfitLoss"].ToString()) == 0d & !blnFirmFlag & (Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0))
							{
								if (!TPITRMod1.blnIsMySql)
								{
									TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
								}
								else
								{
									TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
								}

								dt1 = new DataTable();
								dt1 = Connect.GetTable(TPITRMod1.strsql);
								if (dt1.Rows.Count > 0)
								{
									// Adds to the existing cell values, unlike the Yes branch,
									// which assigns.
									sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
									sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
								}

								blnFirmFlag = true;
							}
						}
					}
				}
				else
				{
					// Same zero-profit scan as the No answer above, used without asking when the
					// firm/LLP total is not positive.
					for (int intRow = 0, loopTo4 = (int)Math.Round(dtBusinessProfessionDetails.Rows.Count - 1d); intRow <= loopTo4; intRow++)
					{
						if (Conversion.Val(dtBusinessProfessionDetails.Rows[intRow]["NetProfitLoss"].ToString()) == 0d & !blnFirmFlag & (Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0))
						{
							if (!TPITRMod1.blnIsMySql)
							{
								TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
							}
							else
							{
								TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
							}

							dt1 = new DataTable();
							dt1 = Connect.GetTable(TPITRMod1.strsql);
							if (dt1.Rows.Count > 0)
							{
								sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
								sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
							}

							blnFirmFlag = true;
						}
					}
				}

				// interest,salary and commision start from here
				for (int intRow = 0, loopTo5 = (int)Math.Round(dtBookAccount.Rows.Count - 1d); intRow <= loopTo5; intRow++)
				{
					// Book-account AOP salary, interest and commission are added on top of the
					// firm figures. This must run after the firm step, because the Yes branch
					// assigns to [67,5] and [70,5] and would wipe these amounts if run later.
					sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dtBookAccount.Rows[intRow]["AOPSalary"].ToString()));
					sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dtBookAccount.Rows[intRow]["AOPInterest"].ToString()));
					sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(dtBookAccount.Rows[intRow]["AOPCommission"].ToString()));
				}

				// Only rows whose nature is exactly "Speculation Business" or "Specified Business"
				// feed these two totals. All other rows feed the general profit in cell [1,5].
				double dblBPSpeculative = 0.0;
				double dblBPSpecified = 0.0;
				for (int intRow = 0, loopTo6 = (int)Math.Round(dtBusinessProfessionDetails.Rows.Count - 1d); intRow <= loopTo6; intRow++)
				{
					if (Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
					{
						dblBPSpeculative += Conversion.Val(dtBusinessProfessionDetails.Rows[intRow]["NetProfitLoss"].ToString());
					}
					else if (Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
					{
						dblBPSpecified += Conversion.Val(dtBusinessProfessionDetails.Rows[intRow]["NetProfitLoss"].ToString());
					}
				}
				// The prompt appears when either total is non-zero. A speculative profit that
				// exactly offsets a specified loss still counts, because each total is tested on
				// its own.
				if (!(dblBPSpeculative == 0d) | !(dblBPSpecified == 0d))
				{
					if (Interaction.MsgBox("Whether Net Profit Loss from Speculative / Specified Business Mention in Profit & Loss Account.", MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes)
					{
						// On Yes, [1,5] gets the NetProfitLoss of every row, speculative and
						// specified included. The two totals are also shown in [2,5] and [3,5] and
						// copied to [103,5] and [108,5].
						for (int I = 0, loopTo7 = dtBusinessProfessionDetails.Rows.Count - 1; I <= loopTo7; I++)
							sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBusinessProfessionDetails.Rows[I]["NetProfitLoss"].ToString()));
						sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(dblBPSpeculative);
						sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(dblBPSpecified);
						sprSchBP_Sheet1.Cells[103, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
						sprSchBP_Sheet1.Cells[108, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
					}
					else
					{
						// On No, only rows outside the two special natures go into [1,5]. The
						// filter string is a DataTable expression, not SQL.
						DataRow[] drShare = dtBusinessProfessionDetails.Select(@"BusOrProfNature Not In('Speculation Business','Specified Business')", "");
						foreach (DataRow dr1 in drShare)
							sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dr1["NetProfitLoss"].ToString()));
						// The speculative total goes to [103,5] when [2,5] already holds a value.
						// Otherwise it goes by sign: a profit to additions [104,5], a loss to
						// deductions [105,5] as a positive number. Example: −5000 writes 5000 into
						// [105,5].
						if (Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) != 0d)
						{
							sprSchBP_Sheet1.Cells[103, 5].Text = Conversions.ToString(dblBPSpeculative);
						}

						else if (dblBPSpeculative > 0d)
						{
							sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(dblBPSpeculative);
						}

						else if (dblBPSpeculative < 0d)
						{
							sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(-dblBPSpeculative);
						}

						// Same routing for the specified total, using [3,5] and cells [108,5],
						// [109,5] and [110,5].
						if (Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) != 0d)
						{
							sprSchBP_Sheet1.Cells[108, 5].Text = Conversions.ToString(dblBPSpecified);
						}

						else if (dblBPSpecified > 0d)
						{
							sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(dblBPSpecified);
						}

						else if (dblBPSpecified < 0d)
						{
							sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(-dblBPSpecified);
						}
					}
				}
				else
				{
					// With no speculative or specified amounts, every row's NetProfitLoss is
					// summed into [1,5].
					for (int I = 0, loopTo8 = dtBusinessProfessionDetails.Rows.Count - 1; I <= loopTo8; I++)
						sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBusinessProfessionDetails.Rows[I]["NetProfitLoss"].ToString()));
				}
				// Computes, for each ordinary business row, the presumptive minimum income from
				// its book-account lines. It then compares that minimum with the row's profit
				// after its own add/less items.
				for (int intRow = 0, loopTo9 = (int)Math.Round(dtBusinessProfessionDetails.Rows.Count - 1d); intRow <= loopTo9; intRow++)
				{
					if (Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Speculation Business", false) != 0 & Operators.CompareString(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString(), "Specified Business", false) != 0)
					{
						double dblNetProfitLoss = 0.0;
						// The ?? "" guards the switch against a null string. Business values that
						// match no case leave blnFlag false, so the row writes nothing.
						switch (dtBusinessProfessionDetails.Rows[intRow]["Business"].ToString() ?? "")
						{
							case "44AD Details":
							{
								switch (dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"].ToString().Trim() ?? "")
								{
									case "Civil Construction (Contractor)":
									{
										// Book-account lines belong to this business when BussSrNo
										// equals SrNo as strings. DeemedProfit and Account6per of
										// every matching line are summed.
										for (int intLIC = 0, loopTo10 = dtBookAccount.Rows.Count - 1; intLIC <= loopTo10; intLIC++)
										{
											if (Operators.CompareString(dtBookAccount.Rows[intLIC]["BussSrNo"].ToString(), dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString(), false) == 0)
											{
												dblNetProfitLoss = dblNetProfitLoss + Conversion.Val(dtBookAccount.Rows[intLIC]["DeemedProfit"].ToString()) + Conversion.Val(dtBookAccount.Rows[intLIC]["Account6per"].ToString());
											}
										}

										break;
									}

									case "LIC Agent":
									{
										// LIC Agent income is summed from BussLICAgent for this
										// business's SrNo only. This is unlike the assessee-wide
										// lookup earlier in the method.
										TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "' And BussSrNo = " + dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString();
										dblNetProfitLoss = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
										break;
									}

									case "Agents of Govt. Bonds & Securities":
									{
										for (int intLIC = 0, loopTo11 = dtBookAccount.Rows.Count - 1; intLIC <= loopTo11; intLIC++)
										{
											if (Operators.CompareString(dtBookAccount.Rows[intLIC]["BussSrNo"].ToString(), dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString(), false) == 0)
											{
												dblNetProfitLoss = dblNetProfitLoss + Conversion.Val(dtBookAccount.Rows[intLIC]["GovtAgentIncome"].ToString());
											}
										}

										break;
									}

									default:
									{
										for (int intLIC = 0, loopTo12 = dtBookAccount.Rows.Count - 1; intLIC <= loopTo12; intLIC++)
										{
											if (Operators.CompareString(dtBookAccount.Rows[intLIC]["BussSrNo"].ToString(), dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString(), false) == 0)
											{
												dblNetProfitLoss = dblNetProfitLoss + Conversion.Val(dtBookAccount.Rows[intLIC]["DeemedProfit"].ToString()) + Conversion.Val(dtBookAccount.Rows[intLIC]["Account6per"].ToString());
											}
										}

										break;
									}
								}

								blnFlag = true;
								break;
							}
							case "44ADA Details":
							{
								for (int intLIC = 0, loopTo13 = dtBookAccount.Rows.Count - 1; intLIC <= loopTo13; intLIC++)
								{
									if (Operators.CompareString(dtBookAccount.Rows[intLIC]["BussSrNo"].ToString(), dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString(), false) == 0)
									{
										dblNetProfitLoss = dblNetProfitLoss + Conversion.Val(dtBookAccount.Rows[intLIC]["DeemedProfit"].ToString());
									}
								}

								blnFlag = true;
								break;
							}
							// A 44AF row sets blnFlag but keeps a minimum of 0. Neither write-out
							// switch below has a 44AF case, so such a row adds nothing to the
							// cells.
							case "44AF Details":
							{
								blnFlag = true;
								break;
							}
							case "44AE Details":
							{
								if (!TPITRMod1.blnIsMySql)
								{
									// Vehicle income for this business only, matched on BussSrNo.
									// The same bigint conversion split is used as for the firm
									// query.
									TPITRMod1.strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString();
								}
								else
								{
									TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString();
								}

								dblNetProfitLoss = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
								blnFlag = true;
								break;
							}
						}

						if (blnFlag)
						{
							// The profit after adjustments is NetProfitLoss plus this business's
							// Add items minus its Less items, matched by BussSrNo.
							double dblPNL = Conversion.Val(dtBusinessProfessionDetails.Rows[intRow]["NetProfitLoss"].ToString());
							dblAddLess = 0.0;
							for (int iICnt = 0, loopTo14 = dtBussAddLess.Rows.Count - 1; iICnt <= loopTo14; iICnt++)
							{
								if (Operators.CompareString(dtBussAddLess.Rows[iICnt]["AddLessType"].ToString(), "Add", false) == 0 & Operators.CompareString(dtBussAddLess.Rows[iICnt]["BussSrNo"].ToString(), dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString(), false) == 0)
								{
									dblAddLess += Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString());
								}
							}
							// Add
							for (int iICnt = 0, loopTo15 = dtBussAddLess.Rows.Count - 1; iICnt <= loopTo15; iICnt++)
							{
								if (Operators.CompareString(dtBussAddLess.Rows[iICnt]["AddLessType"].ToString(), "Less", false) == 0 & Operators.CompareString(dtBussAddLess.Rows[iICnt]["BussSrNo"].ToString(), dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString(), false) == 0)
								{
									dblAddLess -= Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString());
								}
							}
							// Less

							if (dblPNL + dblAddLess >= dblNetProfitLoss)
							{
								switch (dtBusinessProfessionDetails.Rows[intRow]["Business"].ToString() ?? "")
								{
									case "44AD Details":
									{
										sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + (dblPNL + dblAddLess));
										break;
									}

									case "44ADA Details":
									{
										sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + (dblPNL + dblAddLess));
										break;
									}

									case "44AE Details":
									{
										sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + (dblPNL + dblAddLess));
										break;
									}
								}
							}
							else
							{
								switch (dtBusinessProfessionDetails.Rows[intRow]["Business"].ToString() ?? "")
								{
									case "44AD Details":
									{
										sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + dblNetProfitLoss);
										break;
									}

									case "44ADA Details":
									{
										sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + dblNetProfitLoss);
										break;
									}

									case "44AE Details":
									{
										sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + dblNetProfitLoss);
										break;
									}
								}
							}
						}

						// Reset here so the next row starts unflagged even when its Business value
						// matches no case.
						blnFlag = false;
					}
				}

				// Negative presumptive totals are floored at zero. IIf evaluates both branches and
				// returns an object, which Conversions.ToString turns back into cell text.
				sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value)));
				sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value)));
				sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value)));
				// The floored presumptive totals are copied into rows 85 to 87 of the same column.
				sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value));
				sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value));
				sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value));

				if (dtBussAddLess.Rows.Count > 0)
				{
					// Routes each add/less item by its exact, case-sensitive description. Most
					// cases recompute the sum over all items sharing that description and assign
					// it, so two items with one description give the same cell value twice.
					for (int iICnt = 0, loopTo16 = dtBussAddLess.Rows.Count - 1; iICnt <= loopTo16; iICnt++)
					{
						string strAddLessDesc = dtBussAddLess.Rows[iICnt]["AddLessDesc"].ToString().Trim();
						switch (strAddLessDesc ?? "")
						{
							case "Depreciation debited to P & L A/c":
							{
								// Compute sums AddLessAmt over the matching rows. Its result is
								// passed through ToString and Val, so a result that does not parse
								// as a number becomes 0.
								sprSchBP_Sheet1.Cells[42, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
								break;
							}

							case "Depreciation allowable as per Income Tax act":
							{
								sprSchBP_Sheet1.Cells[44, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
								break;
							}

							case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
							{
								sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
								break;
							}

							case "Income credited to P&L A/c consider under other heads of income":
							{
								// This case reads dtBussAdjDetails, not the add/less table. It
								// fills rows 4 to 10 from the OtherHeadsIncome entries, picked by
								// their Description.
								sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Salaries'").ToString()));
								sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
								sprSchBP_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
								double dblDividend = Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
								// Cleared before the two rows are added, so repeated items with
								// this description leave exactly one dividend row and one
								// other-sources row.
								dtBP_IncCredited.Clear();
								var dtRow = dtBP_IncCredited.NewRow();
								dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dtRow["AY"] = TPITRMod1.strAY;
								dtRow["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
								dtRow["col1"] = "Dividend Income";
								dtRow["col2"] = dblDividend;
								dtBP_IncCredited.Rows.Add(dtRow);
								double dblOtherSrcs = Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
								dtRow = dtBP_IncCredited.NewRow();
								dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dtRow["AY"] = TPITRMod1.strAY;
								dtRow["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
								dtRow["col1"] = "Other than Dividend Income";
								dtRow["col2"] = dblOtherSrcs;
								dtBP_IncCredited.Rows.Add(dtRow);
								// Cell [7,5] holds the sum of the two amounts just stored in the
								// detail table, kept as a number rather than text.
								sprSchBP_Sheet1.Cells[7, 5].Value = dblDividend + dblOtherSrcs;
								sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
								sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
								sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
								break;
							}

							case "Expenses debited to P&L A/c considered under other heads of income":
							{
								sprSchBP_Sheet1.Cells[31, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Salaries'").ToString()));
								sprSchBP_Sheet1.Cells[32, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
								sprSchBP_Sheet1.Cells[33, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
								sprSchBP_Sheet1.Cells[34, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
								sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBF'").ToString()));
								sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBG'").ToString()));
								sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBH'").ToString()));
								break;
							}

							case "Exempt Income included  in P & L A/c":
							{
								// Shares of firm and AOP/BOI income get their own cells. Every
								// other "PL Exempt" entry is listed in dtBP_Exempt and added into
								// [28,5].
								sprSchBP_Sheet1.Cells[26, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
								sprSchBP_Sheet1.Cells[27, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
								string strSelExp3 = @"SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')";
								DataRow[] drSelExp3 = dtBussAdjDetails.Select(strSelExp3, "");
								dtBP_Exempt.Clear();
								foreach (DataRow dr1 in drSelExp3)
								{
									var dtRow = dtBP_Exempt.NewRow();
									dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dtRow["AY"] = TPITRMod1.strAY;
									dtRow["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
									dtRow["col1"] = dr1["Description"].ToString();
									dtRow["col2"] = Conversion.Val(dr1["Amount"].ToString());
									dtBP_Exempt.Rows.Add(dtRow);
									// [28,5] is added to, while dtBP_Exempt is cleared each time.
									// A second add/less item with this description would add the
									// same exempt amounts to the cell again.
									sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + Conversion.Val(dr1["Amount"].ToString());
								}

								break;
							}

							case "Expenses debited to P & L A/c related to exempt income":
							{
								sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
								break;
							}

							case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
							{
								sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
								// The section 14A amount is also copied to OI cell [104,4].
								sprOI_Sheet1.Cells[104, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value));
								break;
							}

							case "Amount debited to P & L A/c to the extent disallowable u/s 36":
							{
								sprSchBP_Sheet1.Cells[48, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
								break;
							}

							case "Amount debited to P & L A/c to the extent disallowable u/s 37":
							{
								sprSchBP_Sheet1.Cells[49, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
								break;
							}

							case "Amount debited to P & L A/c to the extent disallowable u/s 40":
							{
								sprSchBP_Sheet1.Cells[50, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
								break;
							}

							case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
							{
								sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
								break;
							}

							case "Amount debited to P & L A/c disallowable u/s 43B":
							{
								sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
								break;
							}

							case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
							{
								sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
								break;
							}

							case "Deemed income u/s 41":
							{
								sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
								// The section 41 amount is also copied, as a number, to OI cell
								// [102,4].
								sprOI_Sheet1.Cells[102, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value);
								break;
							}

							case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
							{
								// Entries of adjustment section '33' are placed by exact
								// Description into rows 55 to 63. Their amounts are summed into
								// dblDedDeemedInc, which is written to [64,5].
								string strSelExp2 = "SectionName = '33'";
								DataRow[] drSelExp2 = dtBussAdjDetails.Select(strSelExp2, "");
								foreach (DataRow dr1 in drSelExp2)
								{
									string stradjDesc = dr1["Description"].ToString();
									switch (stradjDesc ?? "")
									{
										case "Deemed Income u/s 32AD":
										{
											sprSchBP_Sheet1.Cells[55, 5].Text = dr1["Amount"].ToString();
											// dblDedDeemedInc is declared at the top of the method
											// and never reset, so each further add/less item with
											// this description adds the section 33 amounts to it
											// again.
											dblDedDeemedInc += Conversion.Val(dr1["Amount"].ToString());
											break;
										}

										case "Deemed income u/s 33AB":
										{
											sprSchBP_Sheet1.Cells[56, 5].Text = dr1["Amount"].ToString();
											dblDedDeemedInc += Conversion.Val(dr1["Amount"].ToString());
											sprOI_Sheet1.Cells[100, 4].Value = Conversion.Val(dr1["Amount"].ToString());
											break;
										}

										case "Deemed income u/s 33ABA":
										{
											sprSchBP_Sheet1.Cells[57, 5].Text = dr1["Amount"].ToString();
											dblDedDeemedInc += Conversion.Val(dr1["Amount"].ToString());
											sprOI_Sheet1.Cells[101, 4].Value = Conversion.Val(dr1["Amount"].ToString());
											break;
										}

										case "Deemed income u/s 35ABA":
										{
											sprSchBP_Sheet1.Cells[58, 5].Text = dr1["Amount"].ToString();
											dblDedDeemedInc += Conversion.Val(dr1["Amount"].ToString());
											break;
										}

										case "Deemed income u/s 35ABB":
										{
											sprSchBP_Sheet1.Cells[59, 5].Text = dr1["Amount"].ToString();
											dblDedDeemedInc += Conversion.Val(dr1["Amount"].ToString());
											break;
										}

										case "Deemed Income u/s 40A(3A)":
										{
											sprSchBP_Sheet1.Cells[60, 5].Text = dr1["Amount"].ToString();
											dblDedDeemedInc += Conversion.Val(dr1["Amount"].ToString());
											break;
										}

										case "Deemed income u/s 72A":
										{
											sprSchBP_Sheet1.Cells[61, 5].Text = dr1["Amount"].ToString();
											dblDedDeemedInc += Conversion.Val(dr1["Amount"].ToString());
											break;
										}

										case "Deemed income u/s 80HHD":
										{
											sprSchBP_Sheet1.Cells[62, 5].Text = dr1["Amount"].ToString();
											dblDedDeemedInc += Conversion.Val(dr1["Amount"].ToString());
											break;
										}

										case "Deemed income u/s 80-IA":
										{
											sprSchBP_Sheet1.Cells[63, 5].Text = dr1["Amount"].ToString();
											dblDedDeemedInc += Conversion.Val(dr1["Amount"].ToString());
											break;
										}
									}
								} // dr1
								sprSchBP_Sheet1.Cells[64, 5].Text = Conversions.ToString(dblDedDeemedInc);
								break;
							}

							case "Deemed income under section 43CA":
							{
								// The Compute result is converted to text as it is, without Val,
								// so the cell shows whatever the sum yields.
								sprSchBP_Sheet1.Cells[65, 5].Text = Conversions.ToString(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'"));
								break;
							}

							case "Deduction allowable u/s 32(1)(iii)":
							{
								sprSchBP_Sheet1.Cells[75, 5].Text = Conversions.ToString(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'"));
								break;
							}

							case "Deduction u/s 35 in excess of amount debited to P & L A/c":
							{
								sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'"));
								break;
							}

							case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
							{
								sprSchBP_Sheet1.Cells[78, 5].Text = Conversions.ToString(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'"));
								break;
							}

							case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
							{
								sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'"));
								break;
							}

							// The two cases differ only in letter case. Both exist because the
							// string switch matches exactly, and each adds the item's own amount
							// to the speculative deduction cell [105,5].
							case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
							{
								sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
							{
								sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							case "Additions in accordance with section 28 to 44DA (Speculative Business)":
							{
								// Adds to [104,5], on top of any speculative profit placed there
								// by the No branch above.
								sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							case "Deduction in accordance with section 28 to 44DA (Specified Business)":
							{
								// The specified cells [110,5] and [109,5] are assigned from the
								// current item, not added to. With several such items only the
								// last one's amount stays.
								sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							case "Additions in accordance with section 28 to 44DA (Specified Business)":
							{
								sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
							{
								// Both spellings add the ICDS decrease into [81,5].
								sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
							{
								sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
							{
								// Only a positive amount counts. It marks OI [7,4] as Yes, records
								// the amount in OI [9,4] and adds it to [81,5].
								if (Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()) > 0d)
								{
									sprOI_Sheet1.Cells[7, 4].Text = "Yes";
									sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
									sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								}

								break;
							}

							case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
							{
								// ICDS increases, in either spelling, are added to [73,5].
								sprSchBP_Sheet1.Cells[73, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
							{
								sprSchBP_Sheet1.Cells[73, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
							{
								// Positive 145A increases set OI [7,4] to Yes, record the amount
								// in OI [8,4] and add it to [73,5].
								if (Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()) > 0d)
								{
									sprOI_Sheet1.Cells[7, 4].Text = "Yes";
									sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
									sprSchBP_Sheet1.Cells[73, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								}

								break;
							}

							case "Income of the prior period credited to the profit and loss account":
							{
								// Prior-period income counts toward the add total when its type is
								// Add and toward the less total otherwise. OI [103,4] shows add
								// minus less after each such item.
								if (Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[iICnt]["AddLessType"], "Add", false))
								{
									intQuadruplePrevRow += Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString());
								}
								else
								{
									intQuadrupleCurrentRow += Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString());
								}
								dblnetTurnover = intQuadruplePrevRow - intQuadrupleCurrentRow;
								sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(dblnetTurnover);
								break;
							}

							case "Expenditure of the prior period debited to the profit and loss account":
							{
								// Prior-period expenditure counts toward the less total when its
								// type is Less and toward the add total otherwise, the reverse of
								// the income case above.
								if (Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[iICnt]["AddLessType"], "Less", false))
								{
									intQuadrupleCurrentRow += Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString());
								}
								else
								{
									intQuadruplePrevRow += Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString());
								}
								dblnetTurnover = intQuadruplePrevRow - intQuadrupleCurrentRow;
								sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(dblnetTurnover);
								break;
							}

							case "Deduction in accordance with section 35AD":
							{
								sprSchBP_Sheet1.Cells[112, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value) + Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString()));
								break;
							}

							default:
							{
								// Items whose description matches no case are counted by type: Add
								// into intQuadruplePrevRow, Less into intQuadrupleCurrentRow. Any
								// other type is ignored.
								if (Operators.CompareString(dtBussAddLess.Rows[iICnt]["AddLessType"].ToString(), "Add", false) == 0)
								{
									intQuadruplePrevRow += Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString());
								}
								else if (Operators.CompareString(dtBussAddLess.Rows[iICnt]["AddLessType"].ToString(), "Less", false) == 0)
								{
									intQuadrupleCurrentRow += Conversion.Val(dtBussAddLess.Rows[iICnt]["AddLessAmt"].ToString());
								}

								break;
							}
						}
					} // Business Add less new
					// After the loop [66,5] gets all unmatched and prior-period additions and
					// [80,5] all such reductions. Example: one unmatched Add of 10000 and one Less
					// of 3000 give 10000 and 3000.
					sprSchBP_Sheet1.Cells[66, 5].Text = Conversions.ToString(intQuadruplePrevRow);
					sprSchBP_Sheet1.Cells[80, 5].Text = Conversions.ToString(intQuadrupleCurrentRow);
				}
				if (!(dblBPSpeculative == 0d) | !(dblBPSpecified == 0d))
				{
					// For each speculative or specified row, its own "Any other item" additions
					// and section 28 to 44DA deductions, matched by BussSrNo, are added to the
					// addition and deduction cells for that kind.
					for (int intRow = 0, loopTo17 = dtBusinessProfessionDetails.Rows.Count - 1; intRow <= loopTo17; intRow++)
					{
						if (Operators.ConditionalCompareObjectEqual(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"], "Speculation Business", false))
						{
							// The BussSrNo value is joined into the filter without quotes, so it
							// is compared as a number.
							sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString()).ToString()));
							// Additions 3.4(i)(iii)(iv)
							sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString()).ToString()));
							// Deduction 3.4(ii)(iii)(iv)
						}
						else if (Operators.ConditionalCompareObjectEqual(dtBusinessProfessionDetails.Rows[intRow]["BusOrProfNature"], "Specified Business", false))
						{
							sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[109, 5].Value) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString()).ToString()));
							// Additions 3.4(i)(iii)(iv)
							sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBusinessProfessionDetails.Rows[intRow]["SrNo"].ToString()).ToString()));
							// Deduction 3.4(ii)(iii)(iv)

						}
					}
				}
				// Calls the BP sheet's change handler directly, with null sender and arguments,
				// after all BP cells above are set. It is called again after the ICDS sheet is
				// filled.
				sprSchBP_Change(null, null);
			} // dt.rows.count

			string strSelExp = @"SectionName = '37'";
			DataRow[] drSelExp = dtBussAdjDetails.Select(strSelExp, "");
			// Section '37' entries go to OI rows 38 to 46 by exact Description. Each is added to
			// the cell, so several entries with one description are summed.
			foreach (DataRow dr1 in drSelExp)
			{
				string stradjDesc = dr1["Description"].ToString();
				switch (stradjDesc ?? "")
				{
					case "Expenditure of capital nature":
					{
						// a
						sprOI_Sheet1.Cells[38, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[38, 4].Value) + Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Expenditure of personal nature":
					{
						// b
						sprOI_Sheet1.Cells[39, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[39, 4].Value) + Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
					{
						// c
						sprOI_Sheet1.Cells[40, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[40, 4].Value) + Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Expenditure on advertisement in any souvenir etc. published by political party":
					{
						// d
						sprOI_Sheet1.Cells[41, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[41, 4].Value) + Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Expenditure by way of penalty or fine":
					{
						// e
						sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[42, 4].Value) + Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Any other penalty or fine":
					{
						// f
						sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value) + Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
					{
						// g
						sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value) + Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount of any liability of a contingent nature":
					{
						// h
						sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) + Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Any other amount not allowable u/s 37":
					{
						// i
						sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[46, 4].Value) + Conversion.Val(dr1["Amount"].ToString());
						break;
					}
				}
			} // dr1

			string strSelExp1 = @"SectionName = '36'";
			DataRow[] drSelExp1 = dtBussAdjDetails.Select(strSelExp1, "");
			// Section '36' entries go to OI rows 18 to 35. These cells are assigned, not added, so
			// the last entry with a given description wins.
			foreach (DataRow dr1 in drSelExp1)
			{
				string stradjDesc = dr1["Description"].ToString();
				switch (stradjDesc ?? "")
				{
					case "Premium paid for insurance against risk of damage or destruction of stocks or store":
					{
						// a
						sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Premium paid for insurance on the health of employees":
					{
						// B
						sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
					{
						// c
						sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Any amount of interest paid in respect of borrowed capital":
					{
						// d
						sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount of discount on zero coupon bond":
					{
						// e
						sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount of contributions to a reconginsed providend fund":
					{
						// f
						sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount of contributions to an approved superannuation fund":
					{
						// g
						sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount of contribution to a pension scheme referred to in section 80CCD":
					{
						// h
						sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount of contributions to an approved graduity":
					{
						// i
						sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount of contributions to any other fund":
					{
						// j
						sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
					{
						// k
						sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount of bad & doubtful debts":
					{
						// l
						sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Provision for bad & doubtful debts":
					{
						// m
						sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount transfer to any special reserve":
					{
						// n
						sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Expenditure for the purpose of promoting family planning amongst employees":
					{
						// o
						sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
					{
						// p
						sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
					{
						// q
						sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}

					case "Any other disallowance":
					{
						// r
						sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(dr1["Amount"].ToString());
						break;
					}
				}
			} // dr1
			string strSelExp21 = @"SectionName = '40'";
			DataRow[] drSelExp21 = dtBussAdjDetails.Select(strSelExp21, "");
			// Section '40' entries go to OI rows 49 to 57 and are also assigned, so only the last
			// of several entries with a description stays.
			foreach (DataRow dr11 in drSelExp21)
			{
				string stradjDesc = dr11["Description"].ToString();
				switch (stradjDesc ?? "")
				{
					case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
					{
						// a
						sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
					{
						// ia
						sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
					{
						// ib
						sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
					{
						// iii
						sprOI_Sheet1.Cells[52, 4].Value = Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Amount of tax or rate levied on the basis of profits":
					{
						// b
						sprOI_Sheet1.Cells[53, 4].Value = Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Amount paid as wealth tax":
					{
						// ba
						sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
					{
						// d
						sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
					{
						// e
						sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any other disallowance":
					{
						// f
						sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(dr11["Amount"].ToString());
						break;
					}
				}
			} // dr1

			// OI [59,4] copies BP [78,5], which is filled only when business rows exist. Otherwise
			// it reads whatever the cell held before.
			sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value); // Amt disallowable u/s 40 in any preceding PY but allowable during PY
			string strSelExp31 = @"SectionName = '40A'";
			DataRow[] drSelExp31 = dtBussAdjDetails.Select(strSelExp31, "");
			// Section '40A' entries are added into OI rows 61 to 65.
			foreach (DataRow dr11 in drSelExp31)
			{
				string stradjDesc = dr11["Description"].ToString();
				switch (stradjDesc ?? "")
				{
					case "Amount paid to persons specified in section 40A(2)(b)":
					{
						sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
					{
						sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Provision for payment of gradiuty":
					{
						sprOI_Sheet1.Cells[63, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
					{
						sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any other disallowance":
					{
						sprOI_Sheet1.Cells[65, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[65, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}
				}
			} // dr1
			string strSelExp4 = @"SectionName = '43B disallowable'";
			DataRow[] drSelExp4 = dtBussAdjDetails.Select(strSelExp4, "");
			// Disallowable 43B entries are added into OI rows 79 to 87. Two spellings of the
			// fund-contribution description both feed row 80.
			foreach (DataRow dr11 in drSelExp4)
			{
				string stradjDesc = dr11["Description"].ToString();
				switch (stradjDesc ?? "")
				{
					case "Any sum in the nature of tax, duty, cess or fee under any law":
					{
						sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
					{
						sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
					{
						sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable to an employee as bonus or commission for services rendered":
					{
						sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
					{
						sprOI_Sheet1.Cells[82, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
					{
						sprOI_Sheet1.Cells[83, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
					{
						sprOI_Sheet1.Cells[84, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable towards leave encashment":
					{
						sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable to the Indian Railways for the use of railway assets":
					{
						sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
					{
						sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}
				}
			} // 43B disallowable
			string strSelExp5 = @"SectionName = '43B Allowable'";
			DataRow[] drSelExp51 = dtBussAdjDetails.Select(strSelExp5, "");
			// Allowable 43B entries are added into OI rows 68 to 76. Only one spelling of the
			// fund-contribution description is matched here.
			foreach (DataRow dr11 in drSelExp51)
			{
				string stradjDesc = dr11["Description"].ToString();
				switch (stradjDesc ?? "")
				{
					case "Any sum in the nature of tax, duty, cess or fee under any law":
					{
						sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
					{
						sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable to an employee as bonus or commission for services rendered":
					{
						sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
					{
						sprOI_Sheet1.Cells[71, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
					{
						sprOI_Sheet1.Cells[72, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
					{
						sprOI_Sheet1.Cells[73, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable towards leave encashment":
					{
						sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable to the Indian Railways for the use of railway assets":
					{
						sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}

					case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
					{
						sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(dr11["Amount"].ToString());
						break;
					}
				}
			} // 43B allowable
			  // Deduction u/s 10AA
			DataRow[] dr2 = dtBussAdjDetails.Select(@"SectionName in ('10A','10AA')", "");
			// intPrevRow is reused as the next free row of the 10AA grid. The grid grows with the
			// same spare-row rule as the business activity grid.
			intPrevRow = 0;
			int intLoopCounter, loopTo18, loopTo19;
			foreach (DataRow dr1 in dr2)
			{
				if (intPrevRow >= sprSch10AA_Sheet1.RowCount - 1)
					sprSch10AA_Sheet1.RowCount += 1;
				sprSch10AA_Sheet1.Cells[intPrevRow, 0].Value = dr1["Description"].ToString();
				sprSch10AA_Sheet1.Cells[intPrevRow, 1].Value = Conversion.Val(dr1["Amount"].ToString());
				intPrevRow = (short)(intPrevRow + 1);
			}

			TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			// From here dtBussAdjDetails holds ICDS rows. The adjustment details read above are no
			// longer available in this table.
			dtBussAdjDetails.Clear();
			dtBussAdjDetails = Connect.GetTable(TPITRMod1.strsql);
			// Each ICDS row fills description, increase, decrease and net effect. Amounts go
			// through Val, so non-numeric values show as 0.
			for (intLoopCounter = 0, loopTo18 = (short)(dtBussAdjDetails.Rows.Count - 1); intLoopCounter <= loopTo18; intLoopCounter = (short)(intLoopCounter + 1))
			{
				if (intLoopCounter >= sprSchICDS_Sheet1.RowCount - 1)
					sprSchICDS_Sheet1.RowCount += 1;
				sprSchICDS_Sheet1.Cells[intLoopCounter, 0].Text = dtBussAdjDetails.Rows[intLoopCounter]["ICDSDesc"].ToString();
				sprSchICDS_Sheet1.Cells[intLoopCounter, 1].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[intLoopCounter]["ICDSAmtInc"].ToString()));
				sprSchICDS_Sheet1.Cells[intLoopCounter, 2].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[intLoopCounter]["ICDSAmtDec"].ToString()));
				sprSchICDS_Sheet1.Cells[intLoopCounter, 3].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[intLoopCounter]["ICDSNetEffect"].ToString()));
			}
			// Both change handlers run after the ICDS grid is filled, the BP one for the second
			// time in this method.
			sprSchICDS_Change(null, null);
			sprSchBP_Change(null, null);
			TPITRMod1.strsql = "select * from GSTDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			// The table is replaced again, now with GST rows. Each row gives a GSTIN and an amount
			// in the GST grid.
			dtBussAdjDetails = new DataTable();
			dtBussAdjDetails = Connect.GetTable(TPITRMod1.strsql);
			for (intLoopCounter = 0, loopTo19 = (short)(dtBussAdjDetails.Rows.Count - 1); intLoopCounter <= loopTo19; intLoopCounter = (short)(intLoopCounter + 1))
			{
				if (intLoopCounter >= sprGST_Sheet1.RowCount - 1)
					sprGST_Sheet1.RowCount += 1;
				sprGST_Sheet1.Cells[intLoopCounter, 0].Text = dtBussAdjDetails.Rows[intLoopCounter]["GSTINNo"].ToString();
				sprGST_Sheet1.Cells[intLoopCounter, 1].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[intLoopCounter]["GSTAmt"].ToString()));
			}

			TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt1 = new DataTable();
			dt1 = Connect.GetTable(TPITRMod1.strsql);
			// Only the first yes/no detail row is used, and its four values become the text of the
			// four combo boxes. With no rows the combo boxes keep their current text.
			if (dt1.Rows.Count > 0)
			{
				cboIncDclrdUs.Text = dt1.Rows[0]["DeemedSecApp"].ToString();
				cboTotalSalesExcOneCr.Text = dt1.Rows[0]["Exceed1Crore"].ToString();
				cboAgrOFAllAmtsRcvd.Text = dt1.Rows[0]["AgregateReceive"].ToString();
				cboAgrOFAllPayMade.Text = dt1.Rows[0]["AgregateExp"].ToString();
			}

			dt1.Dispose();
		}
		// Schedule BP

	}
}
