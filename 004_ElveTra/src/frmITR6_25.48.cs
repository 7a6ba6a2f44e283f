/*
 * Loads one assessee's tax payment and deduction records for one assessment year into the form's
 * grids, using the shared TPITRMod1.intAssesseeNo and TPITRMod1.strAY to build each query, so both
 * must be set before FillScheduleTDS is called. Rows from three payment tables fill sprAdvanceTax
 * under one running row counter, and then that grid's change handler is run. Rows from TDSDetails
 * are then routed one by one into sprTCS, sprTDS26QB or sprTDS16A, each with its own counter. Once
 * all rows are written, the change handlers of those three grids are run in a fixed order. A
 * mouse-down handler stores the clicked grid in the shared activeSpread field.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_25 : Form
	{
		/// <summary>
		/// Writes each grid from row 0 upward over whatever cells it already holds, adding one row
		/// whenever a counter reaches RowCount; it never removes rows, so rows beyond the new data
		/// keep their old contents.
		/// </summary>
		private void FillScheduleTDS()
		{
			// Each destination grid has its own counter, so each grid is filled from row 0 no
			// matter how many rows went to the other two.
			int intRow26Q = 0, intRow16A = 0, intRowTCS = 0;
			// Each query is stored in the shared TPITRMod1.strsql field before Connect.GetTable
			// runs it, and the next query overwrites it.
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			int intRow, intTry;
			DataTable rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// intRow carries over through all three payment loops, so their rows follow each
			// other. For example, 2 qualifying advance tax rows and 3 rows from the next table
			// fill rows 0 to 4.
			intRow = 0;
			var loopTo = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo; intTry++)
			{
				// The grow check runs before the amount test, so a skipped row can add a grid row;
				// the next qualifying record then fills it, because intRow was not advanced.
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				// Val reads only a leading number and returns 0 for blank or non-numeric text, so
				// such records and zero or negative amounts are skipped, and intRow is not
				// advanced.
				if (Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString()) > 0d)
				{
					sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "Advance Tax";
					sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["ChallanDate"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanNo"].ToString();
					// The amount goes into Value as a number rather than into Text, unlike the
					// four text columns before it.
					sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString());
					intRow += 1;
				}
			}
			// This table has no amount filter: every record becomes an "SA Tax" row, and its date,
			// serial number and amount come from different column names than in the first table.
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + TPITRMod1.strAY + "' ;";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo1 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo1; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// SATax records use the same label and columns as the previous table and continue the
			// same intRow sequence.
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo2 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo2; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// Runs the grid's change handler once, as if cell (0,0) had been edited, after all
			// three payment sources are in the grid.
			sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// When the assessee has no TDSDetails rows, the loop is skipped, but the three change
			// handlers at the end still run.
			if (rsTDSDetails.Rows.Count > 0)
			{
				var loopTo3 = rsTDSDetails.Rows.Count - 1;
				for (intTry = 0; intTry <= loopTo3; intTry++)
				{
					// All three grids are checked for growth before the record is classified. Only
					// the grid whose counter advances keeps growing, so each grid ends with at
					// most one unused row added past its data.
					if (intRow26Q >= sprTDS26QB_Sheet1.RowCount)
					{
						sprTDS26QB_Sheet1.RowCount += 1;
					}
					if (intRow16A >= sprTDS16A_Sheet1.RowCount)
					{
						sprTDS16A_Sheet1.RowCount += 1;
					}
					if (intRowTCS >= sprTCS_Sheet1.RowCount)
					{
						sprTCS_Sheet1.RowCount += 1;
					}
					// Routing order: an exact, case-sensitive "TCS" in TDSTCS goes to sprTCS.
					// Otherwise, either of the two listed descriptions or a false CheckPAN result
					// for DeductorTAN sends the record to sprTDS26QB. Everything else goes to
					// sprTDS16A. The non-short-circuit | calls CheckPAN for every non-TCS record.
					if (Operators.CompareString(rsTDSDetails.Rows[intTry]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						// A non-blank TDSFor, after trimming, selects the "O - Other PAN" layout.
						// In that layout OthPAN goes in column 2, and TaxDeducted and
						// AmountClaimed sit one column to the right of their "S - Self" places.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "O - Other PAN";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 2].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// Amounts pass through Val and back to text, so "1500.50" is shown as
							// "1500.5" and a blank becomes "0".
							sprTCS_Sheet1.Cells[intRowTCS, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));

							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						else
						{
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "S - Self";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 9].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						// The brought-forward columns are filled only for a positive
						// AmountBroughtfd. DeductedYear also passes through Val here, so only its
						// leading number is kept, while the other two grids copy it as text.
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTCS_Sheet1.Cells[intRowTCS, 3].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["DeductedYear"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 4].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						intRowTCS += 1;
					}
					else if ((Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0) | (Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0) | (TPITRMod1.CheckPAN(rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString()) == false))
					{
						// The deductor identifier goes to column 3 in both layouts of this grid;
						// the brought-forward columns 5 and 6 are filled only for a positive
						// amount.
						sprTDS26QB_Sheet1.Cells[intRow26Q, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 5].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS26QB_Sheet1.Cells[intRow26Q, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// The section code is the trimmed text before the first dash, checking the
						// en dash before the hyphen; "194IA – Sale" gives "194IA". Text with no
						// dash is kept whole after trimming.
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "O - Other PAN";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// Other PAN rows put AmountClaimed in both columns 9 and 10 and
							// OthIncome in column 8. Self rows put TaxDeducted in column 7 and
							// AmountClaimed only in column 10.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							// Maps the description to a two-letter head code in column 15. The
							// match is exact and case-sensitive, and a description that matches no
							// case leaves column 15 unchanged.
							string switchExpr = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							// AmountCarryfd is copied as raw text without Val, unlike the other
							// amounts, so a blank value stays blank.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "S - Self";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr1 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr1)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// The spouse columns 11 to 13 are filled only when TDSSpouse, after
						// trimming, is exactly "Yes".
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 12].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 13].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						intRow26Q += 1;
					}
					else
					{
						// The columns in this grid sit one place to the left of the same fields in
						// sprTDS26QB. Brought-forward values here are written for any nonzero
						// AmountBroughtfd, negative included.
						sprTDS16A_Sheet1.Cells[intRow16A, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) != 0d)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 4].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "O - Other PAN";
							sprTDS16A_Sheet1.Cells[intRow16A, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// Other PAN rows put AmountClaimed in both columns 8 and 9, OthIncome
							// in column 7, and OthPAN in both column 1 and column 12.
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							//Pan
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							// Uses the same head-code mapping as sprTDS26QB, in column 14, plus
							// "NA" for the 194N description.
							string switchExpr2 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr2)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "S - Self";
							sprTDS16A_Sheet1.Cells[intRow16A, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr3 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr3)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// Column 12 is also where Other PAN rows put OthPAN, so an Other PAN
						// record with TDSSpouse "Yes" ends with SpousePAN there.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						intRow16A += 1;
					}
				}

			}
			// Releases the TDSDetails table once the three grids have been written.
			rsTDSDetails.Dispose();
			// Runs the change handlers after every TDSDetails row has been placed, as if cell
			// (0,0) of each grid had been edited.
			sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
		}

		/// <summary>
		/// Stores spr115TDPaymentDetails in the shared TPITRMod1.activeSpread on mouse-down, so
		/// shared code that reads that field acts on this grid until the field is assigned again.
		/// </summary>
		private void spr115TDPaymentDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr115TDPaymentDetails;
		}
	}
} // ElveTra
