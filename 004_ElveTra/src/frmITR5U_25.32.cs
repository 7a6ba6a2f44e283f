/*
 * Loads one assessee's tax payments for the current assessment year and copies them into four
 * spreadsheet grids. Advance and self-assessment payments from three tables go into the
 * advance-tax grid. TDS/TCS rows from TDSDetails are split among a TCS grid, a 16A grid and a 26QB
 * grid. Every query is built from TPITRMod1.intAssesseeNo and TPITRMod1.strAY, stored in the
 * shared TPITRMod1.strsql and read through Connect.GetTable. After each group of grids is filled,
 * that grid's Change handler is called directly with a placeholder sender and cell (0,0).
 */
#pragma warning disable IDE0006, IDE1006, CS0108, IDE0059, CS0168, CS8981
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_25 : global::System.Windows.Forms.Form
	{
		/// <summary>
		/// Doubles every backslash and single quote, and treats null as empty. For example, 2023-24
		/// is unchanged, and O'Neil\x becomes O''Neil\\x. Each query below places the result
		/// between single quotes.
		/// </summary>
		private static string QuoteSqlLiteral(string value)
		{
			return (value ?? "").Replace("\\", "\\\\").Replace("'", "''");
		}

		private void FillScheduleTDS()
		{
			// Each grid has its own write cursor. A cursor moves only when a row is written into
			// its grid, so a skipped source row leaves no gap in that grid.
			int tcsRow = 0;
			int tds16ARow = 0;
			int tds26QBRow = 0;
			int advanceRow = 0;
			// The assessee number is an int placed without quotes, and only the year string goes
			// through QuoteSqlLiteral.
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + QuoteSqlLiteral(TPITRMod1.strAY) + "'";
			System.Data.DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
			int i;
			// An empty table gives -1 here, so the loop body never runs.
			int lastAdvance = checked(dataTable.Rows.Count - 1);
			for (i = 0; i <= lastAdvance; i = checked(i + 1))
			{
				// The grid grows before the amount test below. A skipped row can therefore leave
				// one empty row at the end, and the next written row reuses it.
				if (advanceRow >= sprAdvanceTax_Sheet1.RowCount)
				{
					sprAdvanceTax_Sheet1.RowCount = checked(sprAdvanceTax_Sheet1.RowCount + 1);
				}
				// Conversion.Val reads the leading number of the text, and blank or non-numeric
				// text gives 0. Only challans with a positive amount are listed; for example, "0"
				// or "" is skipped and "1500.00" is written as 1500.
				if (Conversion.Val(dataTable.Rows[i]["ChallanAmount"].ToString()) > (double)0)
				{
					sprAdvanceTax_Sheet1.Cells[advanceRow, 0].Text = "Advance Tax";
					sprAdvanceTax_Sheet1.Cells[advanceRow, 1].Text = dataTable.Rows[i]["BSRCode"].ToString();
					sprAdvanceTax_Sheet1.Cells[advanceRow, 2].Text = dataTable.Rows[i]["ChallanDate"].ToString();
					sprAdvanceTax_Sheet1.Cells[advanceRow, 3].Text = dataTable.Rows[i]["ChallanNo"].ToString();
					// The amount is stored as a numeric Value, while the other columns are set as
					// Text.
					sprAdvanceTax_Sheet1.Cells[advanceRow, 4].Value = Conversion.Val(dataTable.Rows[i]["ChallanAmount"].ToString());
					advanceRow = checked(advanceRow + 1);
				}
			}
			// These rows are appended after the advance-tax rows, because advanceRow is not reset.
			// They are labelled "SA Tax" and have no amount filter. DateOfPayment and ChallanSrNo
			// fill the same date and challan columns.
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + QuoteSqlLiteral(TPITRMod1.strAY) + "' ;";
			dataTable = new System.Data.DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastTaxPaid = checked(dataTable.Rows.Count - 1);
			for (i = 0; i <= lastTaxPaid; i = checked(i + 1))
			{
				if (advanceRow >= sprAdvanceTax_Sheet1.RowCount)
				{
					sprAdvanceTax_Sheet1.RowCount = checked(sprAdvanceTax_Sheet1.RowCount + 1);
				}
				sprAdvanceTax_Sheet1.Cells[advanceRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[advanceRow, 1].Text = dataTable.Rows[i]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[advanceRow, 2].Text = dataTable.Rows[i]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[advanceRow, 3].Text = dataTable.Rows[i]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[advanceRow, 4].Value = Conversion.Val(dataTable.Rows[i]["Amount"].ToString());
				advanceRow = checked(advanceRow + 1);
			}
			// SATax rows use the same column mapping and label as the previous table and are
			// appended after them.
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + QuoteSqlLiteral(TPITRMod1.strAY) + "'";
			dataTable = new System.Data.DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastSelfAssessment = checked(dataTable.Rows.Count - 1);
			for (i = 0; i <= lastSelfAssessment; i = checked(i + 1))
			{
				if (advanceRow >= sprAdvanceTax_Sheet1.RowCount)
				{
					sprAdvanceTax_Sheet1.RowCount = checked(sprAdvanceTax_Sheet1.RowCount + 1);
				}
				sprAdvanceTax_Sheet1.Cells[advanceRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[advanceRow, 1].Text = dataTable.Rows[i]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[advanceRow, 2].Text = dataTable.Rows[i]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[advanceRow, 3].Text = dataTable.Rows[i]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[advanceRow, 4].Value = Conversion.Val(dataTable.Rows[i]["Amount"].ToString());
				advanceRow = checked(advanceRow + 1);
			}
			// Runs once, after all three payment sources are written. The sender is a fresh object
			// rather than the grid, and the event names cell (0,0) of a new SpreadView over
			// sprAdvanceTax.
			sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
			// Each TDSDetails row is written to exactly one of the TCS, 26QB or 16A grids, chosen
			// by the tests below.
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + QuoteSqlLiteral(TPITRMod1.strAY) + "'";
			dataTable = new System.Data.DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				int lastTds = checked(dataTable.Rows.Count - 1);
				for (i = 0; i <= lastTds; i = checked(i + 1))
				{
					// All three grids are checked for growth on every row, though only one
					// receives it. Each grid grows only when its cursor reaches its row count, so
					// it gains at most one spare row.
					if (tds26QBRow >= sprTDS26QB_Sheet1.RowCount)
					{
						sprTDS26QB_Sheet1.RowCount = checked(sprTDS26QB_Sheet1.RowCount + 1);
					}
					if (tds16ARow >= sprTDS16A_Sheet1.RowCount)
					{
						sprTDS16A_Sheet1.RowCount = checked(sprTDS16A_Sheet1.RowCount + 1);
					}
					if (tcsRow >= sprTCS_Sheet1.RowCount)
					{
						sprTCS_Sheet1.RowCount = checked(sprTCS_Sheet1.RowCount + 1);
					}
					// CompareString with false is a case-sensitive binary comparison. Only the
					// exact text "TCS" comes here; "tcs", "TDS" or anything else goes to the TDS
					// routing.
					if (Operators.CompareString(dataTable.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						// A non-blank TDSFor after trimming means another person's entry: their
						// PAN goes in column 2 and the tax in column 6. A blank TDSFor is the
						// assessee's own entry: the tax goes in column 5, with spouse details in
						// columns 8 and 9.
						if (Operators.CompareString(Strings.Trim(dataTable.Rows[i]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTCS_Sheet1.Cells[tcsRow, 0].Text = "O - Other Person";
							sprTCS_Sheet1.Cells[tcsRow, 1].Text = dataTable.Rows[i]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[tcsRow, 2].Text = dataTable.Rows[i]["OthPAN"].ToString();
							// Numbers pass through Val and back to text. For example, "2500.50"
							// becomes "2500.5", and blank text becomes "0".
							sprTCS_Sheet1.Cells[tcsRow, 6].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 7].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountCarryfd"].ToString()));
						}
						else
						{
							sprTCS_Sheet1.Cells[tcsRow, 0].Text = "S - Self";
							sprTCS_Sheet1.Cells[tcsRow, 1].Text = dataTable.Rows[i]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[tcsRow, 5].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 7].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountClaimed"].ToString()));
							// SpouseAmount and SpousePAN are copied as raw text, without Val.
							sprTCS_Sheet1.Cells[tcsRow, 8].Text = dataTable.Rows[i]["SpouseAmount"].ToString();
							sprTCS_Sheet1.Cells[tcsRow, 9].Text = dataTable.Rows[i]["SpousePAN"].ToString();
							sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountCarryfd"].ToString()));
						}
						// The brought-forward year and amount are written only for a positive
						// amount. Because DeductedYear also goes through Val, "2022-23" is shown
						// as "2022".
						if (Conversion.Val(dataTable.Rows[i]["AmountBroughtfd"].ToString()) > (double)0)
						{
							sprTCS_Sheet1.Cells[tcsRow, 3].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["DeductedYear"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 4].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountBroughtfd"].ToString()));
						}
						tcsRow = checked(tcsRow + 1);
					}
					else
					{
						// Both values are read once per row. They drive the grid choice, the
						// section code and the income-head code below.
						string description = dataTable.Rows[i]["Description"].ToString();
						string section = dataTable.Rows[i]["Section"].ToString();
						// The non-short-circuit | evaluates all three tests, so CheckPAN runs for
						// every row. A row goes to 26QB if its description is one of the two exact
						// strings, or if CheckPAN rejects its DeductorTAN. Otherwise it goes to
						// 16A.
						if (Operators.CompareString(description, "Rent Paid by Ind/HUF u/s 194IB", false) == 0 | Operators.CompareString(description, "Sales of Immovable Property u/s 194IA", false) == 0 | !TPITRMod1.CheckPAN(dataTable.Rows[i]["DeductorTAN"].ToString()))
						{
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 3].Text = dataTable.Rows[i]["DeductorTAN"].ToString();
							// This branch requires the amount to be greater than 0, while the 16A
							// branch requires only non-zero. A negative brought-forward amount is
							// therefore shown only in 16A.
							if (Conversion.Val(dataTable.Rows[i]["AmountBroughtfd"].ToString()) > (double)0)
							{
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 5].Text = dataTable.Rows[i]["DeductedYear"].ToString();
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 6].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountBroughtfd"].ToString()));
							}
							// The section code is the trimmed text before the first en dash, or
							// else before the first hyphen. For example, "194J – Fees" gives
							// "194J", "194C - Contractors" gives "194C", and text without a dash
							// is trimmed whole.
							if (section.Contains("–"))
							{
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 17].Text = section.Split(new char[]
								{
									'–'
								})[0].Trim();
							}
							else if (section.Contains("-"))
							{
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 17].Text = section.Split(new char[]
								{
									'-'
								})[0].Trim();
							}
							else
							{
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 17].Text = section.Trim();
							}
							// For another PAN, AmountClaimed fills both columns 9 and 10, and
							// OthIncome fills column 8. For self, TaxDeducted goes in column 7
							// instead.
							if (Operators.CompareString(Strings.Trim(dataTable.Rows[i]["TDSFor"].ToString()), "", false) != 0)
							{
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 0].Text = "O - Other PAN";
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 1].Text = dataTable.Rows[i]["OthPAN"].ToString();
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 10].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountClaimed"].ToString()));
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 9].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountClaimed"].ToString()));
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 8].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()));
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountPaid"].ToString()));
								// The description is trimmed before matching here. A description
								// that matches no case writes nothing to column 15.
								switch (Strings.Trim(description))
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "HP";
										break;
									case "from Business / Profession":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "BP";
										break;
									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "CG";
										break;
									case "from Other Sources":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "OS";
										break;
									case "from Exempt Income":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "EI";
										break;
								}
								// AmountCarryfd is copied as raw text here, not through Val.
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 16].Text = dataTable.Rows[i]["AmountCarryfd"].ToString();
							}
							else
							{
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 0].Text = "S - Self";
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 7].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["TaxDeducted"].ToString()));
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 10].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountClaimed"].ToString()));
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountPaid"].ToString()));
								switch (Strings.Trim(description))
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "HP";
										break;
									case "from Business / Profession":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "BP";
										break;
									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "CG";
										break;
									case "from Other Sources":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "OS";
										break;
									case "from Exempt Income":
										sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "EI";
										break;
								}
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 16].Text = dataTable.Rows[i]["AmountCarryfd"].ToString();
							}
							tds26QBRow = checked(tds26QBRow + 1);
						}
						else
						{
							// The 16A layout sits one column left of 26QB for most fields.
							// Brought-forward data is in columns 4–5, the section in 16, the head
							// code in 14 and the carry-forward in 15; the TAN stays in column 3.
							sprTDS16A_Sheet1.Cells[tds16ARow, 3].Text = dataTable.Rows[i]["DeductorTAN"].ToString();
							if (Conversion.Val(dataTable.Rows[i]["AmountBroughtfd"].ToString()) != (double)0)
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 4].Text = dataTable.Rows[i]["DeductedYear"].ToString();
								sprTDS16A_Sheet1.Cells[tds16ARow, 5].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountBroughtfd"].ToString()));
							}
							if (section.Contains("–"))
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 16].Text = section.Split(new char[]
								{
									'–'
								})[0].Trim();
							}
							else if (section.Contains("-"))
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 16].Text = section.Split(new char[]
								{
									'-'
								})[0].Trim();
							}
							else
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 16].Text = section.Trim();
							}
							if (Operators.CompareString(Strings.Trim(dataTable.Rows[i]["TDSFor"].ToString()), "", false) != 0)
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 0].Text = "O - Other PAN";
								sprTDS16A_Sheet1.Cells[tds16ARow, 1].Text = dataTable.Rows[i]["OthPAN"].ToString();
								sprTDS16A_Sheet1.Cells[tds16ARow, 9].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountClaimed"].ToString()));
								sprTDS16A_Sheet1.Cells[tds16ARow, 8].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountClaimed"].ToString()));
								sprTDS16A_Sheet1.Cells[tds16ARow, 7].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["OthIncome"].ToString()));
								// For another PAN, OthPAN is written to both column 1 and column
								// 12.
								sprTDS16A_Sheet1.Cells[tds16ARow, 12].Text = dataTable.Rows[i]["OthPAN"].ToString();
								sprTDS16A_Sheet1.Cells[tds16ARow, 13].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountPaid"].ToString()));
								// Unlike the 26QB switch, this one matches the untrimmed
								// description. A description with surrounding spaces therefore
								// gets no head code. This switch also maps "TDS Deducted u/s 194N"
								// to "NA".
								switch (description)
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "HP";
										break;
									case "from Business / Profession":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "BP";
										break;
									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "CG";
										break;
									case "from Other Sources":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "OS";
										break;
									case "from Exempt Income":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "EI";
										break;
									case "TDS Deducted u/s 194N":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "NA";
										break;
								}
								sprTDS16A_Sheet1.Cells[tds16ARow, 15].Text = dataTable.Rows[i]["AmountCarryfd"].ToString();
							}
							else
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 0].Text = "S - Self";
								sprTDS16A_Sheet1.Cells[tds16ARow, 6].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["TaxDeducted"].ToString()));
								sprTDS16A_Sheet1.Cells[tds16ARow, 9].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountClaimed"].ToString()));
								sprTDS16A_Sheet1.Cells[tds16ARow, 13].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["AmountPaid"].ToString()));
								// As above, the untrimmed description is matched, and 194N rows
								// are marked "NA".
								switch (description)
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "HP";
										break;
									case "from Business / Profession":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "BP";
										break;
									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "CG";
										break;
									case "from Other Sources":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "OS";
										break;
									case "from Exempt Income":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "EI";
										break;
									case "TDS Deducted u/s 194N":
										sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "NA";
										break;
								}
								sprTDS16A_Sheet1.Cells[tds16ARow, 15].Text = dataTable.Rows[i]["AmountCarryfd"].ToString();
							}
							tds16ARow = checked(tds16ARow + 1);
						}
					}
				}
			}
			// Only the TDSDetails table is disposed here; the earlier tables were replaced by
			// reassignment without a Dispose call.
			dataTable.Dispose();
			// Runs after every TDS/TCS row is written. The handlers are called in the order 26QB,
			// 16A, then TCS, each with a fresh SpreadView at cell (0,0).
			sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
			sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
		}
	}
}
