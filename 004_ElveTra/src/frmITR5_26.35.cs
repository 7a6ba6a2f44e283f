/*
 * Loads one assessee's saved data for a single assessment year from a series of schedule tables
 * and copies it into the form's spreadsheet sheets and text boxes. Every block follows the same
 * path: it builds a query from TPITRMod1.intAssesseeNo and TPITRMod1.strAY into the shared
 * TPITRMod1.strsql, fetches rows with Connect.GetTable, grows the target sheet when needed, and
 * writes one table row per sheet row, with each column mapped to a fixed cell index. Multi-row
 * tables fill grids. Single-row tables fill text boxes from their first row only. After some grids
 * are filled, their Change handlers are called with null arguments so those handlers run on the
 * freshly loaded cells.
 */
#pragma warning disable RedundantCast, RedundantStringFormatCall

using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_26
	{
		/// <summary>
		/// Fills every foreign-income, foreign-asset, pass-through, TSPA and 115TD area of the form
		/// in one pass. Blocks run in a fixed order, and each one overwrites TPITRMod1.strsql and
		/// tblITR. When the method returns, strsql holds the Schedule115TDPaymentDetails query.
		/// </summary>
		private void FillOtherSchedule()
		{
			// Loop index reused by every block. Each for loop resets it to 0, so no value carries
			// from one block into the next.
			int I;
			// Holds the country text before the first hyphen for the blocks that shorten the
			// stored name. It is reset to an empty string at the start of each row so a blank name
			// never inherits the previous row's value.
			string Country;
			DataTable tblITR = new DataTable();
			// The assessee number is concatenated as a bare number, while the year on the next
			// line is wrapped in single quotes, so the final text reads "... where AssesseeNo=<n>
			// and AY='<year>'".
			TPITRMod1.strsql = (string)("select * from ScheduleFSI where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			// The cast closes before the trailing quote is appended. The resulting string is the
			// same as appending all parts in one expression.
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			// Inclusive upper bound for the loop. With zero fetched rows it is -1, so the loop
			// body never runs and the sheet is left untouched.
			int withEndIndex = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex; I++)
			{
				if (sprITR2SchdFSI_Sheet1.Rows.Count < tblITR.Rows.Count)
					sprITR2SchdFSI_Sheet1.RowCount += 1;
				// Columns 0 to 8 of this grid follow the ScheduleFSI column order shown here.
				// Reordering either side shifts values into the wrong cells.
				sprITR2SchdFSI_Sheet1.Cells[I, 0].Text = tblITR.Rows[I]["CountryName"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["TIN"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["IncomeHead"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["IncomeOutsideIndia"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["TaxPaid"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["TaxPayable"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["TaxRelief"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[I, 8].Text = tblITR.Rows[I]["RelevantArticle"].ToString();
			}
			TPITRMod1.strsql = (string)("select * from ScheduleTR where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex1 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex1; I++)
			{
				if (sprITR2SchdTR_Sheet1.Rows.Count <= I)
					sprITR2SchdTR_Sheet1.RowCount += 1;
				sprITR2SchdTR_Sheet1.Cells[I, 0].Text = tblITR.Rows[I]["CountryName"].ToString();
				sprITR2SchdTR_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprITR2SchdTR_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["TIN"].ToString();
				sprITR2SchdTR_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["TotalTaxPaid"].ToString();
				// Shows the sum of two relief columns in one cell. Val turns blank or non-numeric
				// text into 0 and reads only a leading number, so "1500" and "" give 1500, and
				// "200" and "50" give 250.
				sprITR2SchdTR_Sheet1.Cells[I, 4].Text = Conversions.ToString(Conversion.Val(tblITR.Rows[I]["TaxReliefClaimed90"].ToString()) + Conversion.Val(tblITR.Rows[I]["TaxReliefClaimed91"].ToString()));
				sprITR2SchdTR_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["TaxRelevantArticle"].ToString();
			}
			// Called directly with null sender and arguments after the TR grid is loaded, so
			// whatever that handler derives from the grid is based on the values just written.
			sprITR2SchdTR_Change(null, null);
			TPITRMod1.strsql = (string)("select * from ScheduleFAA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			// A fresh DataTable is created, but it is replaced at once by the table GetTable
			// returns.
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex2 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex2; I++)
			{
				if (sprSchITR2FAA_Sheet1.Rows.Count <= I)
					sprSchITR2FAA_Sheet1.RowCount += 1;
				Country = "";
				// Binary, case-sensitive compare against the empty string. Only a non-empty name
				// is split, and an empty one leaves Country as an empty string.
				if (Operators.CompareString(tblITR.Rows[I]["CountryName"].ToString(), "", false) != 0)
				{
					// Keeps only the text before the first hyphen. "ABC-12" becomes "ABC", and a
					// name with no hyphen is kept whole.
					Country = tblITR.Rows[I]["CountryName"].ToString().Split('-')[0];
				}
				sprSchITR2FAA_Sheet1.Cells[I, 0].Text = Country;
				sprSchITR2FAA_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprSchITR2FAA_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["NameOfBank"].ToString();
				sprSchITR2FAA_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["AddressOfBank"].ToString();
				// This cell and the balance and code cells below are assigned through Value with a
				// string, while the other cells use Text.
				sprSchITR2FAA_Sheet1.Cells[I, 4].Value = tblITR.Rows[I]["ZipCode"].ToString();
				sprSchITR2FAA_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["AccountNo"].ToString();
				sprSchITR2FAA_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["OwnerStatus"].ToString();
				sprSchITR2FAA_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["AccountDate"].ToString();
				sprSchITR2FAA_Sheet1.Cells[I, 8].Value = tblITR.Rows[I]["PeakBalance"].ToString();
				sprSchITR2FAA_Sheet1.Cells[I, 9].Value = tblITR.Rows[I]["InterestAccrued"].ToString();
				sprSchITR2FAA_Sheet1.Cells[I, 10].Value = tblITR.Rows[I]["SwiftCode"].ToString();
			}
			TPITRMod1.strsql = (string)("select * from ScheduleFAB where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex3 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex3; I++)
			{
				// FAB, FAC, FAD, FAF and FAG all follow the FAA pattern: grow the sheet by one row
				// when needed, shorten the country name at the first hyphen, then copy the columns
				// by fixed index.
				if (sprITR2SchFAB_Sheet1.Rows.Count <= I)
					sprITR2SchFAB_Sheet1.RowCount += 1;
				Country = "";
				if (Operators.CompareString(tblITR.Rows[I]["CountryName"].ToString(), "", false) != 0)
				{
					Country = tblITR.Rows[I]["CountryName"].ToString().Split('-')[0];
				}
				sprITR2SchFAB_Sheet1.Cells[I, 0].Text = Country;
				sprITR2SchFAB_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["NatureOfEntity"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["NameOfEntity"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["AddressOfEntity"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["NatureInterest"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["DateSince"].ToString();
				// Columns 7 to 10, 12 and 13 are set through Value and the rest through Text, all
				// from the row's string form.
				sprITR2SchFAB_Sheet1.Cells[I, 7].Value = tblITR.Rows[I]["TotalInvestment"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 8].Value = tblITR.Rows[I]["IncomeAccrued"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 9].Value = tblITR.Rows[I]["NatureOfIncome"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 10].Value = tblITR.Rows[I]["InterestAmount"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 11].Text = tblITR.Rows[I]["Schedule"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 12].Value = tblITR.Rows[I]["ItemNumber"].ToString();
				sprITR2SchFAB_Sheet1.Cells[I, 13].Value = tblITR.Rows[I]["ZipCode"].ToString();
			}
			TPITRMod1.strsql = (string)("select * from ScheduleFAC where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex4 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex4; I++)
			{
				if (sprITR2SchFAC_Sheet1.Rows.Count <= I)
					sprITR2SchFAC_Sheet1.RowCount += 1;
				Country = "";
				if (Operators.CompareString(tblITR.Rows[I]["CountryName"].ToString(), "", false) != 0)
				{
					Country = tblITR.Rows[I]["CountryName"].ToString().Split('-')[0];
				}
				sprITR2SchFAC_Sheet1.Cells[I, 0].Text = Country;
				sprITR2SchFAC_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprITR2SchFAC_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["ProAddress"].ToString();
				// Only the FAC block upper-cases Ownership. FAD copies its Ownership column as
				// stored.
				sprITR2SchFAC_Sheet1.Cells[I, 3].Text = Strings.UCase(tblITR.Rows[I]["Ownership"].ToString());
				sprITR2SchFAC_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["DateAquisition"].ToString();
				sprITR2SchFAC_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["TotalInvestment"].ToString();
				sprITR2SchFAC_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["IncomeDerivedFrom"].ToString();
				sprITR2SchFAC_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["NatureOfIncome"].ToString();
				sprITR2SchFAC_Sheet1.Cells[I, 8].Text = tblITR.Rows[I]["InterestAmount"].ToString();
				sprITR2SchFAC_Sheet1.Cells[I, 9].Text = tblITR.Rows[I]["Schedule"].ToString();
				sprITR2SchFAC_Sheet1.Cells[I, 10].Text = tblITR.Rows[I]["ItemNumber"].ToString();
				sprITR2SchFAC_Sheet1.Cells[I, 11].Text = tblITR.Rows[I]["ZipCode"].ToString();
			}
			TPITRMod1.strsql = (string)("select * from ScheduleFAD where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex5 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex5; I++)
			{
				if (sprITR2SchFAD_Sheet1.Rows.Count <= I)
					sprITR2SchFAD_Sheet1.RowCount += 1;
				Country = "";
				if (Operators.CompareString(tblITR.Rows[I]["CountryName"].ToString(), "", false) != 0)
				{
					Country = tblITR.Rows[I]["CountryName"].ToString().Split('-')[0];
				}
				sprITR2SchFAD_Sheet1.Cells[I, 0].Text = Country;
				sprITR2SchFAD_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["NatureOfAsset"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["Ownership"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["DateAquisition"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["TotalInvestment"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["IncomeDerivedFrom"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["NatureOfIncome"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 8].Text = tblITR.Rows[I]["InterestAmount"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 9].Text = tblITR.Rows[I]["Schedule"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 10].Text = tblITR.Rows[I]["ItemNumber"].ToString();
				sprITR2SchFAD_Sheet1.Cells[I, 11].Text = tblITR.Rows[I]["ZipCode"].ToString();
			}
			TPITRMod1.strsql = (string)("select * from ScheduleFAE where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex6 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex6; I++)
			{
				if (sprITR2SchFAE_Sheet1.Rows.Count <= I)
					sprITR2SchFAE_Sheet1.RowCount += 1;
				// Unlike the blocks above, FAE writes the country name unsplit and places it, the
				// code and the zip code in the last three columns instead of the first two.
				sprITR2SchFAE_Sheet1.Cells[I, 0].Text = tblITR.Rows[I]["IntitutionName"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["IntitutionAdd"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["AccountHolderName"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["AccountNo"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["PeakBanlance"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["IncomeAccrued"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["IncomeAccruedAmt"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["InterestAmount"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 8].Text = tblITR.Rows[I]["Schedule"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 9].Text = tblITR.Rows[I]["ItemNumber"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 10].Text = tblITR.Rows[I]["CountryName"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 11].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprITR2SchFAE_Sheet1.Cells[I, 12].Text = tblITR.Rows[I]["ZipCode"].ToString();
			}

			TPITRMod1.strsql = (string)("select * from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			// Empties the previous table's rows before the variable is pointed at a new table. The
			// same Clear, new and GetTable sequence repeats for the next two custodial, equity and
			// insurance blocks.
			tblITR.Clear();
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex7 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex7; I++)
			{
				if (sprSchITR2FA2_Sheet1.Rows.Count <= I)
					sprSchITR2FA2_Sheet1.RowCount += 1;
				// The three foreign-account blocks that follow copy CountryName as stored, with no
				// hyphen split.
				sprSchITR2FA2_Sheet1.Cells[I, 0].Text = tblITR.Rows[I]["CountryName"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["FinancialInstName"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["FinancialInstAddress"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["ZipCode"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["AccountNumber"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["FinStatus"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["AccOpenDate"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 8].Text = tblITR.Rows[I]["PeakBalanceDuringPeriod"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 9].Text = tblITR.Rows[I]["ClosingBalance"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 10].Text = tblITR.Rows[I]["GrossAmtPaidCredited"].ToString();
				sprSchITR2FA2_Sheet1.Cells[I, 11].Text = tblITR.Rows[I]["NatureOfAmount"].ToString();
			}
			TPITRMod1.strsql = (string)("select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR.Clear();
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex8 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex8; I++)
			{
				if (sprSchITR2FA3_Sheet1.Rows.Count <= I)
					sprSchITR2FA3_Sheet1.RowCount += 1;
				sprSchITR2FA3_Sheet1.Cells[I, 0].Text = tblITR.Rows[I]["CountryName"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["NameOfEntity"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["AddressOfEntity"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["ZipCode"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["NatureOfEntity"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["InterestAcquiringDate"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["InitialValOfInvstmnt"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 8].Text = tblITR.Rows[I]["PeakBalanceDuringPeriod"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 9].Text = tblITR.Rows[I]["ClosingBalance"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 10].Text = tblITR.Rows[I]["TotGrossAmtPaidCredited"].ToString();
				sprSchITR2FA3_Sheet1.Cells[I, 11].Text = tblITR.Rows[I]["TotGrossProceeds"].ToString();
			}
			TPITRMod1.strsql = (string)("select * from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR.Clear();
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex9 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex9; I++)
			{
				if (sprSchITR2FA4_Sheet1.Rows.Count <= I)
					sprSchITR2FA4_Sheet1.RowCount += 1;
				sprSchITR2FA4_Sheet1.Cells[I, 0].Text = tblITR.Rows[I]["CountryName"].ToString();
				sprSchITR2FA4_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprSchITR2FA4_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["FinancialInstName"].ToString();
				sprSchITR2FA4_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["FinancialInstAddress"].ToString();
				sprSchITR2FA4_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["ZipCode"].ToString();
				sprSchITR2FA4_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["ContractDate"].ToString();
				sprSchITR2FA4_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["CashValOrSurrenderVal"].ToString();
				sprSchITR2FA4_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["TotGrossAmtPaidCredited"].ToString();
			}
			// Country is set to an empty string before the FAF block, and it is reset again for
			// each row inside the loop.
			Country = "";
			TPITRMod1.strsql = (string)("select * from ScheduleFAF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex10 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex10; I++)
			{
				if (sprITR2SchFAF_Sheet1.Rows.Count <= I)
					sprITR2SchFAF_Sheet1.RowCount += 1;
				Country = "";
				if (Operators.CompareString(tblITR.Rows[I]["CountryName"].ToString(), "", false) != 0)
				{
					Country = tblITR.Rows[I]["CountryName"].ToString().Split('-')[0];
				}
				sprITR2SchFAF_Sheet1.Cells[I, 0].Text = Country;
				sprITR2SchFAF_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["TrustName"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["TrustAddress"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["TrusteeName"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["TrusteeAddress"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["SettlorName"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["SettlorAddress"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 8].Text = tblITR.Rows[I]["BeneficiaryName"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 9].Text = tblITR.Rows[I]["BeneficiaryAdd"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 10].Text = tblITR.Rows[I]["DateSince"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 11].Text = tblITR.Rows[I]["IncomeDerived"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 12].Text = tblITR.Rows[I]["IncomeDerivedAmt"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 13].Text = tblITR.Rows[I]["InterestAmount"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 14].Text = tblITR.Rows[I]["Schedule"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 15].Text = tblITR.Rows[I]["ItemNumber"].ToString();
				sprITR2SchFAF_Sheet1.Cells[I, 16].Text = tblITR.Rows[I]["ZipCode"].ToString();
			}
			TPITRMod1.strsql = (string)("select * from ScheduleFAG where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex11 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex11; I++)
			{
				if (sprITR2SchFAG_Sheet1.Rows.Count <= I)
					sprITR2SchFAG_Sheet1.RowCount += 1;
				Country = "";
				if (Operators.CompareString(tblITR.Rows[I]["CountryName"].ToString(), "", false) != 0)
				{
					Country = tblITR.Rows[I]["CountryName"].ToString().Split('-')[0];
				}
				sprITR2SchFAG_Sheet1.Cells[I, 0].Text = Country;
				sprITR2SchFAG_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["CountryCode"].ToString();
				sprITR2SchFAG_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["PersonName"].ToString();
				sprITR2SchFAG_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["PersonAddress"].ToString();
				sprITR2SchFAG_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["IncomeDerived"].ToString();
				sprITR2SchFAG_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["NatureOfIncome"].ToString();
				sprITR2SchFAG_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["WhetherTaxable"].ToString();
				sprITR2SchFAG_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["InterestAmount"].ToString();
				sprITR2SchFAG_Sheet1.Cells[I, 8].Text = tblITR.Rows[I]["Schedule"].ToString();
				sprITR2SchFAG_Sheet1.Cells[I, 9].Text = tblITR.Rows[I]["ItemNumber"].ToString();
				sprITR2SchFAG_Sheet1.Cells[I, 10].Text = tblITR.Rows[I]["ZipCode"].ToString();
			}
			// Pass-through income rows. This block grows its sheet by a different rule from the
			// schedule grids above.
			TPITRMod1.strsql = (string)("select * from SchedulePTI where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex12 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex12; I++)
			{
				if (I >= sprPTI_Sheet1.RowCount - 1)
					sprPTI_Sheet1.RowCount += 1;
				sprPTI_Sheet1.Cells[I, 0].Text = tblITR.Rows[I]["InvstmntCvrdUs115UA115UB"].ToString();
				sprPTI_Sheet1.Cells[I, 1].Text = tblITR.Rows[I]["BusinessName"].ToString();
				sprPTI_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["BusinessPAN"].ToString();
				sprPTI_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["IncomeHead"].ToString();
				sprPTI_Sheet1.Cells[I, 4].Text = tblITR.Rows[I]["SecCode"].ToString();
				sprPTI_Sheet1.Cells[I, 5].Text = tblITR.Rows[I]["IncomeAmt"].ToString();
				sprPTI_Sheet1.Cells[I, 6].Text = tblITR.Rows[I]["IncInvestFnd"].ToString();
				sprPTI_Sheet1.Cells[I, 7].Text = tblITR.Rows[I]["NetIncomeLoss"].ToString();
				sprPTI_Sheet1.Cells[I, 8].Text = tblITR.Rows[I]["TDSAmt"].ToString();
			}
			// Runs the PTI grid's Change handler once after all pass-through rows are in place,
			// again with null sender and arguments.
			sprPTI_Change(null, null);

			TPITRMod1.strsql = (string)("Select * from ScheduleTSPADtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "' ";
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			// Only the first matching row is read. When no row exists, the TSPA text boxes keep
			// whatever text they already had.
			if (tblITR.Rows.Count > 0)
			{
				// Passing the stored value through Val and back to text normalizes it. A blank
				// becomes "0" and "0012.50" becomes "12.5", so these boxes always show a plain
				// number.
				txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(Conversion.Val(tblITR.Rows[0]["AmtPrimaryAdjUs92CE_2A"].ToString()));

				txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Conversion.Val(tblITR.Rows[0]["AdditionalIncTax18PercAbove"].ToString()));
				txtSurcharge12Perc.Text = Conversions.ToString(Conversion.Val(tblITR.Rows[0]["Surcharge12Perc"].ToString()));
				txtHealthEducationCess.Text = Conversions.ToString(Conversion.Val(tblITR.Rows[0]["HealthEducationCess"].ToString()));
				txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(tblITR.Rows[0]["TotalAdditionalTax"].ToString()));
				txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(tblITR.Rows[0]["TaxesPaid"].ToString()));
				txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(tblITR.Rows[0]["NetTaxPayable"].ToString()));
			}
			TPITRMod1.strsql = (string)("select * from ScheduleTSPA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "' ";
			tblITR = new DataTable();
			tblITR = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex13 = tblITR.Rows.Count - 1;
			for (I = 0; I <= withEndIndex13; I++)
			{
				// Same spare-row rule as the PTI grid: the payment grid ends with one empty row
				// after the last loaded payment.
				if (I >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
					sprTPSAPaymentDetails_Sheet1.RowCount += 1;
				sprTPSAPaymentDetails_Sheet1.Cells[I, 0].Text = tblITR.Rows[I]["BSRCode"].ToString();
				// Bank and branch are joined with no separator, and only leading and trailing
				// spaces are trimmed. "Bank " and "Main" give "Bank Main", while "Bank" and "Main"
				// give "BankMain".
				sprTPSAPaymentDetails_Sheet1.Cells[I, 1].Text = Strings.Trim(tblITR.Rows[I]["BankName"].ToString() + tblITR.Rows[I]["BranchName"].ToString());
				sprTPSAPaymentDetails_Sheet1.Cells[I, 2].Text = tblITR.Rows[I]["DepositDate"].ToString();
				sprTPSAPaymentDetails_Sheet1.Cells[I, 3].Text = tblITR.Rows[I]["ChallanSrNo"].ToString();
				// The amount is stored through Value as the row's text, whereas the 115TD payment
				// block below stores a number produced by Val.
				sprTPSAPaymentDetails_Sheet1.Cells[I, 4].Value = tblITR.Rows[I]["Amount"].ToString();
			}
			// Releases the last table fetched through tblITR. The 115TD blocks use their own
			// variables from here on.
			tblITR.Dispose();
			DataTable tbl;
			tbl = new DataTable();
			TPITRMod1.strsql = (string)("select * from Schedule115TD where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			tbl = Connect.GetTable(TPITRMod1.strsql);
			// As with TSPA, only row 0 is read, and with no row the 115TD text boxes are left
			// unchanged.
			if (tbl.Rows.Count > 0)
			{
				txt115TD_1.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["AggregateFMV"].ToString()));
				txt115TD_2.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["LessTotLiable"].ToString()));
				txt115TD_3.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["AssetsNetValue"].ToString()));
				txt115TD_4i.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["FMVSec10"].ToString()));
				txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["FMV12AB"].ToString()));
				txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["FMV115TD"].ToString()));
				txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["FMVTot"].ToString()));
				txt115TD_5.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["AssestLiable"].ToString()));
				txt115TD_6.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["AccretedIncome"].ToString()));
				txt115TD_7.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["AdditionalIncome"].ToString()));
				txt115TD_8.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["Interest115TE"].ToString()));
				// The date column is copied as raw text. Sending it through Val would keep only a
				// leading number, so it is the one 115TD field not normalized.
				txt115TD_9.Text = tbl.Rows[0]["SpecifyDate115TD"].ToString();
				txt115TD_10.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["AdditionalTAXandINT"].ToString()));
				txt115TD_11.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["PaidTAXandINT"].ToString()));
				txt115TD_12.Text = Conversions.ToString(Conversion.Val(tbl.Rows[0]["NetPayable"].ToString()));
			}
			tbl.Dispose();

			DataTable tblForeign;
			TPITRMod1.strsql = (string)("select * from Schedule115TDPaymentDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString());
			TPITRMod1.strsql = (string)(TPITRMod1.strsql + " and AY='" + TPITRMod1.strAY) + "'";
			// Fetched straight into a new variable without creating an empty DataTable first.
			tblForeign = Connect.GetTable(TPITRMod1.strsql);

			int withEndIndex14 = tblForeign.Rows.Count - 1;
			for (I = 0; I <= withEndIndex14; I++)
			{
				// Follows the spare-row rule, so this grid also ends with one empty row after the
				// loaded payments.
				if (I >= spr115TDPaymentDetails_Sheet1.RowCount - 1)
					spr115TDPaymentDetails_Sheet1.RowCount += 1;
				spr115TDPaymentDetails_Sheet1.Cells[I, 0].Text = tblForeign.Rows[I]["BSRCode"].ToString();
				spr115TDPaymentDetails_Sheet1.Cells[I, 1].Text = tblForeign.Rows[I]["BankName"].ToString();
				spr115TDPaymentDetails_Sheet1.Cells[I, 2].Text = tblForeign.Rows[I]["DateofDeposit"].ToString();
				spr115TDPaymentDetails_Sheet1.Cells[I, 3].Text = tblForeign.Rows[I]["ChallanSrNo"].ToString();
				// The cell gets a numeric value from Val, so a blank or non-numeric amount appears
				// as 0 rather than as text.
				spr115TDPaymentDetails_Sheet1.Cells[I, 4].Value = Conversion.Val(tblForeign.Rows[I]["paidAmount"].ToString());
			}
			// Runs the payment grid's Change handler once after loading, with null arguments,
			// before the table is disposed.
			spr115TDPaymentDetails_Change(null, null);
			tblForeign.Dispose();
		}
	}
}
