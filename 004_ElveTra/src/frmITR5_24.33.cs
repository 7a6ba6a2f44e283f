/*
 * Loads a taxpayer's tax-payment and tax-deduction records for the current assessee and assessment
 * year into four spreadsheet grids on the form. First, rows from AdvTaxDetails,
 * TaxPaidbeforeSelfAssessment and SATax go one after another into sprAdvanceTax, all using one row
 * cursor. Then each TDSDetails record goes to exactly one of the sprTCS, sprTDS26QB or sprTDS16A
 * grids. After each group is loaded, the matching grid's Change handler is called directly, so
 * whatever the handler works out from the grid runs against the new rows. TPITRMod1.intAssesseeNo
 * and TPITRMod1.strAY must be set before the call, and TPITRMod1.strsql is overwritten along the
 * way.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using mshtml;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra;

public partial class frmITR5_24 : Form
{
	/// <summary>
	/// Rows are only ever written or added. RowCount is never reduced and cells are never cleared,
	/// so any row this method does not rewrite keeps its earlier contents.
	/// </summary>
	private void FillScheduleTDS()
	{
		// Each of the three deduction grids has its own next-row cursor, so a record sent to one
		// grid does not move the others forward.
		int tds16ARow = 0;
		int tcsRow = 0;
		int tds26QBRow = 0;
		TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
		DataTable table = Connect.GetTable(TPITRMod1.strsql);
		int advTaxRow = 0;
		// An empty result gives -1 here, so the loop body does not run and no rows are added.
		int lastAdvTax = checked(table.Rows.Count - 1);
		for (int i = 0; i <= lastAdvTax; i = checked(i + 1))
		{
			// The grid grows by one row when the cursor reaches RowCount. This check runs before
			// the amount test, so a skipped record can still add a row. For example, with RowCount
			// 1 and amounts [100, 0], the first record fills row 0; the second raises RowCount to
			// 2 but writes nothing.
			if (advTaxRow >= sprAdvanceTax_Sheet1.RowCount)
			{
				sprAdvanceTax_Sheet1.RowCount = checked(sprAdvanceTax_Sheet1.RowCount + 1);
			}
			// Conversion.Val reads only the leading number and gives 0 for text that is not a
			// number. So only positive challan amounts are listed, and the cursor advances only
			// when a row is written.
			if (Conversion.Val(table.Rows[i]["ChallanAmount"].ToString()) > 0.0)
			{
				sprAdvanceTax_Sheet1.Cells[advTaxRow, 0].Text = "Advance Tax";
				sprAdvanceTax_Sheet1.Cells[advTaxRow, 1].Text = table.Rows[i]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[advTaxRow, 2].Text = table.Rows[i]["ChallanDate"].ToString();
				sprAdvanceTax_Sheet1.Cells[advTaxRow, 3].Text = table.Rows[i]["ChallanNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[advTaxRow, 4].Value = Conversion.Val(table.Rows[i]["ChallanAmount"].ToString());
				advTaxRow = checked(advTaxRow + 1);
			}
		}
		// These records are appended below the advance-tax rows through the same cursor and
		// labelled "SA Tax". There is no amount filter here, so zero amounts are listed too.
		TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' ;";
		table = new DataTable();
		table = Connect.GetTable(TPITRMod1.strsql);
		int lastTaxPaid = checked(table.Rows.Count - 1);
		for (int i = 0; i <= lastTaxPaid; i = checked(i + 1))
		{
			if (advTaxRow >= sprAdvanceTax_Sheet1.RowCount)
			{
				sprAdvanceTax_Sheet1.RowCount = checked(sprAdvanceTax_Sheet1.RowCount + 1);
			}
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 0].Text = "SA Tax";
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 1].Text = table.Rows[i]["BSRCode"].ToString();
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 2].Text = table.Rows[i]["DateOfPayment"].ToString();
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 3].Text = table.Rows[i]["ChallanSrNo"].ToString();
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 4].Value = Conversion.Val(table.Rows[i]["Amount"].ToString());
			advTaxRow = checked(advTaxRow + 1);
		}
		// SATax rows use the same column layout and label as the previous source and are appended
		// after it.
		TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
		table = new DataTable();
		table = Connect.GetTable(TPITRMod1.strsql);
		int lastSATax = checked(table.Rows.Count - 1);
		for (int i = 0; i <= lastSATax; i = checked(i + 1))
		{
			if (advTaxRow >= sprAdvanceTax_Sheet1.RowCount)
			{
				sprAdvanceTax_Sheet1.RowCount = checked(sprAdvanceTax_Sheet1.RowCount + 1);
			}
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 0].Text = "SA Tax";
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 1].Text = table.Rows[i]["BSRCode"].ToString();
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 2].Text = table.Rows[i]["DateOfPayment"].ToString();
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 3].Text = table.Rows[i]["ChallanSrNo"].ToString();
			sprAdvanceTax_Sheet1.Cells[advTaxRow, 4].Value = Conversion.Val(table.Rows[i]["Amount"].ToString());
			advTaxRow = checked(advTaxRow + 1);
		}
		// The handler is invoked by hand with a new object as sender and event arguments pointing
		// at row 0, column 0. It runs once, after all three payment sources are in the grid.
		sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
		TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
		table = new DataTable();
		table = Connect.GetTable(TPITRMod1.strsql);
		// With no deduction records the loop is skipped, but the three Change handlers at the end
		// still run.
		if (table.Rows.Count > 0)
		{
			int lastTDS = checked(table.Rows.Count - 1);
			for (int i = 0; i <= lastTDS; i = checked(i + 1))
			{
				// All three deduction grids get room at their cursors before the record's
				// destination is known. A grid can therefore gain a row that stays empty. For
				// example, a TCS record arriving when the 16A cursor equals its RowCount still
				// adds a 16A row.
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
				// TextCompare false makes this a case-sensitive, exact comparison. Only the value
				// "TCS" routes a record here.
				if (Operators.CompareString(table.Rows[i]["TDSTCS"].ToString(), "TCS", TextCompare: false) == 0)
				{
					// A non-blank TDSFor marks the deduction as belonging to another person. Its
					// tax goes in column 6 and the OthPAN value in column 2. The self case instead
					// puts the tax in column 5 and fills the spouse columns 8 and 9.
					if (Operators.CompareString(Strings.Trim(table.Rows[i]["TDSFor"].ToString()), "", TextCompare: false) != 0)
					{
						sprTCS_Sheet1.Cells[tcsRow, 0].Text = "O - Other Person";
						sprTCS_Sheet1.Cells[tcsRow, 1].Text = table.Rows[i]["DeductorTAN"].ToString();
						sprTCS_Sheet1.Cells[tcsRow, 2].Text = table.Rows[i]["OthPAN"].ToString();
						sprTCS_Sheet1.Cells[tcsRow, 6].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["TaxDeducted"].ToString()));
						sprTCS_Sheet1.Cells[tcsRow, 7].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountClaimed"].ToString()));
						sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountCarryfd"].ToString()));
					}
					else
					{
						sprTCS_Sheet1.Cells[tcsRow, 0].Text = "S - Self";
						sprTCS_Sheet1.Cells[tcsRow, 1].Text = table.Rows[i]["DeductorTAN"].ToString();
						sprTCS_Sheet1.Cells[tcsRow, 5].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["TaxDeducted"].ToString()));
						sprTCS_Sheet1.Cells[tcsRow, 7].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountClaimed"].ToString()));
						sprTCS_Sheet1.Cells[tcsRow, 8].Text = table.Rows[i]["SpouseAmount"].ToString();
						sprTCS_Sheet1.Cells[tcsRow, 9].Text = table.Rows[i]["SpousePAN"].ToString();
						sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountCarryfd"].ToString()));
					}
					// The deducted year and brought-forward amount are filled only when the
					// brought-forward amount is positive.
					if (Conversion.Val(table.Rows[i]["AmountBroughtfd"].ToString()) > 0.0)
					{
						sprTCS_Sheet1.Cells[tcsRow, 3].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["DeductedYear"].ToString()));
						sprTCS_Sheet1.Cells[tcsRow, 4].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountBroughtfd"].ToString()));
					}
					tcsRow = checked(tcsRow + 1);
					// Skips the 26QB and 16A handling, so each record appears in exactly one grid.
					continue;
				}
				// A record goes to the 26QB grid if its description is exactly one of these two
				// texts, or if TPITRMod1.CheckPAN returns false for its DeductorTAN value. Every
				// other non-TCS record falls through to the 16A grid.
				if (Operators.CompareString(table.Rows[i]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", TextCompare: false) == 0 || Operators.CompareString(table.Rows[i]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", TextCompare: false) == 0 || !TPITRMod1.CheckPAN(table.Rows[i]["DeductorTAN"].ToString()))
				{
					sprTDS26QB_Sheet1.Cells[tds26QBRow, 3].Text = table.Rows[i]["DeductorTAN"].ToString();
					// As with TCS, the brought-forward columns 5 and 6 are set only for a positive
					// amount.
					if (Conversion.Val(table.Rows[i]["AmountBroughtfd"].ToString()) > 0.0)
					{
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 5].Text = table.Rows[i]["DeductedYear"].ToString();
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 6].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountBroughtfd"].ToString()));
					}
					if (Operators.CompareString(Strings.Trim(table.Rows[i]["TDSFor"].ToString()), "", TextCompare: false) != 0)
					{
						// For another PAN, AmountClaimed is written to both columns 9 and 10, and
						// OthIncome to column 8.
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 0].Text = "O - Other PAN";
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 1].Text = table.Rows[i]["OthPAN"].ToString();
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 10].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountClaimed"].ToString()));
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 9].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountClaimed"].ToString()));
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 8].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountPaid"].ToString()));
						string description = table.Rows[i]["Description"].ToString();
						// The description picks an income-head code for column 15: "HP" for house
						// property or 194IB rent, "BP" for business, "CG" for capital gain or
						// 194IA sales, "OS" for other sources and "EI" for exempt income. Any
						// other description leaves the cell as it was.
						switch (description)
						{
						case "from House Property":
						case "Rent Paid by Ind/HUF u/s 194IB":
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "HP";
							break;
						case "from Business / Profession":
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "BP";
							break;
						default:
						{
							if (!(Operators.CompareString(description, "from Capital Gain", TextCompare: false) == 0 || Operators.CompareString(description, "Sales of Immovable Property u/s 194IA", TextCompare: false) == 0))
							{
								if (Operators.CompareString(description, "from Other Sources", TextCompare: false) == 0)
								{
									sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "OS";
								}
								else if (Operators.CompareString(description, "from Exempt Income", TextCompare: false) == 0)
								{
									sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "EI";
								}
							}
							else
							{
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "CG";
							}
							break;
						}
						}
						// The carried-forward amount is copied as raw text rather than passed
						// through Conversion.Val like the other amounts, so a null or non-numeric
						// value shows as it is stored.
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 16].Text = table.Rows[i]["AmountCarryfd"].ToString();
					}
					else
					{
						// A self record fills columns 7, 10 and 14 plus the head code. It leaves
						// columns 1, 8 and 9 unwritten.
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 0].Text = "S - Self";
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 7].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["TaxDeducted"].ToString()));
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 10].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountClaimed"].ToString()));
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountPaid"].ToString()));
						string description = table.Rows[i]["Description"].ToString();
						switch (description)
						{
						case "from House Property":
						case "Rent Paid by Ind/HUF u/s 194IB":
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "HP";
							break;
						case "from Business / Profession":
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "BP";
							break;
						default:
						{
							if (!(Operators.CompareString(description, "from Capital Gain", TextCompare: false) == 0 || Operators.CompareString(description, "Sales of Immovable Property u/s 194IA", TextCompare: false) == 0))
							{
								if (Operators.CompareString(description, "from Other Sources", TextCompare: false) == 0)
								{
									sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "OS";
								}
								else if (Operators.CompareString(description, "from Exempt Income", TextCompare: false) == 0)
								{
									sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "EI";
								}
							}
							else
							{
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "CG";
							}
							break;
						}
						}
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 16].Text = table.Rows[i]["AmountCarryfd"].ToString();
					}
					tds26QBRow = checked(tds26QBRow + 1);
					continue;
				}
				// The 16A layout sits one column to the left of the 26QB layout from column 4
				// onward: the brought-forward year and amount are in columns 4 and 5, and the head
				// code is in column 14.
				sprTDS16A_Sheet1.Cells[tds16ARow, 3].Text = table.Rows[i]["DeductorTAN"].ToString();
				// Here any non-zero brought-forward amount is shown, negatives included, while the
				// TCS and 26QB grids require a positive one.
				if (Conversion.Val(table.Rows[i]["AmountBroughtfd"].ToString()) != 0.0)
				{
					sprTDS16A_Sheet1.Cells[tds16ARow, 4].Text = table.Rows[i]["DeductedYear"].ToString();
					sprTDS16A_Sheet1.Cells[tds16ARow, 5].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountBroughtfd"].ToString()));
				}
				if (Operators.CompareString(Strings.Trim(table.Rows[i]["TDSFor"].ToString()), "", TextCompare: false) != 0)
				{
					sprTDS16A_Sheet1.Cells[tds16ARow, 0].Text = "O - Other PAN";
					sprTDS16A_Sheet1.Cells[tds16ARow, 1].Text = table.Rows[i]["OthPAN"].ToString();
					sprTDS16A_Sheet1.Cells[tds16ARow, 9].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountClaimed"].ToString()));
					sprTDS16A_Sheet1.Cells[tds16ARow, 8].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountClaimed"].ToString()));
					sprTDS16A_Sheet1.Cells[tds16ARow, 7].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["OthIncome"].ToString()));
					// The OthPAN value is written to column 1 and again to column 12.
					sprTDS16A_Sheet1.Cells[tds16ARow, 12].Text = table.Rows[i]["OthPAN"].ToString();
					sprTDS16A_Sheet1.Cells[tds16ARow, 13].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountPaid"].ToString()));
					string description = table.Rows[i]["Description"].ToString();
					// Same head mapping as the 26QB grid, with one extra case: a description of
					// "TDS Deducted u/s 194N" gives "NA".
					switch (description)
					{
					case "from House Property":
					case "Rent Paid by Ind/HUF u/s 194IB":
						sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "HP";
						break;
					case "from Business / Profession":
						sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "BP";
						break;
					default:
					{
						if (!(Operators.CompareString(description, "from Capital Gain", TextCompare: false) == 0 || Operators.CompareString(description, "Sales of Immovable Property u/s 194IA", TextCompare: false) == 0))
						{
							if (Operators.CompareString(description, "from Other Sources", TextCompare: false) == 0)
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "OS";
							}
							else if (Operators.CompareString(description, "from Exempt Income", TextCompare: false) == 0)
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "EI";
							}
							else if (Operators.CompareString(description, "TDS Deducted u/s 194N", TextCompare: false) == 0)
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "NA";
							}
						}
						else
						{
							sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "CG";
						}
						break;
					}
					}
					sprTDS16A_Sheet1.Cells[tds16ARow, 15].Text = table.Rows[i]["AmountCarryfd"].ToString();
				}
				else
				{
					sprTDS16A_Sheet1.Cells[tds16ARow, 0].Text = "S - Self";
					sprTDS16A_Sheet1.Cells[tds16ARow, 6].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["TaxDeducted"].ToString()));
					sprTDS16A_Sheet1.Cells[tds16ARow, 9].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountClaimed"].ToString()));
					sprTDS16A_Sheet1.Cells[tds16ARow, 13].Text = Conversions.ToString(Conversion.Val(table.Rows[i]["AmountPaid"].ToString()));
					string description = table.Rows[i]["Description"].ToString();
					// For self records, "from Capital Gain" is the only text mapped to "CG".
					// Descriptions not listed leave column 14 unchanged.
					switch (description)
					{
					case "from House Property":
						sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "HP";
						break;
					case "from Business / Profession":
						sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "BP";
						break;
					default:
					{
						if (Operators.CompareString(description, "from Capital Gain", TextCompare: false) != 0)
						{
							if (Operators.CompareString(description, "from Other Sources", TextCompare: false) == 0)
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "OS";
							}
							else if (Operators.CompareString(description, "from Exempt Income", TextCompare: false) == 0)
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "EI";
							}
							else if (Operators.CompareString(description, "TDS Deducted u/s 194N", TextCompare: false) == 0)
							{
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "NA";
							}
						}
						else
						{
							sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "CG";
						}
						break;
					}
					}
					sprTDS16A_Sheet1.Cells[tds16ARow, 15].Text = table.Rows[i]["AmountCarryfd"].ToString();
				}
				// The 16A cursor advances once per record that reaches this point, whichever
				// branch filled it.
				tds16ARow = checked(tds16ARow + 1);
			}
		}
		// Only the last query's table is disposed here. The earlier ones were replaced by
		// reassignment.
		table.Dispose();
		// The three deduction grids' handlers run in the order 26QB, 16A, TCS, once each and after
		// every record has been placed, with the same synthetic arguments used for the advance-tax
		// grid.
		sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
		sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
		sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
	}
}
