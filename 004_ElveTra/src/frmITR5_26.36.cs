/*
 * Loads one assessee's tax payments and tax deduction records for the current assessment year from
 * the database and copies them into the form's spreadsheet grids. Advance tax, pre-self-assessment
 * and self-assessment payments all go into one payments grid, sharing a single running row index.
 * Deduction records are then sorted into three grids: collected tax, a property/rent grid and a
 * general grid, each with its own row index. A grid grows by one row whenever the next write would
 * fall past its end, and each group of grids has its Change handler invoked directly afterwards.
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY must be set before this runs.
 */
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Fills the payment and deduction grids from four database queries. Writing starts at row
		/// 0 of each grid and the grids are not cleared first, so cells not written in a reused row
		/// keep what they held.
		/// </summary>
		private void FillScheduleTDS()
		{
			// Each counter is the next row index to write in its own grid: the general grid, the
			// collected-tax grid and the property/rent grid. Each advances only when a row is
			// actually written there.
			int sno16A = default(int);
			int snoTCS = default(int);
			int sno26QB = default(int);
			// The assessee number is appended as a number, while the year is quoted with any
			// single quote doubled. For example, a year value of A'B is sent as 'A''B'.
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			var tbl = Connect.GetTable(TPITRMod1.strsql);
			// The running row index is shared by all three payment loops, so later sources are
			// appended below earlier ones.
			int rowcnt = 0;
			int i;
			FarPoint.Win.Spread.SheetView argSheet;
			var loopTo = tbl.Rows.Count - 1;
			for (i = 0; i <= loopTo; i++)
			{
				// The grid grows before the amount test, so a skipped record can leave one spare
				// empty row. For example, with RowCount 3 and rowcnt 3, a zero-amount record
				// raises RowCount to 4. The next record sees 3 < 4 and adds nothing, so the grid
				// never gets more than one row ahead.
				if (rowcnt >= sprAdvanceTax_Sheet1.RowCount)
				{
					argSheet = sprAdvanceTax_Sheet1;
					argSheet.RowCount += 1;
				}

				// Conversion.Val reads only the leading numeric part of the text, and empty or
				// non-numeric text gives 0. Zero and negative challan amounts are therefore not
				// shown.
				if (Conversion.Val(tbl.Rows[i]["ChallanAmount"].ToString()) > 0d)
				{
					sprAdvanceTax_Sheet1.Cells[rowcnt, 0].Text = "Advance Tax";
					// BSR CODE
					sprAdvanceTax_Sheet1.Cells[rowcnt, 1].Text = tbl.Rows[i]["BSRCode"].ToString();
					// DATE OF DEPOSIT
					sprAdvanceTax_Sheet1.Cells[rowcnt, 2].Text = tbl.Rows[i]["ChallanDate"].ToString();
					// SERIAL NO.
					sprAdvanceTax_Sheet1.Cells[rowcnt, 3].Text = tbl.Rows[i]["ChallanNo"].ToString();
					// AMOUNT
					sprAdvanceTax_Sheet1.Cells[rowcnt, 4].Value = Conversion.Val(tbl.Rows[i]["ChallanAmount"].ToString());
					// Only advanced when a row was written, so skipped records leave no gaps.
					rowcnt += 1;
				}
			}
			// Second source: every record is written with no amount filter, so zero amounts
			// appear. It is labelled "SA Tax" and uses its own date, serial and amount column
			// names.
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY.Replace("'", "''") + "' ;";
			tbl = new System.Data.DataTable();
			tbl = Connect.GetTable(TPITRMod1.strsql);
			var loopTo1 = tbl.Rows.Count - 1;
			for (i = 0; i <= loopTo1; i++)
			{
				if (rowcnt >= sprAdvanceTax_Sheet1.RowCount)
				{
					argSheet = sprAdvanceTax_Sheet1;
					argSheet.RowCount += 1;
				}
				sprAdvanceTax_Sheet1.Cells[rowcnt, 0].Text = "SA Tax";
				// BSR CODE
				sprAdvanceTax_Sheet1.Cells[rowcnt, 1].Text = tbl.Rows[i]["BSRCode"].ToString();
				// DATE OF DEPOSIT
				sprAdvanceTax_Sheet1.Cells[rowcnt, 2].Text = tbl.Rows[i]["DateOfPayment"].ToString();
				// SERIAL NO.
				sprAdvanceTax_Sheet1.Cells[rowcnt, 3].Text = tbl.Rows[i]["ChallanSrNo"].ToString();
				// AMOUNT
				sprAdvanceTax_Sheet1.Cells[rowcnt, 4].Value = Conversion.Val(tbl.Rows[i]["Amount"].ToString());
				rowcnt += 1;
			}
			// Third source, also labelled "SA Tax", with the same column names and layout as the
			// previous loop. Its rows continue after the previous loop's rows.
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			tbl = new System.Data.DataTable();
			tbl = Connect.GetTable(TPITRMod1.strsql);
			var loopTo2 = tbl.Rows.Count - 1;
			for (i = 0; i <= loopTo2; i++)
			{
				if (rowcnt >= sprAdvanceTax_Sheet1.RowCount)
				{
					argSheet = sprAdvanceTax_Sheet1;
					argSheet.RowCount += 1;
				}
				sprAdvanceTax_Sheet1.Cells[rowcnt, 0].Text = "SA Tax";
				// BSR CODE
				sprAdvanceTax_Sheet1.Cells[rowcnt, 1].Text = tbl.Rows[i]["BSRCode"].ToString();
				// DATE OF DEPOSIT
				sprAdvanceTax_Sheet1.Cells[rowcnt, 2].Text = tbl.Rows[i]["DateOfPayment"].ToString();
				// SERIAL NO.
				sprAdvanceTax_Sheet1.Cells[rowcnt, 3].Text = tbl.Rows[i]["ChallanSrNo"].ToString();
				// AMOUNT
				sprAdvanceTax_Sheet1.Cells[rowcnt, 4].Value = Conversion.Val(tbl.Rows[i]["Amount"].ToString());
				rowcnt += 1;
			}
			// Runs the payments grid's Change handler once, after all three payment loops, as if
			// cell 0,0 had been edited. A new plain object is passed as the sender.
			sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
			// The deduction records for the same assessee and year are read next. Each record goes
			// into exactly one of the three deduction grids.
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			tbl = new System.Data.DataTable();
			tbl = Connect.GetTable(TPITRMod1.strsql);
			// With no records, all three grids are left as they were, but their Change handlers
			// are still invoked below.
			if (tbl.Rows.Count > 0)
			{
				var loopTo3 = tbl.Rows.Count - 1;
				for (i = 0; i <= loopTo3; i++)
				{
					// All three grids are grown before the record's target is known. So when any
					// counter reaches its grid's RowCount, that grid gains one empty row even if
					// this record goes elsewhere. For example, with all three grids at RowCount 0,
					// the first record makes each of them 1 row.
					if (sno26QB >= sprTDS26QB_Sheet1.RowCount)
					{
						argSheet = sprTDS26QB_Sheet1;
						argSheet.RowCount += 1;
					}

					if (sno16A >= sprTDS16A_Sheet1.RowCount)
					{
						argSheet = sprTDS16A_Sheet1;
						argSheet.RowCount += 1;
					}

					if (snoTCS >= sprTCS_Sheet1.RowCount)
					{
						argSheet = sprTCS_Sheet1;
						argSheet.RowCount += 1;
					}

					// This is a case-sensitive exact match: only the text "TCS" routes a record to
					// the collected-tax grid.
					if (Operators.CompareString(tbl.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						// A non-blank TDSFor after trimming marks the credit as belonging to
						// another person. Blank means self.
						if (Operators.CompareString(Strings.Trim(tbl.Rows[i]["TDSFor"].ToString()), "", false) != 0)
						{
							// In the other-person layout, columns 2, 6, 7 and 10 are filled and
							// the self-only columns 5, 8 and 9 are left untouched.
							sprTCS_Sheet1.Cells[snoTCS, 0].Text = "O - Other Person";
							// TAN NAME
							sprTCS_Sheet1.Cells[snoTCS, 1].Text = tbl.Rows[i]["DeductorTAN"].ToString();
							// Other PAN
							sprTCS_Sheet1.Cells[snoTCS, 2].Text = tbl.Rows[i]["OthPAN"].ToString();
							// Tax Credit are Claimed for
							sprTCS_Sheet1.Cells[snoTCS, 6].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["TaxDeducted"].ToString()));
							// Amount claimed
							sprTCS_Sheet1.Cells[snoTCS, 7].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountClaimed"].ToString()));
							// CARRY FORWARD LOSS
							sprTCS_Sheet1.Cells[snoTCS, 10].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountCarryfd"].ToString()));
						}
						else
						{
							// In the self layout, the deducted amount goes to column 5 and the
							// spouse amount and PAN go to columns 8 and 9. The spouse amount is
							// copied as raw text, not parsed.
							sprTCS_Sheet1.Cells[snoTCS, 0].Text = "S - Self";
							// TAN NAME
							sprTCS_Sheet1.Cells[snoTCS, 1].Text = tbl.Rows[i]["DeductorTAN"].ToString();
							// Amt Self
							sprTCS_Sheet1.Cells[snoTCS, 5].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["TaxDeducted"].ToString()));
							// Amount claimed
							sprTCS_Sheet1.Cells[snoTCS, 7].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountClaimed"].ToString()));
							// Amt Spouse
							sprTCS_Sheet1.Cells[snoTCS, 8].Text = tbl.Rows[i]["SpouseAmount"].ToString();
							sprTCS_Sheet1.Cells[snoTCS, 9].Text = tbl.Rows[i]["SpousePAN"].ToString();
							// CARRY FORWARD LOSS
							sprTCS_Sheet1.Cells[snoTCS, 10].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountCarryfd"].ToString()));
						}
						// Year and brought-forward amount are filled only when that amount parses
						// above zero, in both layouts.
						if (Conversion.Val(tbl.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
						{
							// Year of deduction
							sprTCS_Sheet1.Cells[snoTCS, 3].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["DeductedYear"].ToString()));
							// AMOUNT
							sprTCS_Sheet1.Cells[snoTCS, 4].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountBroughtfd"].ToString()));
						}
						// One collected-tax row is used per record, whichever layout applied.
						snoTCS += 1;
					}
					else
					{
						// A record goes to the property/rent grid when its description is exactly
						// one of the two listed texts, or when TPITRMod1.CheckPAN returns false
						// for its deductor TAN field. The non-short-circuit | means CheckPAN is
						// called for every non-TCS record. All other records go to the general
						// grid.
						if (Operators.CompareString(tbl.Rows[i]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0 | Operators.CompareString(tbl.Rows[i]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0 | !TPITRMod1.CheckPAN(tbl.Rows[i]["DeductorTAN"].ToString()))
						{
							// In this grid the deductor identifier sits in column 3 and the
							// section code in column 17.
							sprTDS26QB_Sheet1.Cells[sno26QB, 3].Text = tbl.Rows[i]["DeductorTAN"].ToString();
							// AMOUNT 
							if (Conversion.Val(tbl.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
							{
								// The year is copied as raw text, while the amount is parsed with
								// Val.
								sprTDS26QB_Sheet1.Cells[sno26QB, 5].Text = tbl.Rows[i]["DeductedYear"].ToString();
								sprTDS26QB_Sheet1.Cells[sno26QB, 6].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountBroughtfd"].ToString()));
							}
							// SECTION 
							if (tbl.Rows[i]["Section"].ToString().Contains("–"))
							{
								// The section is cut at the first en dash, or else at the first
								// hyphen, and the part before it is trimmed. For example, "XY -
								// text" gives "XY", and "XY" alone stays "XY". The en dash is
								// checked first, so text containing both is cut at the en dash.
								sprTDS26QB_Sheet1.Cells[sno26QB, 17].Text = tbl.Rows[i]["Section"].ToString().Split('–')[0].Trim();
							}
							else if (tbl.Rows[i]["Section"].ToString().Contains("-"))
							{
								sprTDS26QB_Sheet1.Cells[sno26QB, 17].Text = tbl.Rows[i]["Section"].ToString().Split('-')[0].Trim();
							}
							else
							{
								sprTDS26QB_Sheet1.Cells[sno26QB, 17].Text = tbl.Rows[i]["Section"].ToString().Trim();
							}

							// Other-PAN rows store the claimed amount in both columns 9 and 10,
							// along with the other person's income.
							if (Operators.CompareString(Strings.Trim(tbl.Rows[i]["TDSFor"].ToString()), "", false) != 0)
							{
								sprTDS26QB_Sheet1.Cells[sno26QB, 0].Text = "O - Other PAN";
								sprTDS26QB_Sheet1.Cells[sno26QB, 1].Text = tbl.Rows[i]["OthPAN"].ToString();
								// Tax Credit are Claimed for
								sprTDS26QB_Sheet1.Cells[sno26QB, 10].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountClaimed"].ToString()));
								// Total Amount Claimed
								sprTDS26QB_Sheet1.Cells[sno26QB, 9].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountClaimed"].ToString()));
								// Other Person Income
								sprTDS26QB_Sheet1.Cells[sno26QB, 8].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["OthIncome"].ToString()));
								// CARRY FORWARD LOSS
								sprTDS26QB_Sheet1.Cells[sno26QB, 14].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountPaid"].ToString()));
								// The trimmed description maps to a two-letter head code in column
								// 15. The two special descriptions map to HP and CG. A description
								// matching no case leaves column 15 unchanged.
								switch (Strings.Trim(tbl.Rows[i]["Description"].ToString()))
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "HP";
											break;
										}

									case "from Business / Profession":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "BP";
											break;
										}

									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "CG";
											break;
										}

									case "from Other Sources":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "OS";
											break;
										}

									case "from Exempt Income":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "EI";
											break;
										}
								}
								// The carried-forward amount is copied as raw text, so empty or
								// non-numeric values appear as they are.
								sprTDS26QB_Sheet1.Cells[sno26QB, 16].Text = tbl.Rows[i]["AmountCarryfd"].ToString();
							}
							else
							{
								// Self rows fill columns 7, 10 and 14 and leave the other-person
								// columns 1, 8 and 9 untouched.
								sprTDS26QB_Sheet1.Cells[sno26QB, 0].Text = "S - Self";
								// Amt Self
								sprTDS26QB_Sheet1.Cells[sno26QB, 7].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["TaxDeducted"].ToString()));
								// Tax Credit beeing Claimed for
								sprTDS26QB_Sheet1.Cells[sno26QB, 10].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountClaimed"].ToString()));
								// CARRY FORWARD LOSS
								sprTDS26QB_Sheet1.Cells[sno26QB, 14].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountPaid"].ToString()));
								// This is the same description-to-code mapping as the other-PAN
								// branch.
								switch (Strings.Trim(tbl.Rows[i]["Description"].ToString()))
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "HP";
											break;
										}

									case "from Business / Profession":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "BP";
											break;
										}

									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "CG";
											break;
										}

									case "from Other Sources":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "OS";
											break;
										}

									case "from Exempt Income":
										{
											sprTDS26QB_Sheet1.Cells[sno26QB, 15].Value = "EI";
											break;
										}
								}
								sprTDS26QB_Sheet1.Cells[sno26QB, 16].Text = tbl.Rows[i]["AmountCarryfd"].ToString();
							}
							// One property/rent row is used per routed record.
							sno26QB += 1;
						}
						else
						{
							// The general grid uses the same fields as the property/rent grid, but
							// its columns are shifted one to the left.
							sprTDS16A_Sheet1.Cells[sno16A, 3].Text = tbl.Rows[i]["DeductorTAN"].ToString();
							// AMOUNT 
							if (Conversion.Val(tbl.Rows[i]["AmountBroughtfd"].ToString()) != 0d)
							{
								sprTDS16A_Sheet1.Cells[sno16A, 4].Text = tbl.Rows[i]["DeductedYear"].ToString();
								sprTDS16A_Sheet1.Cells[sno16A, 5].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountBroughtfd"].ToString()));
							}
							// SECTION 
							if (tbl.Rows[i]["Section"].ToString().Contains("–"))
							{
								// This is the same en-dash-then-hyphen cut as in the property/rent
								// grid, written to column 16.
								sprTDS16A_Sheet1.Cells[sno16A, 16].Text = tbl.Rows[i]["Section"].ToString().Split('–')[0].Trim();
							}
							else if (tbl.Rows[i]["Section"].ToString().Contains("-"))
							{
								sprTDS16A_Sheet1.Cells[sno16A, 16].Text = tbl.Rows[i]["Section"].ToString().Split('-')[0].Trim();
							}
							else
							{
								sprTDS16A_Sheet1.Cells[sno16A, 16].Text = tbl.Rows[i]["Section"].ToString().Trim();
							}

							if (Operators.CompareString(Strings.Trim(tbl.Rows[i]["TDSFor"].ToString()), "", false) != 0)
							{
								sprTDS16A_Sheet1.Cells[sno16A, 0].Text = "O - Other PAN";
								sprTDS16A_Sheet1.Cells[sno16A, 1].Text = tbl.Rows[i]["OthPAN"].ToString();
								// Tax Credit are Claimed for
								sprTDS16A_Sheet1.Cells[sno16A, 9].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountClaimed"].ToString()));
								// Total Amount Claimed
								sprTDS16A_Sheet1.Cells[sno16A, 8].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountClaimed"].ToString()));
								// Other Person Income
								sprTDS16A_Sheet1.Cells[sno16A, 7].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["OthIncome"].ToString()));
								// The other PAN is written twice: to column 1 and again to column
								// 12.
								sprTDS16A_Sheet1.Cells[sno16A, 12].Text = tbl.Rows[i]["OthPAN"].ToString();
								// CARRY FORWARD LOSS
								sprTDS16A_Sheet1.Cells[sno16A, 13].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountPaid"].ToString()));
								// This description is not trimmed, so padded text matches no case
								// and leaves column 14 as it was. This grid also maps the 194N
								// description to "NA".
								switch (tbl.Rows[i]["Description"].ToString())
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "HP";
											break;
										}

									case "from Business / Profession":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "BP";
											break;
										}

									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "CG";
											break;
										}

									case "from Other Sources":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "OS";
											break;
										}

									case "from Exempt Income":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "EI";
											break;
										}

									case "TDS Deducted u/s 194N":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "NA";
											break;
										}
								}
								// This is raw text, as in the property/rent grid.
								sprTDS16A_Sheet1.Cells[sno16A, 15].Text = tbl.Rows[i]["AmountCarryfd"].ToString();
							}
							else
							{
								// Self rows fill columns 6, 9 and 13 and the head code.
								sprTDS16A_Sheet1.Cells[sno16A, 0].Text = "S - Self";
								// Amt Self
								sprTDS16A_Sheet1.Cells[sno16A, 6].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["TaxDeducted"].ToString()));
								// Tax Credit beeing Claimed for
								sprTDS16A_Sheet1.Cells[sno16A, 9].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountClaimed"].ToString()));
								// CARRY FORWARD LOSS
								sprTDS16A_Sheet1.Cells[sno16A, 13].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["AmountPaid"].ToString()));
								// This uses the same untrimmed mapping as the other-PAN branch,
								// including the 194N case.
								switch (tbl.Rows[i]["Description"].ToString())
								{
									case "from House Property":
									case "Rent Paid by Ind/HUF u/s 194IB":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "HP";
											break;
										}

									case "from Business / Profession":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "BP";
											break;
										}

									case "from Capital Gain":
									case "Sales of Immovable Property u/s 194IA":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "CG";
											break;
										}

									case "from Other Sources":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "OS";
											break;
										}

									case "from Exempt Income":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "EI";
											break;
										}

									case "TDS Deducted u/s 194N":
										{
											sprTDS16A_Sheet1.Cells[sno16A, 14].Value = "NA";
											break;
										}
								}
								sprTDS16A_Sheet1.Cells[sno16A, 15].Text = tbl.Rows[i]["AmountCarryfd"].ToString();
							}
							// One general-grid row is used per record routed here.
							sno16A += 1;
						}
					}
				}
			}
			// Only the last table fetched is disposed here.
			tbl.Dispose();
			// Each deduction grid's Change handler runs once, after every record is placed, in
			// this order: property/rent, general, then collected tax. Each is called as if cell
			// 0,0 had been edited.
			sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
		}
	}
}
