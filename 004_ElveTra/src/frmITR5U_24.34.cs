/*
 * Loads saved tax-return schedules for one assessee and assessment year from the database into
 * this form's spreadsheet grids and text boxes. FillOtherSchedule runs one query per schedule
 * table, filtering on TPITRMod1.intAssesseeNo and the quoted TPITRMod1.strAY. Each query string is
 * stored in the shared field TPITRMod1.strsql and then passed to Connect.GetTable. Multi-row
 * tables are copied row by row into a grid, which grows as needed. Single-row tables fill text
 * boxes. After the TR, PTI and 115TD payment grids are loaded, their change handlers are called
 * directly with null sender and arguments.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_24 : Form
	{
		/// <summary>
		/// Prepares a value to sit inside a single-quoted SQL literal by doubling each apostrophe,
		/// so "O'Neil" becomes "O''Neil". A null input is treated as an empty string, so the result
		/// is never null.
		/// </summary>
		private static string SqlQuote(string value)
		{
			return (value ?? "").Replace("'", "''");
		}

		/// <summary>
		/// Runs a fixed series of loads, one after another, and each section reuses the same loop
		/// counter. Grid rows beyond the number of rows loaded are not cleared here, so they keep
		/// whatever they held before. A section whose table returns no rows leaves its grid or text
		/// boxes untouched.
		/// </summary>
		private void FillOtherSchedule()
		{
			int num = 0;
			DataTable dataTable = new DataTable();
			// The assessee number is appended as an unquoted numeric literal, while the assessment
			// year goes through SqlQuote inside quotes. Each later section overwrites strsql in
			// the same way.
			TPITRMod1.strsql = "select * from ScheduleFSI where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// Integer arithmetic in this block, including the Count - 1 bounds and every
			// RowCount++ and num++, throws OverflowException instead of wrapping.
			checked
			{
				// The loop bound is the last row index, so an empty table gives -1 and the loop
				// body never runs.
				int num2 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num2; num++)
				{
					// This grid grows by one row per pass while it is shorter than the result set.
					// For example, with 2 sheet rows and 5 data rows, passes 0, 1 and 2 raise the
					// row count to 3, 4 and 5, so row num always exists before it is written.
					if (sprITR2SchdFSI_Sheet1.Rows.Count < dataTable.Rows.Count)
					{
						sprITR2SchdFSI_Sheet1.RowCount++;
					}
					// Grid columns 0 to 8 follow a fixed order of database columns, so changing
					// the grid layout means changing these indexes too.
					sprITR2SchdFSI_Sheet1.Cells[num, 0].Text = dataTable.Rows[num]["CountryName"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["TIN"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["IncomeHead"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["IncomeOutsideIndia"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["TaxPaid"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["TaxPayable"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["TaxRelief"].ToString();
					sprITR2SchdFSI_Sheet1.Cells[num, 8].Text = dataTable.Rows[num]["RelevantArticle"].ToString();
				}
				// The TR schedule reuses the same DataTable variable, which now points to the new
				// result.
				TPITRMod1.strsql = "select * from ScheduleTR where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num3 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num3; num++)
				{
					// Grows the sheet only when row num does not exist yet. Starting from 0 rows,
					// each pass adds exactly one row, so the sheet ends with at least as many rows
					// as there are records.
					if (sprITR2SchdTR_Sheet1.Rows.Count <= num)
					{
						sprITR2SchdTR_Sheet1.RowCount++;
					}
					sprITR2SchdTR_Sheet1.Cells[num, 0].Text = dataTable.Rows[num]["CountryName"].ToString();
					sprITR2SchdTR_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprITR2SchdTR_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["TIN"].ToString();
					sprITR2SchdTR_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["TotalTaxPaid"].ToString();
					// The relief column shows the sum of two stored fields. Conversion.Val reads
					// the leading number of each text and treats blank or non-numeric text as 0,
					// so "1500" and "250.5" give 1750.5, and "" and "300" give 300.
					sprITR2SchdTR_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[num]["TaxReliefClaimed90"].ToString()) + Conversion.Val(dataTable.Rows[num]["TaxReliefClaimed91"].ToString()));
					sprITR2SchdTR_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["TaxRelevantArticle"].ToString();
				}
				// Invokes the TR grid's change handler directly after all TR rows are written,
				// with null sender and event arguments.
				sprITR2SchdTR_Change(null, null);
				TPITRMod1.strsql = "select * from ScheduleFAA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num4 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num4; num++)
				{
					if (sprSchITR2FAA_Sheet1.Rows.Count <= num)
					{
						sprSchITR2FAA_Sheet1.RowCount++;
					}
					string text = "";
					// CompareString with a false text-compare flag is a binary comparison, so this
					// is true for any non-empty country name.
					if (Operators.CompareString(dataTable.Rows[num]["CountryName"].ToString(), "", false) != 0)
					{
						// Keeps only the text before the first hyphen: "IN-Something" gives "IN",
						// and a name with no hyphen is kept whole. A blank name leaves the cell
						// empty.
						text = dataTable.Rows[num]["CountryName"].ToString().Split('-')[0];
					}
					sprSchITR2FAA_Sheet1.Cells[num, 0].Text = text;
					sprSchITR2FAA_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprSchITR2FAA_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["NameOfBank"].ToString();
					sprSchITR2FAA_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["AddressOfBank"].ToString();
					// Zip code, balance, interest and SWIFT columns are assigned through Value
					// rather than Text, but they still receive strings.
					sprSchITR2FAA_Sheet1.Cells[num, 4].Value = dataTable.Rows[num]["ZipCode"].ToString();
					sprSchITR2FAA_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["AccountNo"].ToString();
					sprSchITR2FAA_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["OwnerStatus"].ToString();
					sprSchITR2FAA_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["AccountDate"].ToString();
					sprSchITR2FAA_Sheet1.Cells[num, 8].Value = dataTable.Rows[num]["PeakBalance"].ToString();
					sprSchITR2FAA_Sheet1.Cells[num, 9].Value = dataTable.Rows[num]["InterestAccrued"].ToString();
					sprSchITR2FAA_Sheet1.Cells[num, 10].Value = dataTable.Rows[num]["SwiftCode"].ToString();
				}
				// Schedules FAB, FAC, FAD, FAF and FAG repeat the FAA pattern: grow the sheet on
				// demand, trim the country name at the first hyphen, then copy columns by fixed
				// index.
				TPITRMod1.strsql = "select * from ScheduleFAB where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num5 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num5; num++)
				{
					if (sprITR2SchFAB_Sheet1.Rows.Count <= num)
					{
						sprITR2SchFAB_Sheet1.RowCount++;
					}
					string text2 = "";
					if (Operators.CompareString(dataTable.Rows[num]["CountryName"].ToString(), "", false) != 0)
					{
						text2 = dataTable.Rows[num]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAB_Sheet1.Cells[num, 0].Text = text2;
					sprITR2SchFAB_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["NatureOfEntity"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["NameOfEntity"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["AddressOfEntity"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["NatureInterest"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["DateSince"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 7].Value = dataTable.Rows[num]["TotalInvestment"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 8].Value = dataTable.Rows[num]["IncomeAccrued"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 9].Value = dataTable.Rows[num]["NatureOfIncome"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 10].Value = dataTable.Rows[num]["InterestAmount"].ToString();
					// Schedule and ItemNumber columns are copied as stored, with no lookup or
					// validation.
					sprITR2SchFAB_Sheet1.Cells[num, 11].Text = dataTable.Rows[num]["Schedule"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 12].Value = dataTable.Rows[num]["ItemNumber"].ToString();
					sprITR2SchFAB_Sheet1.Cells[num, 13].Value = dataTable.Rows[num]["ZipCode"].ToString();
				}
				TPITRMod1.strsql = "select * from ScheduleFAC where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num6 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num6; num++)
				{
					if (sprITR2SchFAC_Sheet1.Rows.Count <= num)
					{
						sprITR2SchFAC_Sheet1.RowCount++;
					}
					string text3 = "";
					if (Operators.CompareString(dataTable.Rows[num]["CountryName"].ToString(), "", false) != 0)
					{
						text3 = dataTable.Rows[num]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAC_Sheet1.Cells[num, 0].Text = text3;
					sprITR2SchFAC_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprITR2SchFAC_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["ProAddress"].ToString();
					// Ownership is upper-cased before display. The FAD grid at the matching column
					// below copies it unchanged.
					sprITR2SchFAC_Sheet1.Cells[num, 3].Text = Strings.UCase(dataTable.Rows[num]["Ownership"].ToString());
					sprITR2SchFAC_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["DateAquisition"].ToString();
					sprITR2SchFAC_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["TotalInvestment"].ToString();
					sprITR2SchFAC_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["IncomeDerivedFrom"].ToString();
					sprITR2SchFAC_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["NatureOfIncome"].ToString();
					sprITR2SchFAC_Sheet1.Cells[num, 8].Text = dataTable.Rows[num]["InterestAmount"].ToString();
					sprITR2SchFAC_Sheet1.Cells[num, 9].Text = dataTable.Rows[num]["Schedule"].ToString();
					sprITR2SchFAC_Sheet1.Cells[num, 10].Text = dataTable.Rows[num]["ItemNumber"].ToString();
					sprITR2SchFAC_Sheet1.Cells[num, 11].Text = dataTable.Rows[num]["ZipCode"].ToString();
				}
				TPITRMod1.strsql = "select * from ScheduleFAD where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num7 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num7; num++)
				{
					if (sprITR2SchFAD_Sheet1.Rows.Count <= num)
					{
						sprITR2SchFAD_Sheet1.RowCount++;
					}
					string text4 = "";
					if (Operators.CompareString(dataTable.Rows[num]["CountryName"].ToString(), "", false) != 0)
					{
						text4 = dataTable.Rows[num]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAD_Sheet1.Cells[num, 0].Text = text4;
					sprITR2SchFAD_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["NatureOfAsset"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["Ownership"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["DateAquisition"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["TotalInvestment"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["IncomeDerivedFrom"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["NatureOfIncome"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 8].Text = dataTable.Rows[num]["InterestAmount"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 9].Text = dataTable.Rows[num]["Schedule"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 10].Text = dataTable.Rows[num]["ItemNumber"].ToString();
					sprITR2SchFAD_Sheet1.Cells[num, 11].Text = dataTable.Rows[num]["ZipCode"].ToString();
				}
				// FAE rows are copied without trimming the country name, and its country columns
				// come last (10 and 11) rather than first.
				TPITRMod1.strsql = "select * from ScheduleFAE where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num8 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num8; num++)
				{
					if (sprITR2SchFAE_Sheet1.Rows.Count <= num)
					{
						sprITR2SchFAE_Sheet1.RowCount++;
					}
					sprITR2SchFAE_Sheet1.Cells[num, 0].Text = dataTable.Rows[num]["IntitutionName"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["IntitutionAdd"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["AccountHolderName"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["AccountNo"].ToString();
					// The column name is read exactly as spelled here. Renaming it to match the
					// other tables' spelling would make the lookup fail at runtime.
					sprITR2SchFAE_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["PeakBanlance"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["IncomeAccrued"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["IncomeAccruedAmt"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["InterestAmount"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 8].Text = dataTable.Rows[num]["Schedule"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 9].Text = dataTable.Rows[num]["ItemNumber"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 10].Text = dataTable.Rows[num]["CountryName"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 11].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprITR2SchFAE_Sheet1.Cells[num, 12].Text = dataTable.Rows[num]["ZipCode"].ToString();
				}
				TPITRMod1.strsql = "select * from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				// Clear empties the previous result's rows before the variable is pointed at a new
				// table. The same step is repeated before the next two queries.
				dataTable.Clear();
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num9 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num9; num++)
				{
					if (sprSchITR2FA2_Sheet1.Rows.Count <= num)
					{
						sprSchITR2FA2_Sheet1.RowCount++;
					}
					// The three custodial, equity and insurance grids show the full country name,
					// without the hyphen split used for the FA grids.
					sprSchITR2FA2_Sheet1.Cells[num, 0].Text = dataTable.Rows[num]["CountryName"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["FinancialInstName"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["FinancialInstAddress"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["ZipCode"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["AccountNumber"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["FinStatus"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["AccOpenDate"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 8].Text = dataTable.Rows[num]["PeakBalanceDuringPeriod"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 9].Text = dataTable.Rows[num]["ClosingBalance"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 10].Text = dataTable.Rows[num]["GrossAmtPaidCredited"].ToString();
					sprSchITR2FA2_Sheet1.Cells[num, 11].Text = dataTable.Rows[num]["NatureOfAmount"].ToString();
				}
				TPITRMod1.strsql = "select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable.Clear();
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num10 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num10; num++)
				{
					if (sprSchITR2FA3_Sheet1.Rows.Count <= num)
					{
						sprSchITR2FA3_Sheet1.RowCount++;
					}
					sprSchITR2FA3_Sheet1.Cells[num, 0].Text = dataTable.Rows[num]["CountryName"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["NameOfEntity"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["AddressOfEntity"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["ZipCode"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["NatureOfEntity"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["InterestAcquiringDate"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["InitialValOfInvstmnt"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 8].Text = dataTable.Rows[num]["PeakBalanceDuringPeriod"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 9].Text = dataTable.Rows[num]["ClosingBalance"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 10].Text = dataTable.Rows[num]["TotGrossAmtPaidCredited"].ToString();
					sprSchITR2FA3_Sheet1.Cells[num, 11].Text = dataTable.Rows[num]["TotGrossProceeds"].ToString();
				}
				// The cash-value insurance grid uses only columns 0 to 7.
				TPITRMod1.strsql = "select * from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable.Clear();
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num11 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num11; num++)
				{
					if (sprSchITR2FA4_Sheet1.Rows.Count <= num)
					{
						sprSchITR2FA4_Sheet1.RowCount++;
					}
					sprSchITR2FA4_Sheet1.Cells[num, 0].Text = dataTable.Rows[num]["CountryName"].ToString();
					sprSchITR2FA4_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprSchITR2FA4_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["FinancialInstName"].ToString();
					sprSchITR2FA4_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["FinancialInstAddress"].ToString();
					sprSchITR2FA4_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["ZipCode"].ToString();
					sprSchITR2FA4_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["ContractDate"].ToString();
					sprSchITR2FA4_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["CashValOrSurrenderVal"].ToString();
					sprSchITR2FA4_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["TotGrossAmtPaidCredited"].ToString();
				}
				// Declared outside the loop but reset at the start of each row, so a blank country
				// name never inherits the previous row's trimmed value.
				string text5 = "";
				TPITRMod1.strsql = "select * from ScheduleFAF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num12 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num12; num++)
				{
					if (sprITR2SchFAF_Sheet1.Rows.Count <= num)
					{
						sprITR2SchFAF_Sheet1.RowCount++;
					}
					text5 = "";
					if (Operators.CompareString(dataTable.Rows[num]["CountryName"].ToString(), "", false) != 0)
					{
						text5 = dataTable.Rows[num]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAF_Sheet1.Cells[num, 0].Text = text5;
					sprITR2SchFAF_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["TrustName"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["TrustAddress"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["TrusteeName"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["TrusteeAddress"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["SettlorName"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["SettlorAddress"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 8].Text = dataTable.Rows[num]["BeneficiaryName"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 9].Text = dataTable.Rows[num]["BeneficiaryAdd"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 10].Text = dataTable.Rows[num]["DateSince"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 11].Text = dataTable.Rows[num]["IncomeDerived"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 12].Text = dataTable.Rows[num]["IncomeDerivedAmt"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 13].Text = dataTable.Rows[num]["InterestAmount"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 14].Text = dataTable.Rows[num]["Schedule"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 15].Text = dataTable.Rows[num]["ItemNumber"].ToString();
					sprITR2SchFAF_Sheet1.Cells[num, 16].Text = dataTable.Rows[num]["ZipCode"].ToString();
				}
				TPITRMod1.strsql = "select * from ScheduleFAG where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num13 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num13; num++)
				{
					if (sprITR2SchFAG_Sheet1.Rows.Count <= num)
					{
						sprITR2SchFAG_Sheet1.RowCount++;
					}
					string text6 = "";
					if (Operators.CompareString(dataTable.Rows[num]["CountryName"].ToString(), "", false) != 0)
					{
						text6 = dataTable.Rows[num]["CountryName"].ToString().Split('-')[0];
					}
					sprITR2SchFAG_Sheet1.Cells[num, 0].Text = text6;
					sprITR2SchFAG_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["CountryCode"].ToString();
					sprITR2SchFAG_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["PersonName"].ToString();
					sprITR2SchFAG_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["PersonAddress"].ToString();
					sprITR2SchFAG_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["IncomeDerived"].ToString();
					sprITR2SchFAG_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["NatureOfIncome"].ToString();
					sprITR2SchFAG_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["WhetherTaxable"].ToString();
					sprITR2SchFAG_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["InterestAmount"].ToString();
					sprITR2SchFAG_Sheet1.Cells[num, 8].Text = dataTable.Rows[num]["Schedule"].ToString();
					sprITR2SchFAG_Sheet1.Cells[num, 9].Text = dataTable.Rows[num]["ItemNumber"].ToString();
					sprITR2SchFAG_Sheet1.Cells[num, 10].Text = dataTable.Rows[num]["ZipCode"].ToString();
				}
				TPITRMod1.strsql = "select * from SchedulePTI where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num14 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num14; num++)
				{
					// Unlike the earlier grids, this one grows when num reaches the last existing
					// row, which keeps one spare empty row after the data. With 3 sheet rows and 4
					// records, passes 2 and 3 each add a row, leaving 5 rows. An empty sheet also
					// works, because 0 >= -1 adds the first row.
					if (num >= sprPTI_Sheet1.RowCount - 1)
					{
						sprPTI_Sheet1.RowCount++;
					}
					sprPTI_Sheet1.Cells[num, 0].Text = dataTable.Rows[num]["InvstmntCvrdUs115UA115UB"].ToString();
					sprPTI_Sheet1.Cells[num, 1].Text = dataTable.Rows[num]["BusinessName"].ToString();
					sprPTI_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["BusinessPAN"].ToString();
					sprPTI_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["IncomeHead"].ToString();
					sprPTI_Sheet1.Cells[num, 4].Text = dataTable.Rows[num]["SecCode"].ToString();
					sprPTI_Sheet1.Cells[num, 5].Text = dataTable.Rows[num]["IncomeAmt"].ToString();
					sprPTI_Sheet1.Cells[num, 6].Text = dataTable.Rows[num]["IncInvestFnd"].ToString();
					sprPTI_Sheet1.Cells[num, 7].Text = dataTable.Rows[num]["NetIncomeLoss"].ToString();
					sprPTI_Sheet1.Cells[num, 8].Text = dataTable.Rows[num]["TDSAmt"].ToString();
				}
				// Invokes the PTI grid's change handler once, after every PTI row has been copied.
				sprPTI_Change(null, null);
				TPITRMod1.strsql = "Select * from ScheduleTSPADtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "' ";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				// Only the first matching row is read. With no row, these text boxes keep their
				// current contents.
				if (dataTable.Rows.Count > 0)
				{
					// Passing each amount through Val and back to a string turns blank or
					// non-numeric text into "0" and drops surrounding spaces, so "  12 " displays
					// as "12".
					txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["AmtPrimaryAdjUs92CE_2A"].ToString()));
					txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["AdditionalIncTax18PercAbove"].ToString()));
					txtSurcharge12Perc.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Surcharge12Perc"].ToString()));
					txtHealthEducationCess.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["HealthEducationCess"].ToString()));
					txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["TotalAdditionalTax"].ToString()));
					txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["TaxesPaid"].ToString()));
					txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["NetTaxPayable"].ToString()));
				}
				TPITRMod1.strsql = "select * from ScheduleTSPA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "' ";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num15 = dataTable.Rows.Count - 1;
				for (num = 0; num <= num15; num++)
				{
					// Uses the same grow-with-one-spare-row rule as the PTI grid.
					if (num >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
					{
						sprTPSAPaymentDetails_Sheet1.RowCount++;
					}
					sprTPSAPaymentDetails_Sheet1.Cells[num, 0].Text = dataTable.Rows[num]["BSRCode"].ToString();
					// Bank name and branch name are joined with no separator, and Trim removes
					// spaces only at the two ends. For example, "ABC" and "Main" become "ABCMain",
					// while "ABC " and "Main" keep their inner space.
					sprTPSAPaymentDetails_Sheet1.Cells[num, 1].Text = Strings.Trim(dataTable.Rows[num]["BankName"].ToString() + dataTable.Rows[num]["BranchName"].ToString());
					sprTPSAPaymentDetails_Sheet1.Cells[num, 2].Text = dataTable.Rows[num]["DepositDate"].ToString();
					sprTPSAPaymentDetails_Sheet1.Cells[num, 3].Text = dataTable.Rows[num]["ChallanSrNo"].ToString();
					// The amount is assigned through Value as the raw string, not converted with
					// Val as in the 115TD payment grid.
					sprTPSAPaymentDetails_Sheet1.Cells[num, 4].Value = dataTable.Rows[num]["Amount"].ToString();
				}
				// A fresh DataTable variable is used for the 115TD summary after this one is
				// disposed.
				dataTable.Dispose();
				DataTable dataTable2 = new DataTable();
				TPITRMod1.strsql = "select * from Schedule115TD where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				dataTable2 = Connect.GetTable(TPITRMod1.strsql);
				// As with ScheduleTSPADtls, only the first row is used, and with no row the 115TD
				// text boxes are left as they are.
				if (dataTable2.Rows.Count > 0)
				{
					txt115TD_1.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["AggregateFMV"].ToString()));
					txt115TD_2.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["LessTotLiable"].ToString()));
					txt115TD_3.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["AssetsNetValue"].ToString()));
					txt115TD_4i.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["FMVSec10"].ToString()));
					txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["FMV12AB"].ToString()));
					txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["FMV115TD"].ToString()));
					txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["FMVTot"].ToString()));
					txt115TD_5.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["AssestLiable"].ToString()));
					txt115TD_6.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["AccretedIncome"].ToString()));
					txt115TD_7.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["AdditionalIncome"].ToString()));
					txt115TD_8.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["Interest115TE"].ToString()));
					// The date is copied as raw text and not passed through Val, which would keep
					// only the leading digits of a date string.
					txt115TD_9.Text = dataTable2.Rows[0]["SpecifyDate115TD"].ToString();
					txt115TD_10.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["AdditionalTAXandINT"].ToString()));
					txt115TD_11.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["PaidTAXandINT"].ToString()));
					txt115TD_12.Text = Conversions.ToString(Conversion.Val(dataTable2.Rows[0]["NetPayable"].ToString()));
				}
				dataTable2.Dispose();
				TPITRMod1.strsql = "select * from Schedule115TDPaymentDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
				// The result table is assigned directly, and its rows drive the 115TD payment grid
				// using the same spare-row growth rule.
				DataTable dataTable3 = Connect.GetTable(TPITRMod1.strsql);
				int num16 = dataTable3.Rows.Count - 1;
				for (num = 0; num <= num16; num++)
				{
					if (num >= spr115TDPaymentDetails_Sheet1.RowCount - 1)
					{
						spr115TDPaymentDetails_Sheet1.RowCount++;
					}
					spr115TDPaymentDetails_Sheet1.Cells[num, 0].Text = dataTable3.Rows[num]["BSRCode"].ToString();
					spr115TDPaymentDetails_Sheet1.Cells[num, 1].Text = dataTable3.Rows[num]["BankName"].ToString();
					spr115TDPaymentDetails_Sheet1.Cells[num, 2].Text = dataTable3.Rows[num]["DateofDeposit"].ToString();
					spr115TDPaymentDetails_Sheet1.Cells[num, 3].Text = dataTable3.Rows[num]["ChallanSrNo"].ToString();
					// The paid amount is stored as a numeric double from Val, so blank or
					// non-numeric text becomes 0 rather than an empty cell.
					spr115TDPaymentDetails_Sheet1.Cells[num, 4].Value = Conversion.Val(dataTable3.Rows[num]["paidAmount"].ToString());
				}
				// Invokes the 115TD payment grid's change handler after its rows are loaded,
				// before the table is disposed.
				spr115TDPaymentDetails_Change(null, null);
				dataTable3.Dispose();
			}
		}
	}
}
