/*
 * Checks tax-return inputs and returns warning text for display instead of throwing.
 * ValidateChapVIA compares a deduction amount with a fixed ceiling for each section code and, for
 * some sections, also checks a related income figure; it returns null when it finds nothing.
 * OldITRAfterDateFile walks the rows of a loss carry-forward grid. For each row that has an amount
 * and a filing date, it looks up how that year's return was filed in two return-info tables. If
 * that says nothing, it falls back to CheckRetAfterDueDateFile, which compares the filing date
 * with a due date read from the Master table. Both database reads go through Connect and the
 * shared TPITRMod1.strsql field, which each call overwrites.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public class clsITRValidation
	{
		/// <summary>
		/// dblIncome defaults to 0, so a caller that omits it triggers the income-missing messages
		/// for 80RRB, 80QQB and 80TTA. A section code not listed here, or null, returns null.
		/// </summary>
		public string ValidateChapVIA(string strSec, double dblAmount, double dblIncome = 0.0d)
		{
			string functionReturnValue = null;
			switch (strSec ?? "")
			{
				case "80CCD1B":
				{
					// The test is strictly greater than, so exactly 50000 passes without a
					// message.
					if (dblAmount > 50000.0d)
					{
						functionReturnValue = "For Sec-80CCD1B Maximum limit kept as Rs. 50,000";
					}

					break;
				}

				case "80D":
				{
					if (dblAmount > 60000.0d)
					{
						functionReturnValue = "For Sec-80D Maximum limit kept as Rs. 60000";
					}

					break;
				}

				case "80DD":
				{
					if (dblAmount > 125000.0d)
					{
						functionReturnValue = "For Sec-80DD Maximum limit kept as Rs. 125000";
					}

					break;
				}

				case "80DDB":
				{
					if (dblAmount > 80000.0d)
					{
						functionReturnValue = "For Sec-80DDB Maximum limit kept as Rs. 80000";
					}

					break;
				}

				case "80EE":
				{
					if (dblAmount > 50000.0d)
					{
						functionReturnValue = "For Sec-80EE Maximum limit kept as Rs. 50000";
					}

					break;
				}

				case "80GG":
				{
					if (dblAmount > 60000.0d)
					{
						functionReturnValue = "For Sec-80GG Maximum limit kept as Rs. 60000";
					}

					break;
				}

				case "80U":
				{
					if (dblAmount > 125000.0d)
					{
						functionReturnValue = "For Sec-80U Maximum limit kept as Rs. 125000";
					}

					break;
				}

				case "80RRB":
				{
					if (dblAmount > 300000.0d)
					{
						functionReturnValue = "For Sec-80RRB Maximum limit kept as Rs. 300000 ";
					}

					if (dblIncome == 0.0d)
					{
						functionReturnValue = "Assessee is claiming deduction u/s 80RRB but 'Income from Other sources' is not disclosed.";
					}

					break;
				}

				case "80QQB":
				{
					if (dblAmount > 300000.0d)
					{
						functionReturnValue = "For Sec-80QQB Maximum limit kept as Rs. 300000";
					}

					if (dblIncome == 0.0d)
					{
						// Concatenating onto null yields just this text when the limit was not
						// exceeded. With amount 350000 and income 0, both messages run together
						// with no separator.
						functionReturnValue = functionReturnValue + "Assessee is claiming deduction u/s 80QQB but 'Income from Other sources' is not disclosed.";
					}

					break;
				}

				case "80CCG":
				{
					if (dblAmount > 25000.0d)
					{
						functionReturnValue = "For Sec-80CCG Maximum limit kept as Rs. 25000 ";
					}

					// Here income is an upper bound rather than a presence check: income of
					// 1300000 adds this message.
					if (dblIncome > 1200000.0d)
					{
						functionReturnValue = functionReturnValue + "Deduction u/s 80CCG is claimed by the assessee whose Gross total income is more than Rs. 12 lakhs. ";
					}

					break;
				}

				case "80TTA":
				{
					if (dblAmount > 10000.0d)
					{
						functionReturnValue = "For Sec-80TTA Maximum limit kept as Rs.10000";
					}

					if (dblIncome == 0.0d)
					{
						functionReturnValue = functionReturnValue + "Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources. ";
					}

					break;
				}
			}

			return functionReturnValue;
		}

		// To Check Return after Due Date File
		public bool CheckRetAfterDueDateFile(string strAY, string strRetFileDate)
		{
			// Single quotes in the assessment year are doubled so the SQL literal stays intact.
			TPITRMod1.strsql = "select col2 from Master where Description='DueDate' and col1='" + (strAY ?? "").Replace("'", "''") + "'";
			string strDueDate = Connect.Getsqlvalue(TPITRMod1.strsql, null);
			// Conversions.ToDate throws if either string is not a valid date. The result is true
			// only when the filing date is strictly later, so filing on the due date itself
			// returns false.
			if (DateTime.Compare(Conversions.ToDate(strRetFileDate), Conversions.ToDate(strDueDate)) > 0)
			{
				return true;
			}
			else
			{
				return false;
			}
		}

		// To Check Return after Due Date File
		public string OldITRAfterDateFile(string strITR, ref SheetView sprSpread, short intR)
		{
			string functionReturnValue = null;
			// UNION merges the rows for the current assessee from both tables and drops
			// duplicates. The assessee number comes from shared module state.
			TPITRMod1.strsql = "SELECT AY, RetFileSec FROM ReturnInfo25 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " UNION SELECT AY, RetFileSec FROM ReturnInfo WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString();
			var dtRetInfo = Connect.GetTable(TPITRMod1.strsql);

			string strOldITR = "";
			// The loop bound is inclusive, so intR = 4 processes five rows, 0 through 4.
			for (int i = 0, loopTo = intR; i <= loopTo; i++)
			{
				// For ITR "2", amounts are in columns 3–5; for every other value they are in
				// columns 5–9. Column 0 holds the assessment year and column 1 the filing date.
				switch (strITR ?? "")
				{
					case "2":
					{
						// The non-short-circuit | and & evaluate every operand. A row qualifies
						// when any amount is positive and column 1 parses as a date.
						if ((Conversion.Val(sprSpread.Cells[i, 3].Value) > 0.0d | Conversion.Val(sprSpread.Cells[i, 4].Value) > 0.0d | Conversion.Val(sprSpread.Cells[i, 5].Value) > 0.0d) & Information.IsDate(sprSpread.Cells[i, 1].Text))
						{
							string strRetFile = "";
							if (dtRetInfo.Rows.Count > 0)
							{
								var Rows = dtRetInfo.Select("AY='" + Strings.Trim(sprSpread.Cells[i, 0].Text).Replace("'", "''") + "'");
								if (Rows.Length > 0)
								{
									// If several records match, strRetFile keeps the outcome of
									// the last one. Each 139(4) record adds its own message, so
									// duplicate records repeat it.
									foreach (var drex in Rows)
									{
										// TO Check Return Filed u/s 139(1) or 139(4)
										if (drex["RetFileSec"].ToString().Contains("139(1)"))
										{
											strRetFile = "T";
										}
										// 'Return File after Due Date
										else if (drex["RetFileSec"].ToString().Contains("139(4)"))
										{
											strRetFile = "F";
											strOldITR = strOldITR + " * Schedule CFL: AY." + sprSpread.Cells[i, 0].Text + " Return File after due date so Business Loss can not be set-off in Current AY. Row " + (i + 1) + "\r\n";
										}
									}
								}
							}

							// The due-date check runs only when no matching record mentioned
							// 139(1) or 139(4). It then produces a softer warning that the user
							// may skip. Row numbers in messages are 1-based (i + 1).
							if (Operators.CompareString(strRetFile, "", false) == 0)
							{
								if (CheckRetAfterDueDateFile(Strings.Trim(sprSpread.Cells[i, 0].Text), Strings.Trim(sprSpread.Cells[i, 1].Text)))
								{
									strOldITR = strOldITR + " * Schedule CFL: Warning -  If AY." + sprSpread.Cells[i, 0].Text + " Return File after due date then Losses can not be set-off in Current AY. Row " + (i + 1) + ". If you are sure to filed Previous Return Within due date then skip this Message.\r\n";
								}
							}
						}

						break;
					}

					default:
					{
						// Same logic as the ITR "2" case, checking the five amount columns 5–9
						// instead of three.
						if ((Conversion.Val(sprSpread.Cells[i, 5].Value) > 0.0d | Conversion.Val(sprSpread.Cells[i, 6].Value) > 0.0d | Conversion.Val(sprSpread.Cells[i, 7].Value) > 0.0d | Conversion.Val(sprSpread.Cells[i, 8].Value) > 0.0d | Conversion.Val(sprSpread.Cells[i, 9].Value) > 0.0d) & Information.IsDate(sprSpread.Cells[i, 1].Text))
						{
							string strRetFile = "";
							if (dtRetInfo.Rows.Count > 0)
							{
								var Rows = dtRetInfo.Select("AY='" + Strings.Trim(sprSpread.Cells[i, 0].Text).Replace("'", "''") + "'");
								if (Rows.Length > 0)
								{
									foreach (var drex in Rows)
									{
										// TO Check Return Filed u/s 139(1) or 139(4)
										if (drex["RetFileSec"].ToString().Contains("139(1)"))
										{
											strRetFile = "T";
										}
										// 'Return File after Due Date
										else if (drex["RetFileSec"].ToString().Contains("139(4)"))
										{
											strRetFile = "F";
											strOldITR = strOldITR + " * Schedule CFL: AY." + sprSpread.Cells[i, 0].Text + " Return File after due date so Business Loss can not be set-off in Current AY. Row " + (i + 1) + "\r\n";
										}
									}
								}
							}

							if (Operators.CompareString(strRetFile, "", false) == 0)
							{
								if (CheckRetAfterDueDateFile(Strings.Trim(sprSpread.Cells[i, 0].Text), Strings.Trim(sprSpread.Cells[i, 1].Text)))
								{
									strOldITR = strOldITR + " * Schedule CFL: Warning -  If AY." + sprSpread.Cells[i, 0].Text + " Return File after due date then Losses can not be set-off in Current AY. Row " + (i + 1) + ". If you are sure to filed Previous Return Within due date then skip this Message.\r\n";
								}
							}
						}

						break;
					}
				}
			}

			// An empty string, not null, is returned when no row produced a message.
			functionReturnValue = strOldITR;

			return functionReturnValue;
		}
	}
}
