/*
 * Loads the current assessee's tax payments for the selected assessment year into the form's
 * Spread grids, using the shared query text field TPITRMod1.strsql and Connect.GetTable. Advance
 * tax, TaxPaidbeforeSelfAssessment and SATax rows are written one after another into sprAdvanceTax
 * through a single row counter. TDSDetails rows are split among the TCS, 26QB and 16A grids. After
 * each group is written, the matching grid's change handler is called directly.
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY must already be set, because every query filters on
 * them.
 */
using System;

using System.ComponentModel;
using System.Data;


using System.Data.SqlClient;


using System.Drawing.Drawing2D;




using System.Windows.Forms;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using ElveTra.My;
using ElveTra.My.Resources;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.CalcEngine;
using ElvaTec;

using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using System.Linq;
using Microsoft;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using System.Security.Cryptography;
using Syncfusion.DocIO.DLS;
using VbOptionCompareMethod = Microsoft.VisualBasic.CompareMethod;


namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Fills rows starting from row 0 of each grid and grows a grid by one row whenever its
		/// counter reaches the current RowCount; it never removes rows.
		/// </summary>
		private void FillScheduleTDS()
		{
			// Each counter tracks its own grid and advances only when that grid receives a row: i
			// for sprTDS16A, j for sprTCS, k for sprTDS26QB.
			int i = 0;
			int j = 0;
			int k = 0;
			// The shared strsql field is overwritten by each of the four queries, so it holds only
			// the last query when the method returns.
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
			DataTable rsTax = Connect.GetTable(TPITRMod1.strsql);
			// This counter is shared by all three payment loops, so later sources append after
			// earlier ones; for example, two advance-tax rows and one prepaid row land in rows 0,
			// 1 and 2.
			int RwCntAT = 0;
			int loopTo = rsTax.Rows.Count - 1;
			for (int iLoop = 0; iLoop <= loopTo; iLoop++)
			{
				// The grid grows before the amount check, so a row is made available even when
				// this record is then skipped.
				if (RwCntAT >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				// Conversion.Val reads the leading number and yields 0 for empty or non-numeric
				// text, so such advance-tax records are skipped; the two SA loops below add every
				// record without this test.
				if ((Conversion.Val(rsTax.Rows[iLoop]["ChallanAmount"].ToString()) > 0.0))
				{
					sprAdvanceTax_Sheet1.Cells[RwCntAT, 0].Text = "Advance Tax";
					sprAdvanceTax_Sheet1.Cells[RwCntAT, 1].Text = rsTax.Rows[iLoop]["BSRCode"].ToString();
					sprAdvanceTax_Sheet1.Cells[RwCntAT, 2].Text = rsTax.Rows[iLoop]["ChallanDate"].ToString();
					sprAdvanceTax_Sheet1.Cells[RwCntAT, 3].Text = rsTax.Rows[iLoop]["ChallanNo"].ToString();
					// The amount is stored as a numeric Value, while the other four columns are
					// set as text.
					sprAdvanceTax_Sheet1.Cells[RwCntAT, 4].Value = Conversion.Val(rsTax.Rows[iLoop]["ChallanAmount"].ToString());
					RwCntAT += 1;
				}
			}
			// The second source uses different column names (DateOfPayment, ChallanSrNo, Amount)
			// for the same grid columns and is labelled "SA Tax".
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' ;";
			rsTax = new DataTable();
			rsTax = Connect.GetTable(TPITRMod1.strsql);
			int loopTo1 = rsTax.Rows.Count - 1;
			for (int iLoop = 0; iLoop <= loopTo1; iLoop++)
			{
				if (RwCntAT >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 1].Text = rsTax.Rows[iLoop]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 2].Text = rsTax.Rows[iLoop]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 3].Text = rsTax.Rows[iLoop]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 4].Value = Conversion.Val(rsTax.Rows[iLoop]["Amount"].ToString());
				RwCntAT += 1;
			}
			// The third source is read with the same columns and label as the previous one and
			// keeps appending at RwCntAT.
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
			rsTax = new DataTable();
			rsTax = Connect.GetTable(TPITRMod1.strsql);
			int loopTo2 = rsTax.Rows.Count - 1;
			for (int iLoop = 0; iLoop <= loopTo2; iLoop++)
			{
				if (RwCntAT >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 1].Text = rsTax.Rows[iLoop]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 2].Text = rsTax.Rows[iLoop]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 3].Text = rsTax.Rows[iLoop]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[RwCntAT, 4].Value = Conversion.Val(rsTax.Rows[iLoop]["Amount"].ToString());
				RwCntAT += 1;
			}
			// The handler is invoked directly with a placeholder sender and cell 0,0, so its work
			// runs once after the bulk load, not once per cell written.
			sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));

			// When this query returns no rows, the three grids are left as they are, but their
			// change handlers are still called at the end.
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
			rsTax = new System.Data.DataTable();
			rsTax = Connect.GetTable(TPITRMod1.strsql);
			if (rsTax.Rows.Count > 0)
			{
				int loopTo3 = rsTax.Rows.Count - 1;
				for (int iLoop = 0; iLoop <= loopTo3; iLoop++)
				{
					// All three grids are grown before the record is routed, so each may gain one
					// row even though only one of them receives this record.
					if (k >= sprTDS26QB_Sheet1.RowCount)
						sprTDS26QB_Sheet1.RowCount += 1;
					if (i >= sprTDS16A_Sheet1.RowCount)
						sprTDS16A_Sheet1.RowCount += 1;
					if (j >= sprTCS_Sheet1.RowCount)
						sprTCS_Sheet1.RowCount += 1;
					// The comparison is exact and case-sensitive (binary compare), so any other
					// value, including blank, is handled as TDS.
					if (Operators.CompareString(rsTax.Rows[iLoop]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						// After trimming, a whitespace-only TDSFor counts as blank and selects the
						// Self layout; any other text selects the other-person layout.
						if (Operators.CompareString(Strings.Trim(rsTax.Rows[iLoop]["TDSFor"].ToString()), "", false) != 0)
						{
							// The other-person layout puts the PAN in column 2 and the tax in
							// column 6. The Self layout below puts the tax in column 5 and the
							// spouse details in columns 8 and 9.
							sprTCS_Sheet1.Cells[j, 0].Text = "O - Other Person";
							sprTCS_Sheet1.Cells[j, 1].Text = rsTax.Rows[iLoop]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[j, 2].Text = rsTax.Rows[iLoop]["OthPAN"].ToString();
							sprTCS_Sheet1.Cells[j, 6].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[j, 7].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[j, 10].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountCarryfd"].ToString()));
						}
						else
						{
							sprTCS_Sheet1.Cells[j, 0].Text = "S - Self";
							sprTCS_Sheet1.Cells[j, 1].Text = rsTax.Rows[iLoop]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[j, 5].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[j, 7].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[j, 8].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["SpouseAmount"].ToString()));
							sprTCS_Sheet1.Cells[j, 9].Text = rsTax.Rows[iLoop]["SpousePAN"].ToString();
							sprTCS_Sheet1.Cells[j, 10].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountCarryfd"].ToString()));
						}
						// The year and brought-forward amount are written only when the amount is
						// positive.
						if (Conversion.Val(rsTax.Rows[iLoop]["AmountBroughtfd"].ToString()) > 0.0)
						{
							sprTCS_Sheet1.Cells[j, 3].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["DeductedYear"].ToString()));
							sprTCS_Sheet1.Cells[j, 4].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountBroughtfd"].ToString()));
						}
						j += 1;
					}
					else
					{
						// A record goes to the 26QB grid if its Description is one of these two
						// sections or if TPITRMod1.CheckPAN rejects its DeductorTAN. All other
						// records go to the 16A grid. The non-short-circuit | means CheckPAN runs
						// for every record.
						if (Operators.CompareString((rsTax.Rows[iLoop]["Description"].ToString()), "Rent Paid by Ind/HUF u/s 194IB", false) == 0 | Operators.CompareString((rsTax.Rows[iLoop]["Description"].ToString()), "Sales of Immovable Property u/s 194IA", false) == 0 | !TPITRMod1.CheckPAN(rsTax.Rows[iLoop]["DeductorTAN"].ToString()))
						{
							sprTDS26QB_Sheet1.Cells[k, 3].Text = rsTax.Rows[iLoop]["DeductorTAN"].ToString();
							// This grid tests for a positive value, while the 16A branch tests for
							// non-zero, so a negative brought-forward amount appears only in the
							// 16A grid.
							if (Conversion.Val(rsTax.Rows[iLoop]["AmountBroughtfd"].ToString()) > 0.0)
							{
								sprTDS26QB_Sheet1.Cells[k, 5].Text = rsTax.Rows[iLoop]["DeductedYear"].ToString();
								sprTDS26QB_Sheet1.Cells[k, 6].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountBroughtfd"].ToString()));
							}
							if (Operators.CompareString(Strings.Trim(rsTax.Rows[iLoop]["TDSFor"].ToString()), "", false) != 0)
							{
								sprTDS26QB_Sheet1.Cells[k, 0].Text = "O - Other PAN";
								sprTDS26QB_Sheet1.Cells[k, 1].Text = rsTax.Rows[iLoop]["OthPAN"].ToString();
								// The same AmountClaimed value is written to both column 10 and
								// column 9.
								sprTDS26QB_Sheet1.Cells[k, 10].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountClaimed"].ToString()));
								sprTDS26QB_Sheet1.Cells[k, 9].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountClaimed"].ToString()));
								sprTDS26QB_Sheet1.Cells[k, 8].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["OthIncome"].ToString()));
								sprTDS26QB_Sheet1.Cells[k, 14].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountPaid"].ToString()));

								// The Description is mapped to a two-letter head code in column
								// 15; any unmatched description leaves that cell unchanged.
								string switchVar1 = rsTax.Rows[iLoop]["Description"].ToString();
								switch (switchVar1)
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "HP";
											break;
										}

									case "from Business / Profession":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "BP";
											break;
										}

									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "CG";
											break;
										}

									case "from Other Sources":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "OS";
											break;
										}

									case "from Exempt Income":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "EI";
											break;
										}
								}
								// The carried-forward amount is copied as raw text without
								// Conversion.Val, so an empty or non-numeric value is shown as
								// stored.
								sprTDS26QB_Sheet1.Cells[k, 16].Text = rsTax.Rows[iLoop]["AmountCarryfd"].ToString();
							}
							else
							{
								// The Self layout fills TaxDeducted in column 7 and writes nothing
								// to the other-PAN and other-income columns.
								sprTDS26QB_Sheet1.Cells[k, 0].Text = "S - Self";
								sprTDS26QB_Sheet1.Cells[k, 7].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["TaxDeducted"].ToString()));
								sprTDS26QB_Sheet1.Cells[k, 10].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountClaimed"].ToString()));
								sprTDS26QB_Sheet1.Cells[k, 14].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountPaid"].ToString()));

								string switchVar2 = rsTax.Rows[iLoop]["Description"].ToString();
								switch (switchVar2)
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "HP";
											break;
										}

									case "from Business / Profession":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "BP";
											break;
										}

									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "CG";
											break;
										}

									case "from Other Sources":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "OS";
											break;
										}

									case "from Exempt Income":
										{
											sprTDS26QB_Sheet1.Cells[k, 15].Value = "EI";
											break;
										}
								}
								sprTDS26QB_Sheet1.Cells[k, 16].Text = rsTax.Rows[iLoop]["AmountCarryfd"].ToString();
							}
							k += 1;
						}
						else
						{
							// The 16A grid has the same fields as 26QB shifted one column left:
							// the year is in column 4, the head code in column 14 and the
							// carry-forward in column 15.
							sprTDS16A_Sheet1.Cells[i, 3].Text = rsTax.Rows[iLoop]["DeductorTAN"].ToString();
							if (Conversion.Val(rsTax.Rows[iLoop]["AmountBroughtfd"].ToString()) != 0.0)
							{
								sprTDS16A_Sheet1.Cells[i, 4].Text = rsTax.Rows[iLoop]["DeductedYear"].ToString();
								sprTDS16A_Sheet1.Cells[i, 5].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountBroughtfd"].ToString()));
							}
							if (Operators.CompareString(Strings.Trim(rsTax.Rows[iLoop]["TDSFor"].ToString()), "", false) != 0)
							{

								sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
								sprTDS16A_Sheet1.Cells[i, 1].Text = rsTax.Rows[iLoop]["OthPAN"].ToString();
								sprTDS16A_Sheet1.Cells[i, 9].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountClaimed"].ToString()));
								sprTDS16A_Sheet1.Cells[i, 8].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountClaimed"].ToString()));
								sprTDS16A_Sheet1.Cells[i, 7].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["OthIncome"].ToString()));
								// OthPAN is written twice, to column 1 and to column 12.
								sprTDS16A_Sheet1.Cells[i, 12].Text = rsTax.Rows[iLoop]["OthPAN"].ToString();
								sprTDS16A_Sheet1.Cells[i, 13].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountPaid"].ToString()));
								// The 194IB and 194IA cases here are never matched, because the
								// routing test above sends those descriptions to the 26QB grid.
								string switchVar3 = rsTax.Rows[iLoop]["Description"].ToString();
								switch (switchVar3)
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "HP";
											break;
										}

									case "from Business / Profession":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "BP";
											break;
										}

									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "CG";
											break;
										}

									case "from Other Sources":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "OS";
											break;
										}

									case "from Exempt Income":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "EI";
											break;
										}

									// The 194N description maps to "NA", a code that only the 16A
									// grid uses.
									case "TDS Deducted u/s 194N":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "NA";
											break;
										}
								}
								sprTDS16A_Sheet1.Cells[i, 15].Text = rsTax.Rows[iLoop]["AmountCarryfd"].ToString();
							}
							else
							{
								sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
								sprTDS16A_Sheet1.Cells[i, 6].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["TaxDeducted"].ToString()));
								sprTDS16A_Sheet1.Cells[i, 9].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountClaimed"].ToString()));
								sprTDS16A_Sheet1.Cells[i, 13].Text = Convert.ToString(Conversion.Val(rsTax.Rows[iLoop]["AmountPaid"].ToString()));
								string switchVar4 = rsTax.Rows[iLoop]["Description"].ToString();
								// This Self switch omits the 194IB and 194IA cases, which cannot
								// reach this branch anyway.
								switch (switchVar4)
								{
									case "from House Property":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "HP";
											break;
										}

									case "from Business / Profession":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "BP";
											break;
										}

									case "from Capital Gain":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "CG";
											break;
										}

									case "from Other Sources":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "OS";
											break;
										}

									case "from Exempt Income":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "EI";
											break;
										}

									case "TDS Deducted u/s 194N":
										{
											sprTDS16A_Sheet1.Cells[i, 14].Value = "NA";
											break;
										}
								}
								sprTDS16A_Sheet1.Cells[i, 15].Text = rsTax.Rows[iLoop]["AmountCarryfd"].ToString();
							}
							i += 1;
						}
					}
				}
			}
			// Only the table from the last query is disposed here.
			rsTax.Dispose();
			// These handlers run after all TDS and TCS rows are written, in the order 26QB, 16A,
			// TCS, whether or not any TDSDetails rows were found.
			sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
		}
	}
}
