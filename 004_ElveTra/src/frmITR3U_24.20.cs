/*
 * Loads one assessee's tax payments and tax-deducted or tax-collected records for the current
 * assessment year from database tables into five spreadsheet grids on the form. Advance tax,
 * pre-self-assessment and SA tax rows from three tables stack into one payments grid through one
 * shared row counter. TDS/TCS rows are then routed, one grid each, into four grids with their own
 * counters. After each group is written, the matching grids' Change handlers are called directly
 * so their logic runs over the filled data. Every query is built in the shared TPITRMod1.strsql
 * field from TPITRMod1.intAssesseeNo and TPITRMod1.strAY.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{

/// <summary>
/// Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. a'b becomes
/// a''b; null is returned as null.
/// </summary>
private static string SqlText(string value)
{
	return value == null ? null : value.Replace("'", "''");
}

/// <summary>
/// Each grid is written from row 0 and is not cleared first. Rows are added one at a time only when
/// the write position reaches the current RowCount.
/// </summary>
private void FillScheduleTDS()
{
	// Shared by all three payment loops, so rows stack in one grid. For example, two advance tax
	// rows with positive amounts fill rows 0 and 1, and the first SA row then lands at row 2.
	int n = 0;
	// One write position per TDS/TCS grid. Each advances only when a record is routed to its grid.
	int nTDS16 = 0;
	int nTDS16A = 0;
	int nTDS26 = 0;
	int nTCS = 0;
	DataTable myTab = new DataTable();
	
	TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + SqlText(TPITRMod1.strAY) + "'";
	myTab = Connect.GetTable(TPITRMod1.strsql);
	var loopTo = myTab.Rows.Count - 1;
	for (int i = 0; i <= loopTo; i++)
	{
		// RowCount grows before the amount check, so a skipped record can leave one spare row. The
		// next record does not grow the grid again, because n has not moved.
		if (n >= sprAdvanceTax_Sheet1.RowCount)
			sprAdvanceTax_Sheet1.RowCount += 1;
		// Conversion.Val reads only a leading number, so an empty or non-numeric amount gives 0.
		// Such challans are skipped and n does not advance.
		if (Conversion.Val(myTab.Rows[i]["ChallanAmount"].ToString()) > 0)
		{
			sprAdvanceTax_Sheet1.Cells[n, 0].Text = "Advance Tax";
			sprAdvanceTax_Sheet1.Cells[n, 1].Text = myTab.Rows[i]["BSRCode"].ToString();
			sprAdvanceTax_Sheet1.Cells[n, 2].Text = myTab.Rows[i]["ChallanDate"].ToString();
			sprAdvanceTax_Sheet1.Cells[n, 3].Text = myTab.Rows[i]["ChallanNo"].ToString();
			// Stored as a numeric Value rather than Text, unlike most TDS columns below.
			sprAdvanceTax_Sheet1.Cells[n, 4].Value = Conversion.Val(myTab.Rows[i]["ChallanAmount"].ToString());
			n += 1;
		}
	}

    // FILL SCHEDULE-IT
	TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + SqlText(TPITRMod1.strAY) + "' ;";
	// Unlike advance tax, these rows have no amount filter, so zero-amount payments are written
	// too.
	myTab = new DataTable();
	myTab = Connect.GetTable(TPITRMod1.strsql);
	var loopTo1 = myTab.Rows.Count - 1;
	for (int i = 0; i <= loopTo1; i++)
	{
		if (n >= sprAdvanceTax_Sheet1.RowCount)
			sprAdvanceTax_Sheet1.RowCount += 1;
		sprAdvanceTax_Sheet1.Cells[n, 0].Text = "SA Tax";
		sprAdvanceTax_Sheet1.Cells[n, 1].Text = myTab.Rows[i]["BSRCode"].ToString();
		sprAdvanceTax_Sheet1.Cells[n, 2].Text = myTab.Rows[i]["DateOfPayment"].ToString();
		sprAdvanceTax_Sheet1.Cells[n, 3].Text = myTab.Rows[i]["ChallanSrNo"].ToString();
		sprAdvanceTax_Sheet1.Cells[n, 4].Value = Conversion.Val(myTab.Rows[i]["Amount"].ToString());
		n += 1;
	}
	
	// FILL SCHEDULE-SA
	TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + SqlText(TPITRMod1.strAY) + "'";
	// Rows from SATax get the same "SA Tax" label and column layout as the previous table. They
	// continue at the position where that table stopped.
	myTab = new DataTable();
	myTab = Connect.GetTable(TPITRMod1.strsql);
	var loopTo2 = myTab.Rows.Count - 1;
	for (int i = 0; i <= loopTo2; i++)
	{
		if (n >= sprAdvanceTax_Sheet1.RowCount)
			sprAdvanceTax_Sheet1.RowCount += 1;
		sprAdvanceTax_Sheet1.Cells[n, 0].Text = "SA Tax";
		sprAdvanceTax_Sheet1.Cells[n, 1].Text = myTab.Rows[i]["BSRCode"].ToString();
		sprAdvanceTax_Sheet1.Cells[n, 2].Text = myTab.Rows[i]["DateOfPayment"].ToString();
		sprAdvanceTax_Sheet1.Cells[n, 3].Text = myTab.Rows[i]["ChallanSrNo"].ToString();
		sprAdvanceTax_Sheet1.Cells[n, 4].Value = Conversion.Val(myTab.Rows[i]["Amount"].ToString());
		n += 1;
	}
	
	// Runs the payments grid's Change handler once, with a throwaway sender and cell 0,0, after
	// all payment rows are in place.
	sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
	




	// FILL SCHEDULE-TDS
	TPITRMod1.strsql = "select * from TDSDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
	// The table from the SA query is emptied and replaced by a fresh one before the TDS query
	// result is assigned.
	myTab.Clear();
	myTab = new DataTable();
	myTab = Connect.GetTable(TPITRMod1.strsql);
	// With no TDS rows no grid is touched, but the Change handlers at the end still run.
	if (myTab.Rows.Count > 0)
	{
		var loopTo3 = myTab.Rows.Count - 1;
		for (int i = 0; i <= loopTo3; i++)
		{
			// All four grids are checked on every record, even though only one counter advances.
			// Each grid therefore stays at most one row past its own counter.
			if (nTDS16 >= sprTDS16_Sheet1.RowCount)
				sprTDS16_Sheet1.RowCount += 1;
			if (nTDS16A >= sprTDS16A_Sheet1.RowCount)
				sprTDS16A_Sheet1.RowCount += 1;
			if (nTCS >= sprTCS_Sheet1.RowCount)
				sprTCS_Sheet1.RowCount += 1;
			if (nTDS26 >= sprTDS26QB_Sheet1.RowCount)
				sprTDS26QB_Sheet1.RowCount += 1;
			// The branch order decides the grid. Salary descriptions win even if the record is
			// flagged TCS. Next comes the TCS flag, then the property/rent/agricultural
			// descriptions or a DeductorTAN that fails CheckPAN, and everything else goes to the
			// 16A grid.
			if (Operators.CompareString(myTab.Rows[i]["Description"].ToString(), "from Salary", false) == 0)
			{
				sprTDS16_Sheet1.Cells[nTDS16, 0].Text = myTab.Rows[i]["DeductorTAN"].ToString();
				sprTDS16_Sheet1.Cells[nTDS16, 1].Text = myTab.Rows[i]["DeductorName"].ToString();
				sprTDS16_Sheet1.Cells[nTDS16, 2].Text = myTab.Rows[i]["AmountPaid"].ToString();
				sprTDS16_Sheet1.Cells[nTDS16, 3].Text = myTab.Rows[i]["TaxDeducted"].ToString();
				nTDS16 += 1;
			}
			else if (Operators.CompareString(myTab.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
			{
				// A non-blank TDSFor marks collection for another person. That row takes OthPAN
				// and puts the tax in column 6 instead of the Self column 5.
				if (Operators.CompareString(Strings.Trim(myTab.Rows[i]["TDSFor"].ToString()), "", false) != 0)
				{
					sprTCS_Sheet1.Cells[nTCS, 0].Text = "2 - Spouse or Other Person";
					sprTCS_Sheet1.Cells[nTCS, 1].Text = myTab.Rows[i]["DeductorTAN"].ToString();
					sprTCS_Sheet1.Cells[nTCS, 2].Text = myTab.Rows[i]["OthPAN"].ToString();
					sprTCS_Sheet1.Cells[nTCS, 6].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["TaxDeducted"].ToString()));
					sprTCS_Sheet1.Cells[nTCS, 7].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountClaimed"].ToString()));
					sprTCS_Sheet1.Cells[nTCS, 10].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountCarryfd"].ToString()));
				}
				else
				{
					sprTCS_Sheet1.Cells[nTCS, 0].Text = "1 - Self";
					sprTCS_Sheet1.Cells[nTCS, 1].Text = myTab.Rows[i]["DeductorTAN"].ToString();
					sprTCS_Sheet1.Cells[nTCS, 5].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["TaxDeducted"].ToString()));
					sprTCS_Sheet1.Cells[nTCS, 7].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountClaimed"].ToString()));
					// Spouse amount and PAN (columns 8 and 9) are filled only on Self rows in this
					// grid.
					if (Operators.CompareString(Strings.Trim(myTab.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
					{
						sprTCS_Sheet1.Cells[nTCS, 8].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["SpouseAmount"].ToString()));
						sprTCS_Sheet1.Cells[nTCS, 9].Text = myTab.Rows[i]["SpousePAN"].ToString();
					}
					sprTCS_Sheet1.Cells[nTCS, 10].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountCarryfd"].ToString()));
				}
				// DeductedYear goes through Val here, so only its leading number is kept. For
				// example, "2022-23" becomes 2022.
				if (Conversion.Val(myTab.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
				{
					sprTCS_Sheet1.Cells[nTCS, 3].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["DeductedYear"].ToString()));
					sprTCS_Sheet1.Cells[nTCS, 4].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountBroughtfd"].ToString()));
				}
				nTCS += 1;
			}
			else if (Operators.CompareString(myTab.Rows[i]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0 || Operators.CompareString(myTab.Rows[i]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0 || Operators.CompareString(myTab.Rows[i]["Description"].ToString(), "Sale of Agricultural land u/s 2(14)", false) == 0 || (TPITRMod1.CheckPAN(myTab.Rows[i]["DeductorTAN"].ToString()) == false))
			{
				// Records reach this grid by one of the three listed descriptions or by a
				// DeductorTAN that CheckPAN rejects. A record described "from Other Sources" whose
				// TAN fails CheckPAN lands here.
				sprTDS26QB_Sheet1.Cells[nTDS26, 3].Text = myTab.Rows[i]["DeductorTAN"].ToString();
				// Here DeductedYear is copied as raw text, unlike the TCS grid, where Val keeps
				// only its leading number.
				if (Conversion.Val(myTab.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
				{
					sprTDS26QB_Sheet1.Cells[nTDS26, 4].Text = myTab.Rows[i]["DeductedYear"].ToString();
					sprTDS26QB_Sheet1.Cells[nTDS26, 5].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountBroughtfd"].ToString()));
				}
				// The Other PAN layout puts income in column 7 and tax in column 8. The Self
				// layout below puts tax in column 6 and leaves 7 and 8 empty.
				if (Operators.CompareString(Strings.Trim(myTab.Rows[i]["TDSFor"].ToString()), "", false) != 0)
				{
					sprTDS26QB_Sheet1.Cells[nTDS26, 0].Text = "O - Other PAN";
					sprTDS26QB_Sheet1.Cells[nTDS26, 1].Text = myTab.Rows[i]["OthPAN"].ToString();
					sprTDS26QB_Sheet1.Cells[nTDS26, 9].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountClaimed"].ToString()));
					sprTDS26QB_Sheet1.Cells[nTDS26, 7].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["OthIncome"].ToString()));
					sprTDS26QB_Sheet1.Cells[nTDS26, 8].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["TaxDeducted"].ToString()));
					sprTDS26QB_Sheet1.Cells[nTDS26, 13].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountPaid"].ToString()));
					string switchExpr = myTab.Rows[i]["Description"].ToString();
					// Maps the description to a two-letter income head in column 14. A null
					// description becomes "" and matches no case, so column 14 keeps whatever it
					// held. The three descriptions that routed the record here fold into HP, CG
					// and EI.
					switch (switchExpr ?? "")
					{
						case "from Business / Profession":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "BP";
							break;
						}
						case "from House Property":
						case "Rent Paid by Ind/HUF u/s 194IB":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "HP";
							break;
						}
						case "from Capital Gain":
						case "Sales of Immovable Property u/s 194IA":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "CG";
							break;
						}
						case "from Other Sources":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "OS";
							break;
						}
						case "from Exempt Income":
						case "Sale of Agricultural land u/s 2(14)":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "EI";
							break;
						}
					}
					
					// Carried-forward amount is written as raw text without Val, so a non-numeric
					// value is kept as is.
					sprTDS26QB_Sheet1.Cells[nTDS26, 15].Text = myTab.Rows[i]["AmountCarryfd"].ToString();
				}
				else
				{
					// Self rows leave column 1 (other PAN) untouched.
					sprTDS26QB_Sheet1.Cells[nTDS26, 0].Text = "S - Self";
					sprTDS26QB_Sheet1.Cells[nTDS26, 6].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["TaxDeducted"].ToString()));
					sprTDS26QB_Sheet1.Cells[nTDS26, 9].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountClaimed"].ToString()));
					sprTDS26QB_Sheet1.Cells[nTDS26, 13].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountPaid"].ToString()));
					string switchExpr1 = myTab.Rows[i]["Description"].ToString();
					// Same head mapping as the Other PAN branch above.
					switch (switchExpr1 ?? "")
					{
						case "from Business / Profession":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "BP";
							break;
						}
						case "from House Property":
						case "Rent Paid by Ind/HUF u/s 194IB":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "HP";
							break;
						}
						case "from Capital Gain":
						case "Sales of Immovable Property u/s 194IA":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "CG";
							break;
						}
						case "from Other Sources":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "OS";
							break;
						}
						case "from Exempt Income":
						case "Sale of Agricultural land u/s 2(14)":
						{
							sprTDS26QB_Sheet1.Cells[nTDS26, 14].Value = "EI";
							break;
						}
					}
					
					// Raw text, as in the Other PAN branch.
					sprTDS26QB_Sheet1.Cells[nTDS26, 15].Text = myTab.Rows[i]["AmountCarryfd"].ToString();
				}
				// Spouse income, amount and PAN (columns 10 to 12) are filled for both Self and
				// Other PAN rows when TDSSpouse is exactly "Yes" after trimming.
				if (Operators.CompareString(Strings.Trim(myTab.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
				{
					sprTDS26QB_Sheet1.Cells[nTDS26, 10].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["SpouseInc"].ToString()));
					sprTDS26QB_Sheet1.Cells[nTDS26, 11].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["SpouseAmount"].ToString()));
					sprTDS26QB_Sheet1.Cells[nTDS26, 12].Text = myTab.Rows[i]["SpousePAN"].ToString();
				}
				// Advances only this grid's position. The other grids' spare rows from the growth
				// checks stay empty.
				nTDS26 += 1;
			}
			else
			{
				// Fallback grid for every record not matched above. The brought-forward test uses
				// != 0, so a negative amount also fills columns 4 and 5, whereas the other grids
				// require > 0.
				sprTDS16A_Sheet1.Cells[nTDS16A, 3].Text = myTab.Rows[i]["DeductorTAN"].ToString();
				if (Conversion.Val(myTab.Rows[i]["AmountBroughtfd"].ToString()) != 0d)
				{
					sprTDS16A_Sheet1.Cells[nTDS16A, 4].Text = myTab.Rows[i]["DeductedYear"].ToString();
					sprTDS16A_Sheet1.Cells[nTDS16A, 5].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountBroughtfd"].ToString()));
				}
				if (Operators.CompareString(Strings.Trim(myTab.Rows[i]["TDSFor"].ToString()), "", false) != 0)
				{
					sprTDS16A_Sheet1.Cells[nTDS16A, 0].Text = "O - Other PAN";
					sprTDS16A_Sheet1.Cells[nTDS16A, 1].Text = myTab.Rows[i]["OthPAN"].ToString();
					sprTDS16A_Sheet1.Cells[nTDS16A, 9].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountClaimed"].ToString()));
					sprTDS16A_Sheet1.Cells[nTDS16A, 7].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["OthIncome"].ToString()));
					sprTDS16A_Sheet1.Cells[nTDS16A, 8].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["TaxDeducted"].ToString()));
					sprTDS16A_Sheet1.Cells[nTDS16A, 13].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountPaid"].ToString()));
					string switchExpr2 = myTab.Rows[i]["Description"].ToString();
					// This mapping has no 194IB, 194IA or agricultural cases, since those
					// descriptions were routed to the previous grid. It adds "TDS Deducted u/s
					// 194N", which maps to NA.
					switch (switchExpr2 ?? "")
					{
						case "from Business / Profession":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "BP";
							break;
						}
						case "from House Property":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "HP";
							break;
						}
						case "from Capital Gain":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "CG";
							break;
						}
						case "from Other Sources":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "OS";
							break;
						}
						case "from Exempt Income":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "EI";
							break;
						}
						case "TDS Deducted u/s 194N":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "NA";
							break;
						}
					}
					
					sprTDS16A_Sheet1.Cells[nTDS16A, 15].Text = myTab.Rows[i]["AmountCarryfd"].ToString();
				}
				else
				{
					sprTDS16A_Sheet1.Cells[nTDS16A, 0].Text = "S - Self";
					sprTDS16A_Sheet1.Cells[nTDS16A, 6].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["TaxDeducted"].ToString()));
					sprTDS16A_Sheet1.Cells[nTDS16A, 9].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountClaimed"].ToString()));
					sprTDS16A_Sheet1.Cells[nTDS16A, 13].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["AmountPaid"].ToString()));
					string switchExpr3 = myTab.Rows[i]["Description"].ToString();
					// Same mapping as the Other PAN branch of this grid, including 194N to NA.
					switch (switchExpr3 ?? "")
					{
						case "from Business / Profession":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "BP";
							break;
						}
						case "from House Property":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "HP";
							break;
						}
						case "from Capital Gain":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "CG";
							break;
						}
						case "from Other Sources":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "OS";
							break;
						}
						case "from Exempt Income":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "EI";
							break;
						}
						case "TDS Deducted u/s 194N":
						{
							sprTDS16A_Sheet1.Cells[nTDS16A, 14].Value = "NA";
							break;
						}
					}
					
					sprTDS16A_Sheet1.Cells[nTDS16A, 15].Text = myTab.Rows[i]["AmountCarryfd"].ToString();
				}
				// Same spouse columns 10 to 12 as the previous grid, filled for Self and Other PAN
				// rows alike.
				if (Operators.CompareString(Strings.Trim(myTab.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
				{
					sprTDS16A_Sheet1.Cells[nTDS16A, 10].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["SpouseInc"].ToString()));
					sprTDS16A_Sheet1.Cells[nTDS16A, 11].Text = Conversions.ToString(Conversion.Val(myTab.Rows[i]["SpouseAmount"].ToString()));
					sprTDS16A_Sheet1.Cells[nTDS16A, 12].Text = myTab.Rows[i]["SpousePAN"].ToString();
				}
				nTDS16A += 1;
			}
		}
	}
	// Disposes only the TDS table. The earlier tables were replaced, not disposed.
	myTab.Dispose();
	
	// Each TDS/TCS grid's Change handler is invoked once with a throwaway sender and cell 0,0, so
	// its logic runs over the newly written rows. This also happens when the query returned
	// nothing.
	sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
	sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16), 0, 0));
	sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
	
	sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
}

	}
	
}
