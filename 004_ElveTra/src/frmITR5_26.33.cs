/*
 * Loads the current assessee's donation records for the current assessment year into the form's
 * donation grids. FillDonations reads the Donation table and sends each record, by its strDonation
 * text, to one of four sheets (80GA, 80GB, 80GC, 80GD), which FillDonationRow fills. It then reads
 * Donation80GGA twice, once for the 80RA sheet and once for the 80GGA sheet. Each group's Change
 * handler is called directly, with null arguments, only after that group's cells are written. The
 * SQL is built from TPITRMod1.intAssesseeNo and strAY and left in TPITRMod1.strsql.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
		private void FillDonations()
		{
			DataTable dataTable = new DataTable();
			// Each sheet has its own counter, so every sheet fills from row 0 however categories
			// interleave: records GA, GB, GA land in 80GA rows 0 and 1 and 80GB row 0.
			int rowGA = 0;
			int rowGB = 0;
			int rowGC = 0;
			int rowGD = 0;

			// The assessment year is quoted and passed through SqlText first; the assessee number
			// is an int and goes in unquoted.
			TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
				{
					DataRow row = dataTable.Rows[i];
					string donation = DonationText(row, "strDonation");
					// Matching is exact and case-sensitive, and text that matches no case is
					// skipped without being shown anywhere.
					switch (donation)
					{
						case "National Defence Fund":
						case "Maharashtra Chief Minister's Relief Fund":
						case "Prime Minister's National Relief Fund":
						case "Prime Minister's Armenia Earthquake Relief Fund":
						case "National Foundation for Communal Harmony":
						case "Approved University or Educational Institution of National Eminence":
						case "Africa (Public Contribution-India) Fund":
						case "Donations having no monitory ceiling":
						case "Chief Minister Relief Fund":
						case "Clean Ganga Fund":
						// DonationText turns a null strDonation into an empty string, so such
						// records match here and go to the 80GA sheet.
						case "":
						case "National Children's Fund":
						case "Zila Saksharta Samiti":
						case "National Blood Transfusion Council and State Council for Blood Transfusion":
						case "State Govt for the Medical Relief to the poor":
						case "Central Welfare Fund of the Air Force":
						case "Central Welfare Fund of the Indian Naval Benevolent":
						case "Central Welfare Fund of the Army":
						case "Andhra Pradesh Chief Minister Cyclone Relief Fund":
						case "National Illness Assistance Fund":
						case "Lieutenant Govt Relief Fund":
						case "National Sport Fund":
						case "National Cultural Fund":
						case "Technology Development and Application Fund":
						case "Swachh Bharat Kosh":
						case "National fund for control of Drug Abuse":
						case "PM Cares Fund":
						case "Donations deductible 100% of without Qualifying amount":
							FillDonationRow(spr80GA_Sheet1, rowGA, row, false);
							rowGA++;
							break;
						case "Prime Minister's Drought Relief Fund":
						case "Jawaharlal Nehru Memorial Fund":
						case "Indira Gandhi Memorial Trust":
						case "Rajiv Gandhi Foundation":
						case "Donations deductible 50% of without Qualifying amount":
							FillDonationRow(spr80GB_Sheet1, rowGB, row, false);
							rowGB++;
							break;
						case "Donations deductible 100% of Qualifying amount":
							FillDonationRow(spr80GC_Sheet1, rowGC, row, false);
							rowGC++;
							break;
						case "Donations deductible 50% of Qualifying amount":
							// Only the 80GD sheet passes true, which adds an ArnNbr column and
							// shifts every amount column one place right.
							FillDonationRow(spr80GD_Sheet1, rowGD, row, true);
							rowGD++;
							break;
					}
				}
			}
			// The handlers run even when no Donation rows were found, in the order GB, GA, GC, GD.
			spr80GB_Change(null, null);
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);

			TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
			{
				// The sheet grows once i reaches its last row, so one spare row always stays below
				// the data: with RowCount 3 and three records, i=2 raises RowCount to 4, leaving
				// row 3 empty.
				if (i >= spr80RA_Sheet1.RowCount - 1)
				{
					spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1;
				}
				DataRow row = dataTable.Rows[i];
				// Every value, amounts included, is copied as text with ToString, so a DBNull
				// column shows as an empty cell.
				spr80RA_Sheet1.Cells[i, 0].Text = row["DonationFor"].ToString();
				spr80RA_Sheet1.Cells[i, 1].Text = row["Address1"].ToString();
				spr80RA_Sheet1.Cells[i, 2].Text = row["City"].ToString();
				spr80RA_Sheet1.Cells[i, 3].Text = row["State"].ToString();
				spr80RA_Sheet1.Cells[i, 4].Text = row["PinCode"].ToString();
				spr80RA_Sheet1.Cells[i, 5].Text = row["PAN"].ToString();
				spr80RA_Sheet1.Cells[i, 6].Text = row["CashDonation"].ToString();
				spr80RA_Sheet1.Cells[i, 7].Text = row["DonationAmt"].ToString();
				spr80RA_Sheet1.Cells[i, 8].Text = row["DonationTotal"].ToString();
				spr80RA_Sheet1.Cells[i, 9].Text = row["DonationEligible"].ToString();
			}
			spr80RA_Change(null, null);

			// The 80GGA sheet reads the same table but has strDonation in column 0, so every other
			// field sits one column further right than on 80RA.
			TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
			{
				if (i >= spr80GGA_Sheet1.RowCount - 1)
				{
					spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1;
				}
				DataRow row = dataTable.Rows[i];
				spr80GGA_Sheet1.Cells[i, 0].Text = row["strDonation"].ToString();
				spr80GGA_Sheet1.Cells[i, 1].Text = row["DonationFor"].ToString();
				spr80GGA_Sheet1.Cells[i, 2].Text = row["Address1"].ToString();
				spr80GGA_Sheet1.Cells[i, 3].Text = row["City"].ToString();
				spr80GGA_Sheet1.Cells[i, 4].Text = row["State"].ToString();
				spr80GGA_Sheet1.Cells[i, 5].Text = row["PinCode"].ToString();
				spr80GGA_Sheet1.Cells[i, 6].Text = row["PAN"].ToString();
				spr80GGA_Sheet1.Cells[i, 7].Text = row["CashDonation"].ToString();
				spr80GGA_Sheet1.Cells[i, 8].Text = row["DonationAmt"].ToString();
				spr80GGA_Sheet1.Cells[i, 9].Text = row["DonationTotal"].ToString();
				spr80GGA_Sheet1.Cells[i, 10].Text = row["DonationEligible"].ToString();
			}
			spr80GGA_Change(null, null);
		}

		private void FillDonationRow(SheetView sheet, int rowIndex, DataRow row, bool withArn)
		{
			// Adds at most one row, so the caller must pass row indexes in sequence, as the
			// per-sheet counters do.
			if (rowIndex >= sheet.RowCount)
			{
				sheet.RowCount = sheet.RowCount + 1;
			}
			sheet.Cells[rowIndex, 0].Text = DonationText(row, "DonationFor");
			sheet.Cells[rowIndex, 1].Text = DonationText(row, "Address1");
			sheet.Cells[rowIndex, 2].Text = DonationText(row, "City");
			sheet.Cells[rowIndex, 3].Text = DonationText(row, "State");
			sheet.Cells[rowIndex, 4].Text = DonationText(row, "PinCode");
			sheet.Cells[rowIndex, 5].Text = DonationText(row, "PAN");
			int amountCol = 6;
			if (withArn)
			{
				sheet.Cells[rowIndex, 6].Text = DonationText(row, "ArnNbr");
				amountCol = 7;
			}
			// Conversion.Val reads the leading number of the text and gives 0 for an empty string,
			// so a missing cash amount becomes 0.
			sheet.Cells[rowIndex, amountCol].Value = Conversion.Val(row["CashDonation"].ToString());
			// The non-cash part is the total less the cash part: DonationAmt 5000 with
			// CashDonation 2000 gives 3000, and the next cell adds the two back to 5000.
			sheet.Cells[rowIndex, amountCol + 1].Value = Conversion.Val(row["DonationAmt"].ToString()) - Conversion.Val(row["CashDonation"].ToString());
			sheet.Cells[rowIndex, amountCol + 2].Value = Conversion.Val(sheet.Cells[rowIndex, amountCol].Value) + Conversion.Val(sheet.Cells[rowIndex, amountCol + 1].Value);
			sheet.Cells[rowIndex, amountCol + 3].Value = Conversion.Val(row["DonationDeductibleAmt"].ToString());
			// These two columns use ToString directly rather than DonationText.
			sheet.Cells[rowIndex, amountCol + 4].Text = row["TransactionRefr"].ToString();
			sheet.Cells[rowIndex, amountCol + 5].Text = row["IFSCCode"].ToString();
		}

		/// <summary>
		/// Returns an empty string for a DBNull value and otherwise the value converted with
		/// Conversions.ToString.
		/// </summary>
		private static string DonationText(DataRow row, string column)
		{
			object value = row[column];
			return Information.IsDBNull(value) ? "" : Conversions.ToString(value);
		}
	}
}
