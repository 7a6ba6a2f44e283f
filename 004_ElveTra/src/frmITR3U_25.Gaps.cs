/*
 * Loads donation records into the 80G, 80GGA and 80RA grids, writes profit-and-loss and trading
 * tables back to FinAmountDetails, and keeps on-screen totals in step with grid and text-box
 * edits. Queries go through Connect, with the last SQL text kept in TPITRMod1.strsql and the
 * assessee, AY and FY read from TPITRMod1. Fill methods write cells first and then call the change
 * handlers directly, so totals reflect the loaded rows. Control properties with synchronized
 * setters move handlers from an old control to its replacement, and several health-insurance boxes
 * share one handler, so editing any of them refreshes the same capped total.
 */
using ElvaTec;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing.Drawing2D;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;
using VB = Microsoft.VisualBasic;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR3U_24MainJson;

// Members that the files of frmITR3U_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR3U_25
    {

		/// <summary>
		/// Reads the Donation rows for the current assessee and AY and sorts each one into one of
		/// four grids by its strDonation text. It then fills the 80GGA and 80RA grids from
		/// Donation80GGA. Each grid's change handler is called once its rows are in place. Rows are
		/// written from the top of each grid, starting at row 0.
		/// </summary>
		private void FillDonations()
		{
			// This empty table is replaced straight away by the result of Connect.GetTable, so
			// only that result is ever read.
			DataTable dataTable = new DataTable();
			// Each of the four grids keeps its own write position, so its rows pack from row 0
			// with no gaps even when groups are mixed in the query result. For example, rows typed
			// A, B, A land in GA rows 0 and 1 and GB row 0.
			int rowGA = 0;
			int rowGB = 0;
			int rowGC = 0;
			int rowGD = 0;
			// The assessee number goes in as plain text. Each single quote in the AY is doubled,
			// so an AY that contains a quote still forms one valid SQL literal.
			string commandText = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
			// The command is kept in the shared TPITRMod1.strsql before it runs, so that field
			// holds the last query this method issued.
			TPITRMod1.strsql = commandText;
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// With no rows the loop is skipped, but the four change handlers below still run and
			// recompute their totals from whatever the grids already hold.
			if (dataTable.Rows.Count > 0)
			{
				// The bound is inclusive and the arithmetic is checked, so an overflow throws
				// instead of wrapping.
				int lastRow = checked(dataTable.Rows.Count - 1);
				for (int i = 0; i <= lastRow; i = checked(i + 1))
				{
					// A DBNull strDonation becomes "", which matches the empty-string case and
					// sends the row to the 80GA grid. Text that matches no case label is skipped,
					// and that row never appears in any grid. Matching is exact and
					// case-sensitive.
					string text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["strDonation"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["strDonation"])));
					switch (text)
					{
						// Each named fund below, the empty type and the generic "100% without
						// qualifying amount" type all go to spr80GA.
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
							// The grid grows by exactly one row only when the write position
							// reaches its current row count. A grid that already has enough rows
							// keeps its size.
							if (rowGA >= spr80GA_Sheet1.RowCount)
							{
								spr80GA_Sheet1.RowCount = checked(spr80GA_Sheet1.RowCount + 1);
							}
							// Columns 0 to 5 take the payee name, address, city, state, pin code
							// and PAN from the row. A DBNull in any of them becomes an empty
							// string.
							spr80GA_Sheet1.Cells[rowGA, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GA_Sheet1.Cells[rowGA, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GA_Sheet1.Cells[rowGA, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GA_Sheet1.Cells[rowGA, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GA_Sheet1.Cells[rowGA, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GA_Sheet1.Cells[rowGA, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							// Column 6 holds the cash part. Column 7 is the rest, worked out as
							// DonationAmt minus CashDonation. For example, DonationAmt 5000 and
							// CashDonation 1000 give 1000 and 4000. A DBNull amount reads as 0,
							// because its ToString is empty and Val reads empty text as 0.
							spr80GA_Sheet1.Cells[rowGA, 6].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GA_Sheet1.Cells[rowGA, 7].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							// Column 8 adds back the two cells just written instead of reading
							// DonationAmt again. With the figures above it is 1000 + 4000 = 5000.
							spr80GA_Sheet1.Cells[rowGA, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[rowGA, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[rowGA, 7].Value));
							// The deductible amount is copied from the stored row and is not
							// recalculated here.
							spr80GA_Sheet1.Cells[rowGA, 9].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							// The transaction reference and IFSC are copied as text through
							// ToString, so a DBNull shows as an empty cell.
							spr80GA_Sheet1.Cells[rowGA, 10].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GA_Sheet1.Cells[rowGA, 11].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							// The position moves only after a row is written, so at the end it
							// equals the number of rows placed in this grid.
							rowGA = checked(rowGA + 1);
							break;
						// These funds and the generic "50% without qualifying amount" type go to
						// spr80GB. That grid uses the same twelve-column layout as spr80GA.
						case "Prime Minister's Drought Relief Fund":
						case "Jawaharlal Nehru Memorial Fund":
						case "Indira Gandhi Memorial Trust":
						case "Rajiv Gandhi Foundation":
						case "Donations deductible 50% of without Qualifying amount":
							if (rowGB >= spr80GB_Sheet1.RowCount)
							{
								spr80GB_Sheet1.RowCount = checked(spr80GB_Sheet1.RowCount + 1);
							}
							spr80GB_Sheet1.Cells[rowGB, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GB_Sheet1.Cells[rowGB, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GB_Sheet1.Cells[rowGB, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GB_Sheet1.Cells[rowGB, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GB_Sheet1.Cells[rowGB, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GB_Sheet1.Cells[rowGB, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							spr80GB_Sheet1.Cells[rowGB, 6].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GB_Sheet1.Cells[rowGB, 7].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GB_Sheet1.Cells[rowGB, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[rowGB, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[rowGB, 7].Value));
							spr80GB_Sheet1.Cells[rowGB, 9].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GB_Sheet1.Cells[rowGB, 10].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GB_Sheet1.Cells[rowGB, 11].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGB = checked(rowGB + 1);
							break;
						// Only this exact text goes to spr80GC, which again uses the twelve-column
						// layout.
						case "Donations deductible 100% of Qualifying amount":
							if (rowGC >= spr80GC_Sheet1.RowCount)
							{
								spr80GC_Sheet1.RowCount = checked(spr80GC_Sheet1.RowCount + 1);
							}
							spr80GC_Sheet1.Cells[rowGC, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GC_Sheet1.Cells[rowGC, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GC_Sheet1.Cells[rowGC, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GC_Sheet1.Cells[rowGC, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GC_Sheet1.Cells[rowGC, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GC_Sheet1.Cells[rowGC, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							spr80GC_Sheet1.Cells[rowGC, 6].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GC_Sheet1.Cells[rowGC, 7].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GC_Sheet1.Cells[rowGC, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[rowGC, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[rowGC, 7].Value));
							spr80GC_Sheet1.Cells[rowGC, 9].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GC_Sheet1.Cells[rowGC, 10].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GC_Sheet1.Cells[rowGC, 11].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGC = checked(rowGC + 1);
							break;
						// This type goes to spr80GD. Its layout differs: ArnNbr sits in column 6,
						// which moves the amounts to columns 7 to 10 and the reference and IFSC to
						// 11 and 12.
						case "Donations deductible 50% of Qualifying amount":
							if (rowGD >= spr80GD_Sheet1.RowCount)
							{
								spr80GD_Sheet1.RowCount = checked(spr80GD_Sheet1.RowCount + 1);
							}
							spr80GD_Sheet1.Cells[rowGD, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GD_Sheet1.Cells[rowGD, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GD_Sheet1.Cells[rowGD, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GD_Sheet1.Cells[rowGD, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GD_Sheet1.Cells[rowGD, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GD_Sheet1.Cells[rowGD, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							// ArnNbr is filled only in this grid. A DBNull becomes an empty
							// string.
							spr80GD_Sheet1.Cells[rowGD, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["ArnNbr"])));
							spr80GD_Sheet1.Cells[rowGD, 7].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GD_Sheet1.Cells[rowGD, 8].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							// Here column 9 is the cash-plus-other total, the same figure the
							// other three grids keep in column 8.
							spr80GD_Sheet1.Cells[rowGD, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[rowGD, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[rowGD, 8].Value));
							spr80GD_Sheet1.Cells[rowGD, 10].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GD_Sheet1.Cells[rowGD, 11].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GD_Sheet1.Cells[rowGD, 12].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGD = checked(rowGD + 1);
							break;
					}
				}
			}
			// The handlers get null sender and arguments and run only after every Donation row has
			// been placed, so each grid's totals are worked out once from its final contents.
			spr80GB_Change(null, null);
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);
			// The second query reads the separate Donation80GGA table with the same assessee and
			// AY filter.
			string commandText2 = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
			dataTable = new DataTable();
			TPITRMod1.strsql = commandText2;
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// An empty result makes this -1, so the loop below does not run.
			int lastRow80GGA = checked(dataTable.Rows.Count - 1);
			for (int i = 0; i <= lastRow80GGA; i = checked(i + 1))
			{
				// The grid grows when i reaches the last existing row, not one past it. If the
				// sheet starts with at least one row, a blank row stays below the filled ones. For
				// example, with RowCount 3, rows 0 and 1 are written without growth, then i = 2
				// raises RowCount to 4 and row 3 stays empty.
				if (i >= checked(spr80GGA_Sheet1.RowCount - 1))
				{
					spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
				}
				// In this grid column 0 holds the donation type, so the payee details sit one
				// column to the right of the 80G grids. Amounts are copied as text, not parsed.
				spr80GGA_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["strDonation"].ToString();
				spr80GGA_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["DonationFor"].ToString();
				spr80GGA_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["Address1"].ToString();
				spr80GGA_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["City"].ToString();
				spr80GGA_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["State"].ToString();
				spr80GGA_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["PinCode"].ToString();
				spr80GGA_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["PAN"].ToString();
				// Columns 7 to 10 are the four that spr80GGA_Change adds up into the 80GGA total
				// boxes.
				spr80GGA_Sheet1.Cells[i, 7].Text = dataTable.Rows[i]["CashDonation"].ToString();
				spr80GGA_Sheet1.Cells[i, 8].Text = dataTable.Rows[i]["DonationAmt"].ToString();
				spr80GGA_Sheet1.Cells[i, 9].Text = dataTable.Rows[i]["DonationTotal"].ToString();
				spr80GGA_Sheet1.Cells[i, 10].Text = dataTable.Rows[i]["DonationEligible"].ToString();
			}
			// The 80GGA total boxes are refreshed from the rows just written.
			spr80GGA_Change(null, null);
			string commandText3 = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
			dataTable = new DataTable();
			TPITRMod1.strsql = commandText3;
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastRow80RA = checked(dataTable.Rows.Count - 1);
			for (int i = 0; i <= lastRow80RA; i = checked(i + 1))
			{
				// The same growth rule as the 80GGA grid applies, so a blank row stays at the
				// bottom when the sheet starts non-empty.
				if (i >= checked(spr80RA_Sheet1.RowCount - 1))
				{
					spr80RA_Sheet1.RowCount = checked(spr80RA_Sheet1.RowCount + 1);
				}
				// The 80RA layout has no type column. The payee name starts at column 0 and the
				// amounts occupy columns 6 to 9.
				spr80RA_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["DonationFor"].ToString();
				spr80RA_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["Address1"].ToString();
				spr80RA_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["City"].ToString();
				spr80RA_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["State"].ToString();
				spr80RA_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["PinCode"].ToString();
				spr80RA_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["PAN"].ToString();
				spr80RA_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["CashDonation"].ToString();
				spr80RA_Sheet1.Cells[i, 7].Text = dataTable.Rows[i]["DonationAmt"].ToString();
				spr80RA_Sheet1.Cells[i, 8].Text = dataTable.Rows[i]["DonationTotal"].ToString();
				spr80RA_Sheet1.Cells[i, 9].Text = dataTable.Rows[i]["DonationEligible"].ToString();
			}
			// Only the last table read is disposed here. The handler after it reads only the grid,
			// not the table.
			dataTable.Dispose();
			// The 80RA totals are recalculated from the grid once all its rows are written.
			spr80RA_Change(null, null);
		}

        /// <summary>
        /// Replaces every FinAmountDetails row for this assessee and FY. The delete must run first,
        /// so saving twice does not duplicate rows. The select that follows then returns an empty
        /// table that supplies the schema for the new rows. If all the source tables are empty, the
        /// old rows are still deleted and nothing is written back.
        /// </summary>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // intFinAss comes from btnSaveToComputation_Click, which reads it from clsSaveData
            // after SaveToDataBase has run.
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss + " And FY='" + TPITRMod1.strFY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss + " and FY='" + TPITRMod1.strFY + "'";
            DataTable DataTable1 = Connect.GetTable(TPITRMod1.strsql);
            // DataRow1 is reused across every loop. Each NewRow call gives a fresh row, so the
            // variable only ever points at the row being built.
            DataRow DataRow1 = default(DataRow);

            //update PL_AOI
            for (int rowPL_AOI = 0; rowPL_AOI <= dtPL_AOI.Rows.Count - 1; rowPL_AOI++)
            {
                // Each dtPL_AOI row becomes one new FinAmountDetails row. With an empty source
                // table the bound is -1 and nothing is added.
                DataRow1 = DataTable1.NewRow();
                // AssesseeNo and FY match the delete filter above, so the next save removes these
                // rows again before writing new ones.
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                // Known section codes are turned into readable headers. Any other Description
                // passes through unchanged.
                DataRow1["Header"] = GetHeaderText(dtPL_AOI.Rows[rowPL_AOI]["Description"].ToString());
                // For rows built from these tables, BusinessName is always blank and AccountType
                // is always "PL".
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                // Col1 of the source row goes into the column named Discription, and Col2 goes
                // into Amount.
                DataRow1["Discription"] = dtPL_AOI.Rows[rowPL_AOI]["Col1"].ToString();
                // Amount is stored as the text of Col2, not as a parsed number.
                DataRow1["Amount"] = dtPL_AOI.Rows[rowPL_AOI]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }

            // Other-expense rows use the same mapping, with the header taken from each row's
            // Description through GetHeaderText.
            for (int rowPL_OthEx = 0; rowPL_OthEx <= dtPL_OthEx.Rows.Count - 1; rowPL_OthEx++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                DataRow1["Header"] = GetHeaderText(dtPL_OthEx.Rows[rowPL_OthEx]["Description"].ToString());
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                DataRow1["Discription"] = dtPL_OthEx.Rows[rowPL_OthEx]["Col1"].ToString();
                DataRow1["Amount"] = dtPL_OthEx.Rows[rowPL_OthEx]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }
            // Bad-debt rows are mapped the same way as the two tables above.
            for (int rowPL_BadD = 0; rowPL_BadD <= dtPL_BadD.Rows.Count - 1; rowPL_BadD++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                DataRow1["Header"] = GetHeaderText(dtPL_BadD.Rows[rowPL_BadD]["Description"].ToString());
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                DataRow1["Discription"] = dtPL_BadD.Rows[rowPL_BadD]["Col1"].ToString();
                DataRow1["Amount"] = dtPL_BadD.Rows[rowPL_BadD]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }

            for (int rowPL_OthBadD = 0; rowPL_OthBadD <= dtPL_OthBadD.Rows.Count - 1; rowPL_OthBadD++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["AY"] = TPITRMod1.strFY;
                DataRow1["Description"] = "PLBaddbts";
                DataRow1["Col1"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col1"].ToString();
                DataRow1["Col2"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col2"].ToString(); ;
                DataRow1["Col3"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col3"].ToString(); ;
                DataRow1["Col4"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col4"].ToString(); ;
                DataRow1["Col5"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col5"].ToString(); ;
                DataRow1["Col6"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col6"].ToString(); ;
                DataRow1["Col7"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col7"].ToString(); ;
                DataRow1["Col8"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col8"].ToString(); ;
                DataRow1["Col9"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col9"].ToString(); ;
                DataRow1["Col10"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col10"].ToString(); ;
                DataRow1["ITRType"] = "";
                DataTable1.Rows.Add(DataRow1);
            }

            // Rows from the trading table of other operating revenues use the PL mapping too, so
            // they are also stored with AccountType "PL".
            for (int rowPL_OOR = 0; rowPL_OOR <= dtPL_TR_OOR.Rows.Count - 1; rowPL_OOR++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                DataRow1["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[rowPL_OOR]["Description"].ToString());
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                DataRow1["Discription"] = dtPL_TR_OOR.Rows[rowPL_OOR]["Col1"].ToString();
                DataRow1["Amount"] = dtPL_TR_OOR.Rows[rowPL_OOR]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }

            // Rows from the trading table of other direct expenses follow the same mapping. They
            // are the last rows added before the table is sent back.
            for (int rowPL_ODE = 0; rowPL_ODE <= dtPL_TR_ODE.Rows.Count - 1; rowPL_ODE++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                DataRow1["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[rowPL_ODE]["Description"].ToString());
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                DataRow1["Discription"] = dtPL_TR_ODE.Rows[rowPL_ODE]["Col1"].ToString();
                DataRow1["Amount"] = dtPL_TR_ODE.Rows[rowPL_ODE]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }

            // The same select statement is passed here so that UpdateDataSet can build its
            // commands against FinAmountDetails for the rows added above.
            Connect.UpdateDataSet(TPITRMod1.strsql, DataTable1);
        }

        /// <summary>
        /// Writes the ITR data to the computation through clsSaveData and then saves the PL and
        /// trading detail rows for the assessee number it produced. The number is read only after
        /// SaveToDataBase returns.
        /// </summary>
        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            // When an ITR import is in progress, the save runs without a confirmation prompt and
            // without a success message.
            if (TPITRMod1.blnImportITR == true)
            {
                var objSaveData = new clsSaveData();
                objSaveData.SaveToDataBase("3");
                // lnAssNo passes through ToString and then Conversions.ToLong. A value whose text
                // is not a whole number makes ToLong throw, and then no FinAmountDetails rows are
                // saved.
                SavePL_BS_DetailsinFin(Conversions.ToLong(objSaveData.lnAssNo.ToString()));
                objSaveData = null;
            }
            else if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                // Only a Yes answer reaches this branch. A No answer returns without touching the
                // database.
                var objSaveData = new clsSaveData();
                objSaveData.SaveToDataBase("3");
                SavePL_BS_DetailsinFin(Conversions.ToLong(objSaveData.lnAssNo.ToString()));
                objSaveData = null;
                // The success message shows only after both saves have returned without an
                // exception.
                _ = Interaction.MsgBox("Data Saved Successfully..", Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }
        }

        /// <summary>
        /// Holds the bank-flag combo. The getter returns the backing field, and the synchronized
        /// setter locks the form instance while it stores the new control. No handlers are attached
        /// here, so replacing the combo wires nothing.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboBankFlag
        {
            get
            {
                return _cboBankFlag;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboBankFlag = value;
            }
        }

        /// <summary>
        /// Switches three combos on or off together from the text of cboIncDclrdUs. When they are
        /// disabled their text is left as it was, unlike cboSevenProvo_SelectedIndexChanged, which
        /// clears its fields.
        /// </summary>
        private void cboIncDclrdUs_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Only "No" enables these combos. Any other text, including an empty selection,
            // disables them.
            if (Operators.CompareString(cboIncDclrdUs.Text, "No", false) == 0)
            {
                cboTotalSalesExcOneCr.Enabled = true;
                cboAgrOFAllAmtsRcvd.Enabled = true;
                cboAgrOFAllPayMade.Enabled = true;
            }
            else
            {
                cboTotalSalesExcOneCr.Enabled = false;
                cboAgrOFAllAmtsRcvd.Enabled = false;
                cboAgrOFAllPayMade.Enabled = false;
            }
        }
        /// <summary>
        /// The compare is ordinal and case-sensitive, so any text other than exactly "Yes" or "No"
        /// leaves every field as it was.
        /// </summary>
        private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            // For "Yes", the three senior-citizen parent fields are enabled and the two ordinary
            // parent fields are locked.
            if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = true;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
                txtMedicalExpParentsSrCtzn.Enabled = true;
                // The fields being disabled are zeroed so they carry no value into totals while
                // locked.
                txtHlthInsPremParents.Enabled = false;
                txtPrevHlthChckUpParents.Enabled = false;
                // Setting txtHlthInsPremParents to "0" raises its TextChanged handler, which the
                // property setter attaches, so the parents total is recalculated from the zeroed
                // box.
                txtHlthInsPremParents.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = false;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
                txtMedicalExpParentsSrCtzn.Enabled = false;
                // All three senior-citizen fields are zeroed when disabled, matching the
                // non-senior fields in the "Yes" branch.
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
                // The ordinary boxes are enabled again but keep their current text. That text is
                // "0" if the "Yes" branch ran earlier.
                txtHlthInsPremParents.Enabled = true;
                txtPrevHlthChckUpParents.Enabled = true;
            }
        }

        /// <summary>
        /// There are three states. "Yes" allows only the senior citizen fields. "No" allows only
        /// the ordinary fields. Any other text disables both sets and sets them to 0.
        /// </summary>
        private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = true;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
                txtMedicalExpSlfFamSrCtzn.Enabled = true;
                // The ordinary self-and-family boxes are locked whenever the senior-citizen flag
                // reads "Yes".
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                // The side that becomes disabled is reset to 0, so only one set of self-and-family
                // figures can hold a value.
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                // All three senior boxes have txtHlthInsPremSlfFamSrCtzn_TextChanged attached by
                // their setters. Each reset therefore recalculates the senior total, which ends at
                // 0 once all three read "0".
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Enabled = true;
                txtPrevHlthChckUpSlfFam.Enabled = true;
            }
            else
            {
                // Any other text, including an empty selection, reaches this branch. Both sets are
                // then locked and zeroed, so no self-and-family premium can be entered until a
                // flag is chosen.
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Switches the three combos and three amount boxes together, depending only on whether
        /// cboSevenProvo reads exactly "Yes".
        /// </summary>
        private void cboSevenProvo_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Only the exact text "Yes" enables the dependent fields. Any other text, including
            // blank or "yes", disables them and resets them.
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                cboDiposited1Crore.Enabled = true;
                cboTravelExpenses.Enabled = true;
                cboElectric.Enabled = true;
                txtDiposited1Crore.Enabled = true;
                txtTravelExpenses.Enabled = true;
                txtElectric.Enabled = true;
            }
            else
            {
                cboDiposited1Crore.Enabled = false;
                cboTravelExpenses.Enabled = false;
                cboElectric.Enabled = false;
                txtDiposited1Crore.Enabled = false;
                txtTravelExpenses.Enabled = false;
                txtElectric.Enabled = false;
                // The combos are cleared and the amounts are set to 0, so disabled fields carry no
                // stale figures into the return.
                cboDiposited1Crore.Text = "";
                cboTravelExpenses.Text = "";
                cboElectric.Text = "";
                // The amount boxes are set to "0", not left blank, so any total that reads them
                // with Val gets the same result either way.
                txtDiposited1Crore.Text = Conversions.ToString(0);
                txtTravelExpenses.Text = Conversions.ToString(0);
                txtElectric.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Rebuilds four 80GGA totals from columns 7 to 10 of the grid. It runs from FillDonations
        /// after loading and has the signature of a grid change handler. The boxes are reset to "0"
        /// first, because the sums build up inside the boxes themselves.
        /// </summary>
        private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGACash.Text = Conversions.ToString(0);
            txt80GGAOthMode.Text = Conversions.ToString(0);
            txt80GGADonation.Text = Conversions.ToString(0);
            txt80GGAEligibleDon.Text = Conversions.ToString(0);
            // The row bound is cast to short in a checked context, so more than 32768 non-empty
            // rows would throw. An empty sheet gives -1, and the boxes keep their "0".
            var loopTo = checked((short)(spr80GGA_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // Each pass reparses the running text with Val, adds the cell and writes the sum
                // back. For example, cash cells of 200 and 300 give "200" and then "500".
                txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
            }
        }

        /// <summary>
        /// Enlarges the 80RA grid when it gets focus. The Leave handler undoes this, so the grid is
        /// enlarged only while it is in use.
        /// </summary>
        private void spr80RA_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(spr80RA);
        }

        /// <summary>
        /// Shrinks the 80RA grid back through MinimisedSprad when focus leaves it.
        /// </summary>
        private void spr80RA_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(spr80RA);
        }

        /// <summary>
        /// Stores this grid in the shared TPITRMod1.activeSpread field, replacing whichever grid
        /// was clicked before.
        /// </summary>
        private void sprCG112A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG112A;
        }

        /// <summary>
        /// Marks the 115AD grid as the active spread in TPITRMod1 on any mouse press.
        /// </summary>
        private void sprCG115AD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG115AD;
        }

		/// <summary>
		/// When the spread reports a forward advance, one row is appended so entry can go on in a
		/// new row. A backward advance changes nothing.
		/// </summary>
		private void sprCGDeduction115F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction115F_Sheet1.RowCount++;
			}
		}

        /// <summary>
        /// Records the 115F deduction grid as the active spread on mouse down.
        /// </summary>
        private void sprCGDeduction115F_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction115F;
        }

        /// <summary>
        /// Adds column 4 of every non-empty row of the 54B grid into txtTotalDeduction54B. The box
        /// stays blank when the grid has no non-empty rows.
        /// </summary>
        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

        /// <summary>
        /// The 54D total is built the same way from column 4 of the 54D grid.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54D_Sheet1.Cells[acrdRow, 4].Value)));
        }

		/// <summary>
		/// A forward advance in the 54GA grid appends one row at the bottom.
		/// </summary>
		private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54GA_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Starting from "" is fine because Val reads an empty string as 0.
			txtTotalDeduction54.Text = "";
			// The loop bound is computed once, from NonEmptyRowCount minus one, under checked
			// arithmetic.
			for (int x54 = 0, lastRow = checked(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1); x54 <= lastRow; x54 = checked(x54 + 1))
			{
				txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(sprCGDeduction54_Sheet1.Cells[x54, 4].Value));
			}
		}

        /// <summary>
        /// A forward advance adds one director row. The increment is unchecked, unlike the tenant
        /// grid.
        /// </summary>
        private void sprDirector_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var withBlock = sprDirector_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// Marks the agricultural income grid as the active spread in TPITRMod1.
        /// </summary>
        private void sprEIagri_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEIagri;
        }

        /// <summary>
        /// Enlarges the DTAA grid on entry. Its Leave handler shrinks it again.
        /// </summary>
        private void sprEmtDTAA_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprEmtDTAA);
        }

        /// <summary>
        /// Shrinks the DTAA grid when focus leaves it.
        /// </summary>
        private void sprEmtDTAA_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprEmtDTAA);
        }

        /// <summary>
        /// Records the DTAA grid as the active spread on mouse down.
        /// </summary>
        private void sprEmtDTAA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }

        /// <summary>
        /// Only the row being edited is recomputed. Other rows keep their column 7 until they are
        /// edited in turn.
        /// </summary>
        private void sprITR2SchdFSI_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Column 7 receives the original cell object from whichever of columns 5 and 6 is
            // numerically smaller. When the two are equal, it takes column 6.
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value) < Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value), sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value, sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value));
        }

        /// <summary>
        /// A forward advance appends one ITR detail row.
        /// </summary>
        private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var withBlock = sprITRDetails_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        
        }

        /// <summary>
        /// Enlarges the chargeable-income grid while it has focus.
        /// </summary>
        private void sprIncChargebleIT3_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprIncChargebleIT3);
        }

        /// <summary>
        /// Shrinks the chargeable-income grid when focus moves away.
        /// </summary>
        private void sprIncChargebleIT3_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprIncChargebleIT3);
        }

        /// <summary>
        /// Holds the payment-details grid and keeps its three handlers attached to whichever grid
        /// is current. The setter first detaches EditChange, Advance and MouseDown from the
        /// previous grid and then attaches them to the new one. Assigning the same grid twice
        /// therefore never subscribes twice, and assigning null leaves no handlers attached.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails
        {
            get
            {
                return _sprTPSAPaymentDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old grid is read into a local before the field is replaced, so detaching
                // acts on the control that is being swapped out.
                var withEventsField__sprTPSAPaymentDetails = _sprTPSAPaymentDetails;
                if (withEventsField__sprTPSAPaymentDetails is object)
                {
                    withEventsField__sprTPSAPaymentDetails.EditChange -= sprTPSAPaymentDetails_EditChange;
                    withEventsField__sprTPSAPaymentDetails.Advance -= sprTPSAPaymentDetails_Advance;
                    ((System.Windows.Forms.Control)withEventsField__sprTPSAPaymentDetails).MouseDown -= sprTPSAPaymentDetails_MouseDown;
                }

                // The new value is stored before the handlers are attached, and the attach steps
                // read from the field.
                _sprTPSAPaymentDetails = value;
                if (_sprTPSAPaymentDetails is object)
                {
                    _sprTPSAPaymentDetails.EditChange += sprTPSAPaymentDetails_EditChange;
                    _sprTPSAPaymentDetails.Advance += sprTPSAPaymentDetails_Advance;
                    ((System.Windows.Forms.Control)_sprTPSAPaymentDetails).MouseDown += sprTPSAPaymentDetails_MouseDown;
                }
            }
        }

        /// <summary>
        /// Plain storage for the payment grid's sheet. Its setter attaches no handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
        {
            get
            {
                return _sprTPSAPaymentDetails_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTPSAPaymentDetails_Sheet1 = value;
            }
        }

        private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
        {
            // Advancing past a cell adds one row at the end each time, so the grid grows as the
            // user tabs forward. The count is checked for overflow.
            if (e.AdvanceNext)
            {
                // Both locals point to the same sheet, so the increment changes the tenant grid
                // itself.
                var sheetView = sprTenantDetails_Sheet1;
                var sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        /// <summary>
        /// A forward advance appends one row to the unlisted shares grid.
        /// </summary>
        private void sprUnlisted_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var withBlock = sprUnlisted_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// Records the unlisted shares grid as the active spread when it is clicked.
        /// </summary>
        private void sprUnlisted_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprUnlisted;
        }

        /// <summary>
        /// Backing storage for the 112A acquisition-cost box. Its setter attaches no handlers, so
        /// replacing the box leaves it without TextChanged logic from this code.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost112A
        {
            get
            {
                return _txtAcquisitionCost112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost112A = value;
            }
        }

        /// <summary>
        /// Storage for the 115AD acquisition-cost box. It has no handler wiring, the same as its
        /// 112A counterpart.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD
        {
            get
            {
                return _txtAcquisitionCost115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost115AD = value;
            }
        }

        /// <summary>
        /// Storage for the 112A balance box. The synchronized setter only replaces the field.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtBalance112A
        {
            get
            {
                return _txtBalance112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance112A = value;
            }
        }

        /// <summary>
        /// Storage for the 115AD balance box, with no events attached.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtBalance115AD
        {
            get
            {
                return _txtBalance115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance115AD = value;
            }
        }

        /// <summary>
        /// Storage for the 112A cost-without-indexation box. Setting it wires no handlers.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
        {
            get
            {
                return _txtCostAcqWithoutIndx112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx112A = value;
            }
        }

        /// <summary>
        /// Storage for the 115AD cost-without-indexation box, with no handler wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
        {
            get
            {
                return _txtCostAcqWithoutIndx115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx115AD = value;
            }
        }

        /// <summary>
        /// Storage for the 112A deductions box. The setter replaces the field and does nothing
        /// else.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDeductions112A
        {
            get
            {
                return _txtDeductions112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions112A = value;
            }
        }

        /// <summary>
        /// Storage for the 115AD deductions box, with no events attached.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDeductions115AD
        {
            get
            {
                return _txtDeductions115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions115AD = value;
            }
        }

        /// <summary>
        /// Storage for the 112A transfer-expense box, set and read without handlers.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer112A
        {
            get
            {
                return _txtExpExclCnctTransfer112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer112A = value;
            }
        }

        /// <summary>
        /// Storage for the 115AD transfer-expense box. The setter only stores it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
        {
            get
            {
                return _txtExpExclCnctTransfer115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer115AD = value;
            }
        }

        /// <summary>
        /// Storage for the 112A FMV box, with no handler wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFMV112A
        {
            get
            {
                return _txtFMV112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV112A = value;
            }
        }

        /// <summary>
        /// Storage for the 115AD FMV box, set without attaching events.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFMV115AD
        {
            get
            {
                return _txtFMV115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV115AD = value;
            }
        }

        /// <summary>
        /// Storage for the 112A fair-market-value-of-asset box, with no handlers attached.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A
        {
            get
            {
                return _txtFairMktValueCapAst112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst112A = value;
            }
        }

        /// <summary>
        /// Storage for the 115AD fair-market-value-of-asset box. Only the field changes on set.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
        {
            get
            {
                return _txtFairMktValueCapAst115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst115AD = value;
            }
        }

        /// <summary>
        /// Holds the self-and-family premium box. The setter moves
        /// txtHealthInsPremSlfFam_TextChanged from the old box to the new one, so only the current
        /// box refreshes the self-and-family total.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return _txtHealthInsPremSlfFam;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtHealthInsPremSlfFam = _txtHealthInsPremSlfFam;
                if (withEventsField__txtHealthInsPremSlfFam is object)
                    withEventsField__txtHealthInsPremSlfFam.TextChanged -= txtHealthInsPremSlfFam_TextChanged;
                _txtHealthInsPremSlfFam = value;
                if (_txtHealthInsPremSlfFam is object)
                    _txtHealthInsPremSlfFam.TextChanged += txtHealthInsPremSlfFam_TextChanged;
            }
        }
        /// <summary>
        /// Holds the ordinary parents premium box and moves txtHlthInsPremParents_TextChanged onto
        /// whichever box is assigned. That is why the "Yes" branch of the parents flag, which
        /// zeroes this box, also recalculates txtParents.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents
        {
            get
            {
                return _txtHlthInsPremParents;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtHlthInsPremParents = _txtHlthInsPremParents;
                if (withEventsField__txtHlthInsPremParents is object)
                    withEventsField__txtHlthInsPremParents.TextChanged -= txtHlthInsPremParents_TextChanged;
                _txtHlthInsPremParents = value;
                if (_txtHlthInsPremParents is object)
                    _txtHlthInsPremParents.TextChanged += txtHlthInsPremParents_TextChanged;
            }
        }


        /// <summary>
        /// Builds the senior-citizen parents total from premium, checkup and medical expenditure,
        /// with the checkup held at 5000 and the total at 50000.
        /// </summary>
        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, System.EventArgs e)
        {
            // A checkup of 6000 is rewritten as 5000 before the sum, and only the capped figure
            // counts.
            if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001)
            {
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
            }
            // The three parts are summed before any cap on the total. Only the checkup part has
            // been capped at this point.
            var Lcl_ParentsSeniorCitizen = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));

            // For example, 30000 + 5000 + 20000 gives "55000", which the next test cuts to 50000.
            txtParentsSeniorCitizen.Text = Lcl_ParentsSeniorCitizen;
            // The parents senior citizen total is held at 50000.
            if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001)
            {
                txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
            }

        }


        /// <summary>
        /// Builds the ordinary parents total from premium and checkup, capping the checkup at 5000
        /// and the total at 25000.
        /// </summary>
        private void txtHlthInsPremParents_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001)
            {
                txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
            }
            // The same rule applies as for self and family: checkup capped at 5000, then a total
            // capped at 25000.
            txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
            // For example, 22000 + 5000 = 27000 becomes 25000, while exactly 25000 is kept because
            // the test starts at 25001.
            if (Conversion.Val(txtParents.Text) >= 25001)
            {
                txtParents.Text = Conversions.ToString(25000);
            }
        }

        /// <summary>
        /// Holds the senior self-and-family premium box and moves
        /// txtHlthInsPremSlfFamSrCtzn_TextChanged onto it. The checkup and medical boxes below get
        /// the same handler, so all three feed one total.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get
            {
                return _txtHlthInsPremSlfFamSrCtzn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtHlthInsPremSlfFamSrCtzn = _txtHlthInsPremSlfFamSrCtzn;
                if (withEventsField__txtHlthInsPremSlfFamSrCtzn is object)
                    withEventsField__txtHlthInsPremSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
                _txtHlthInsPremSlfFamSrCtzn = value;
                if (_txtHlthInsPremSlfFamSrCtzn is object)
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
            }
        }

        /// <summary>
        /// Storage for the 112A long-term gain box, with no events attached.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A
        {
            get
            {
                return _txtLTCGBeforelowerB1B2112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2112A = value;
            }
        }

        /// <summary>
        /// Storage for the 115AD long-term gain box. The setter only stores it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
        {
            get
            {
                return _txtLTCGBeforelowerB1B2115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2115AD = value;
            }
        }

        /// <summary>
        /// The medical-expenditure box is wired to the senior premium handler, not a handler of its
        /// own, so editing it recalculates the senior self-and-family total.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
        {
            get
            {
                return _txtMedicalExpSlfFamSrCtzn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtMedicalExpSlfFamSrCtzn = _txtMedicalExpSlfFamSrCtzn;
                if (withEventsField__txtMedicalExpSlfFamSrCtzn is object)
                    withEventsField__txtMedicalExpSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
                _txtMedicalExpSlfFamSrCtzn = value;
                if (_txtMedicalExpSlfFamSrCtzn is object)
                    _txtMedicalExpSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
            }
        }

        /// <summary>
        /// The checkup box shares txtHealthInsPremSlfFam_TextChanged with the premium box, so a
        /// change in either one refreshes txtSelfAndFamily.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
        {
            get
            {
                return _txtPrevHlthChckUpSlfFam;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtPrevHlthChckUpSlfFam = _txtPrevHlthChckUpSlfFam;
                if (withEventsField__txtPrevHlthChckUpSlfFam is object)
                    withEventsField__txtPrevHlthChckUpSlfFam.TextChanged -= txtHealthInsPremSlfFam_TextChanged;
                _txtPrevHlthChckUpSlfFam = value;
                if (_txtPrevHlthChckUpSlfFam is object)
                    _txtPrevHlthChckUpSlfFam.TextChanged += txtHealthInsPremSlfFam_TextChanged;
            }
        }

        /// <summary>
        /// The senior checkup box is wired to the senior premium handler. Capping its text inside
        /// that handler therefore re-enters the handler once.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpSlfFamSrCtzn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtPrevHlthChckUpSlfFamSrCtzn = _txtPrevHlthChckUpSlfFamSrCtzn;
                if (withEventsField__txtPrevHlthChckUpSlfFamSrCtzn is object)
                    withEventsField__txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
                _txtPrevHlthChckUpSlfFamSrCtzn = value;
                if (_txtPrevHlthChckUpSlfFamSrCtzn is object)
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
            }
        }

        /// <summary>
        /// Storage for the 112A sale-value box, with no handler wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSaleValue112A
        {
            get
            {
                return _txtSaleValue112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue112A = value;
            }
        }

        /// <summary>
        /// Storage for the 115AD sale-value box. Setting it attaches nothing.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSaleValue115AD
        {
            get
            {
                return _txtSaleValue115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue115AD = value;
            }
        }

        private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
        {
            // The four components are summed first. The cap to 100000 is applied next, then the
            // cap to gross total income, so the smaller of the two limits wins. For example, 60000
            // + 50000 + 0 + 0 = 110000 becomes 100000, and with gross total income of 80000 it
            // becomes 80000.
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            // The test is strictly greater than 100000, so exactly 100000 passes unchanged.
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100000.0)
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
            }
            // If gross total income reads as 0, the eligible amount becomes 0.
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncome.Text))
            {
                // The eligible amount is replaced by the parsed gross total income. For example,
                // "80000" becomes the number 80000, written back as text.
                txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text));
            }
        }


        /// <summary>
        /// Maps the six PL section codes to their display headers. Any other value, including an
        /// empty string, is returned as given.
        /// </summary>
        public string GetHeaderText(string Header)
        {
            // Matching is exact and case-sensitive. The parameter itself is reused as the result,
            // so an unmatched value comes back unchanged.
            switch (Header)
            {
                case "PL_AOI":
                    Header = "Any other income-PL Account";
                    break;
                case "PL_OthEx":
                    Header = "Other Expences-PL Account";
                    break;
                case "PL_BadD":
                    Header = "Bad debts-PL Account";
                    break;
                // This code maps to the short label "PLBaddbts" rather than a sentence-style
                // header.
                case "PL_OthBadD":
                    Header = "PLBaddbts";
                    break;
                case "PL_TR_OOR":
                    Header = "Other operating revenues-Trading";
                    break;
                case "PL_TR_ODE":
                    Header = "Other direct expenses-Trading";
                    break;
            }

            return Header;
        }


        private void txtHealthInsPremSlfFam_TextChanged(object sender, System.EventArgs e)
        {
            // The checkup amount is capped at 5000 before it is added in, so the total uses the
            // capped value. For example, a premium of 22000 and a checkup of 7000 become 22000 +
            // 5000 = 27000, which is then capped to 25000.
            if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001)
            {
                // Assigning Text raises that box's own TextChanged event. This handler is tied to
                // the premium box, so the total is only refreshed when the premium changes.
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
            }
            // The checkup box's setter attaches this same handler, so capping it re-enters here
            // once. The inner call sees 5000, which is below the threshold, and sets the total.
            // The outer call then recomputes the same figure.
            txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
            // The self-and-family total is held at 25000.
            if (Conversion.Val(txtSelfAndFamily.Text) >= 25001)
            {
                // Exactly 25000 is kept, because the test starts at 25001.
                txtSelfAndFamily.Text = Conversions.ToString(25000);
            }
        }


        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, System.EventArgs e)
        {
            // Capping the checkup re-enters this handler through that box's wiring. The inner pass
            // finds 5000 and does not cap again, so the recursion stops after one level.
            if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001)
            {
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
            }
            // The senior citizen total also includes medical expenditure. For example, 30000 +
            // 5000 + 20000 = 55000, which is capped to 50000.
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001)
            {
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
            }
        }


		/// <summary>
		/// Clears the form and refills it from the computation data, then labels the source. Any
		/// exception is logged and reported instead of being raised.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			try
			{
				Cursor = Cursors.WaitCursor;
				// ClearForm runs first, so values loaded next replace earlier ones instead of
				// mixing with them.
				ClearForm();

				// Both tax-regime combos are locked before the fill, so a form filled from the
				// computation cannot switch regime here.
				cboNewTaxRegime.Enabled = false;
				cboOutNewTax.Enabled = false;

				// The dynamic result is discarded, so the label below is set whatever
				// FillfromDataBase returns.
				FillfromDataBase();
				Cursor = Cursors.Default;


				// The label and its colour change only when the fill returns without an exception.
				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}

			catch (Exception _ex)
			{
				// The VB project error is set before logging and cleared afterwards. The procedure
				// name goes to LogError by reference, as its signature requires.
				ProjectData.SetProjectError(_ex);
				Exception ex = _ex;

				string strProcName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref strProcName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
        /// <summary>
        /// Opens the ITR-V preview only once a PAN has been entered, with a wait cursor while it
        /// runs.
        /// </summary>
        private void PicPrint_Click(object sender, EventArgs e)
        {
            // The compare is with "" exactly, so a PAN made only of spaces passes this check.
            if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }
            Cursor = Cursors.WaitCursor;
            // The wait cursor is set before the preview and reset after it returns.
            WordITRV_Preview();
            Cursor = Cursors.Default;
        }

        private void sprCGDeduction54EC_Change(object sender, ChangeEventArgs e)
        {
            // This starts from an empty string, not "0", so with no rows the total stays blank.
            // Val reads blank as 0 on the first add.
            txtTotalDeduction54EC.Text = "";
            // This grid is summed from column 3, while the 54, 54B, 54D, 54G and 54GA totals read
            // column 4.
            for (int i = 0, loopTo = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value));
        }

        /// <summary>
        /// Adds column 4 of every non-empty 54GA row into txtTotalDeduction54GA, starting from
        /// blank.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            for (int J = 0, loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; J <= loopTo; J++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[J, 4].Value));

        }

        /// <summary>
        /// The 54G total uses the same column 4 sum, starting from blank.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            for (int J = 0, loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; J <= loopTo; J++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[J, 4].Value));

        }

        /// <summary>
        /// A forward advance appends one deduction row.
        /// </summary>
        private void sprDeduction_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with1 = sprDeduction_Sheet1;
                _with1.RowCount = _with1.RowCount + 1;

            }
        }

		private void sprDeduction_Change(object sender, ChangeEventArgs e)
		{
			// The totals build up inside their own text boxes, so they must be reset before the
			// loop. Without the reset, every change would add the whole grid again on top of the
			// old sums.
			this.txtTotalDeduction.Text = Conversions.ToString(0);
			this.txtTotalDeductionAllowable.Text = Conversions.ToString(0);
			this.txtDeductVIAI.Text = Conversions.ToString(0);
			this.txtDeductVIAII.Text = Conversions.ToString(0);
			// An empty sheet gives -1 here, so the loop never runs and all four totals stay at 0.
			// Blank cells inside the range add 0 because Val treats empty text as 0.
			int checkpos1 = checked(this.sprDeduction_Sheet1.NonEmptyRowCount - 1);
			int loopctr1 = 0;
			while (true)
			{
				// loopend1 is set again on every pass, but always from checkpos1, which never
				// changes, so the bound is fixed when the loop starts.
				int loopend1 = checkpos1;
				int i = loopctr1;
				if (i > loopend1)
				{
					break;
				}
				{
					// Trimming lets " 80G " match "80G". Inner case differences still fall to the
					// second group.
					string dty = this.sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
					// Only these three section codes go to the first group. Every other code goes
					// to the second group, including blank or misspelt ones. The codes are matched
					// exactly and are case-sensitive after trimming.
					if (Operators.CompareString(dty, "80G", false) == 0 || Operators.CompareString(dty, "80GGA", false) == 0 || Operators.CompareString(dty, "80GGC", false) == 0)
					{
						this.txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAI.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[i, 2].Value)));
					}
					else
					{
						this.txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAII.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[i, 2].Value)));
					}
					// The overall total reads column 1 (claimed), while the allowable total and
					// both groups read column 2. So txtDeductVIAI plus txtDeductVIAII always
					// equals txtTotalDeductionAllowable.
					this.txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[i, 1].Value)));
					// For example, 80C claimed 150000 with 150000 allowable, and 80G claimed 10000
					// with 5000 allowable, give a total of 160000, an allowable total of 155000,
					// VIAI 5000 and VIAII 150000.
					this.txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeductionAllowable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[i, 2].Value)));
				}
				checked
				{
					++loopctr1;
				}
			}
		}



		/// <summary>
		/// When a section is chosen in column 0, a hint is set on the amount cell in column 1. For
		/// 80DD, 80DDB and 80U the cell type text is also set through TPITRMod1.
		/// </summary>
		private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string strCellText = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
			// A null cell text is read as "", which reaches the default case and clears the note.
			switch (strCellText ?? "")
			{
				case "80CCG":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
						break;
					}

				case "80DD":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
						string strMtx = "80DD";
						// The row is converted to short, so a row index above 32767 throws.
						short row = Conversions.ToShort(e.Row);
						FarPoint.Win.Spread.SheetView s = sprDeduction_Sheet1;
						// The sheet is passed by reference and written back, so any replacement
						// sheet that Set80ComboCellTypeText returns becomes sprDeduction_Sheet1.
						TPITRMod1.Set80ComboCellTypeText(strMtx, row, ref s);
						sprDeduction_Sheet1 = s;
						break;
					}

				case "80DDB":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
						string strMtx = "80DDB";
						short row = Conversions.ToShort(e.Row);
						FarPoint.Win.Spread.SheetView s = sprDeduction_Sheet1;
						TPITRMod1.Set80ComboCellTypeText(strMtx, row, ref s);
						sprDeduction_Sheet1 = s;
						break;
					}

				case "80CCDEmployeeOrSE":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
						break;
					}

				case "80CCDEmployer":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
						break;
					}

				case "80U":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
						string strMtx = "80U";
						short row = Conversions.ToShort(e.Row);
						FarPoint.Win.Spread.SheetView s = sprDeduction_Sheet1;
						TPITRMod1.Set80ComboCellTypeText(strMtx, row, ref s);
						sprDeduction_Sheet1 = s;
						break;
					}

				default:
					{
						// Any other code clears the note, so switching a row to another section
						// removes the old hint.
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
						break;
					}
			}
		}

	/// <summary>
	/// Records the deduction grid as the active spread on mouse down.
	/// </summary>
	private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprDeduction;
	}

		/// <summary>
		/// A forward advance appends one row, with the increment checked for overflow.
		/// </summary>
		private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprOtherExemptDetails_Sheet1.RowCount += 1; }
			}
		}

		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Unlike the other totals, this starts as an empty string. Val reads it as 0, so the
			// sum is the same; it only stays blank when the grid has no non-empty rows.
			txtOtherExemptIncome.Text = "";
			checked
			{
				// The subtraction runs unchecked, but the cast to short is checked, so more than
				// 32768 non-empty rows would throw. An empty grid gives -1 and the loop is
				// skipped.
				for (short i = 0, loopTo = (short)(unchecked(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i += 1)
				{
					// Exempt income is taken from column 2 of each row.
					txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherExemptDetails_Sheet1.Cells[i, 2].Value)));
				}
			}
		}

        private void sprTrading_Change(object sender, ChangeEventArgs e)
        {
            // The totals are built in order: row 5 first, then row 16, then row 17 from 5, 6 and
            // 16, then row 19 from 17 and 18. Any reordering would read a subtotal that has not
            // yet been refreshed. Conversion.Val turns blank or non-numeric cells into 0.
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            // Row 16 is the sum of rows 8 to 15.
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            // Row 26 is the sum of rows 23 to 25.
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));
            // Row 39 is the sum of rows 28 to 38. Rows 20, 21, 40 and 43 are read as entered and
            // are never recalculated here.
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            // Row 41 is row 19 minus rows 20, 21, 26, 39 and 40. This means rows 26 and 39 must
            // already be refreshed before this line runs. For example, 1000 - 100 - 0 - 200 - 300
            // - 0 gives 400.
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            // Row 41 of the trading sheet plus row 43 feeds the first cell of the profit and loss
            // sheet. The profit and loss change handler is then called directly with null
            // arguments, because changing a cell in code does not raise its Change event.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value);
            sprPLAccount_Change(null, null);
        }

		/// <summary>
		/// Chapter VI-A deductions mirror the allowable total. Val turns blank text into 0.
		/// </summary>
		private void txtTotalDeductionAllowable_TextChanged(object sender, EventArgs e)
		{
			// Running the text through Val and then ToString makes a blank box read "0" in the
			// Chapter VI-A field.
			this.txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeductionAllowable.Text));
		}


		/// <summary>
		/// The checkbox state alone decides the size of the long-term land grid: checked enlarges
		/// it, unchecked shrinks it.
		/// </summary>
		private void ChkMaxMin_CheckedChanged(object sender, EventArgs e)
		{
			if (ChkMaxMin.Checked)
			{
				MaximiseSpread(sprLTCGLand);
			}
			else
			{
				MinimisedSprad(sprLTCGLand);
			}
		}

		/// <summary>
		/// Recalculates capital-gain set-off only when the link is clicked. The handler runs with
		/// null sender and arguments.
		/// </summary>
		private void LinkLabel1_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
		{
			// recalculate capital gain set off losses
			sprCGSetOffLOsses_Change(null, null);
		}

		/// <summary>
		/// Runs the current-year set-off before the brought-forward set-off each time the link is
		/// clicked.
		/// </summary>
		private void LinkRefBFLA_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
		{
			// recalculate current year losses
			sprCurrYearSetoff_Change(null, null);

			// recalculate cf losses
			sprSetoffBfLosses_Change(null, null);
		}
		/// <summary>
		/// Recomputes the 87A rebate once, only for AY "2025-26" and only when a rebate is already
		/// shown. The flag is set only when the recalculation runs, so a click that does not meet
		/// the income test can be tried again.
		/// </summary>
		private void btnRecal87A_Click(object sender, EventArgs e)
		{
			// Once a recalculation has run, later clicks return at once.
			if (blnRecalculate87ARebate)
				return;
			if (Operators.CompareString(TPITRMod1.strAY, "2025-26", false) == 0
				&& Conversion.Val(txtRebate87A.Text) > 0.0)
			{
				double dblChargeableIncomeByUs115BAC = 0;
				// The & operator binds tighter than &&, so the test reads as (income > 0 and tax >
				// 0) && (income above 700000 and below 727778). Each & side evaluates both of its
				// comparisons.
				if (Conversion.Val(txtAggregateIncome.Text) > 0.0
					& Conversion.Val(txtNormalRateTax.Text) > 0.0
					&& Conversion.Val(txtAggregateIncome.Text) > 700000.0
				& Conversion.Val(txtAggregateIncome.Text) < 727778.0)
				{
					// For example, an aggregate income of 710000 gives an excess of 10000.
					dblChargeableIncomeByUs115BAC = Conversion.Val(txtAggregateIncome.Text) - 700000.0;

					// With normal-rate tax of 15000 and the 10000 excess above, the rebate becomes
					// 5000.
					txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) - dblChargeableIncomeByUs115BAC);
					if (Conversion.Val(txtRebate.Text) > 0.0)
					{
						// Any amount already in txtRebate is taken off, so 5000 less 2000 leaves
						// 3000.
						txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtRebate87A.Text) - Conversion.Val(txtRebate.Text));
					}
					// If the deductions take the rebate below zero, it is set to 0.
					if (Conversion.Val(txtRebate87A.Text) < 0.0)
					{
						txtRebate87A.Text = Conversions.ToString(0);
					}
					// The flag is set after the rebate is written, so a second click cannot take
					// the excess off twice.
					blnRecalculate87ARebate = true;
				}
			}
		}

		/// <summary>
		/// Only the exact text "HUF" clears and locks the sub-resident combo. Any other status,
		/// including blank, enables it and leaves its text unchanged.
		/// </summary>
		private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboStatus.Text, "HUF", false) != 0)
			{
				cboSubResident.Enabled = true;
			}
			else
			{
				cboSubResident.Text = "";
				cboSubResident.Enabled = false;
			}
		}

		private void cboSubResident_SelectedIndexChanged(object sender, EventArgs e)
		{
		}

		private void sprBfCfLosses_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
		}

		private void sprLTCG_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
		}
        /// <summary>
        /// Each edit to the city copies it into the verification city, overwriting any text typed
        /// there.
        /// </summary>
        private void txtCity_TextChanged(object sender, System.EventArgs e)
        {
            txtVerificationCity.Text = txtCity.Text;
        }

		private void txtTotalBefore23July_TextChanged(object sender, EventArgs e)
		{
			// The LTCG immovable-property total is the sum of the two period boxes, each parsed
			// with Val, so a blank box counts as 0.
			txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(txtTotalAfter23July.Text));
		}

        // Called in this form; no file of the part holds its body.
        private dynamic CheckJsonFileForValidation(params object[] args)
        {
            // The qualified name is reported to TPITRMod1.JobNotInPart and false comes back
            // through the dynamic return. Any arguments in the params array are ignored.
            TPITRMod1.JobNotInPart("frmITR3U_24.CheckJsonFileForValidation");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillAMT_AMTC(params object[] args)
        {
            // Arguments passed in are ignored. The caller gets false after the name is reported to
            // TPITRMod1.JobNotInPart.
            TPITRMod1.JobNotInPart("frmITR3_25.FillAMT_AMTC");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillDeductionDetails(params object[] args)
        {
            // Reports its name through TPITRMod1.JobNotInPart and returns false without reading
            // any of the params array.
            TPITRMod1.JobNotInPart("frmITR3_25.FillDeductionDetails");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillExemptIncome(params object[] args)
        {
            // Reports the name through TPITRMod1.JobNotInPart. The false result is typed dynamic,
            // so how a caller uses it is resolved at run time.
            TPITRMod1.JobNotInPart("frmITR3_25.FillExemptIncome");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillOtherSchedule(params object[] args)
        {
            // Any arguments are ignored. The name goes to TPITRMod1.JobNotInPart and the call
            // returns false.
            TPITRMod1.JobNotInPart("frmITR3_25.FillOtherSchedule");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillScheduleCG(params object[] args)
        {
            // Reports the qualified name and returns false, so a caller that tests the result gets
            // false.
            TPITRMod1.JobNotInPart("frmITR3_25.FillScheduleCG");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillScheduleSalary_HP_OS(params object[] args)
        {
            // The params array is ignored. The name is reported through TPITRMod1.JobNotInPart and
            // false is returned.
            TPITRMod1.JobNotInPart("frmITR3_25.FillScheduleSalary_HP_OS");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillSchedule_SI_SPI_IP(params object[] args)
        {
            // Reports the name and returns false without changing any control or grid.
            TPITRMod1.JobNotInPart("frmITR3_25.FillSchedule_SI_SPI_IP");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillTaxDetails(params object[] args)
        {
            // Passes the name to TPITRMod1.JobNotInPart and returns false, whatever arguments it
            // gets.
            TPITRMod1.JobNotInPart("frmITR3_25.FillTaxDetails");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillfromDataBase(params object[] args)
        {
            // PicFillFrmComputation_Click calls this after ClearForm. It reports the name and
            // returns false, and that caller discards the result.
            TPITRMod1.JobNotInPart("frmITR3U_24.FillfromDataBase");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic GenerateJSon(params object[] args)
        {
            // Reports the name and returns false. Arguments in the params array have no effect.
            TPITRMod1.JobNotInPart("frmITR3U_24.GenerateJSon");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordITRV_Preview(params object[] args)
        {
            // PicPrint_Click calls this after its PAN check. It reports the name through
            // TPITRMod1.JobNotInPart and returns false.
            TPITRMod1.JobNotInPart("frmITR3U_24.WordITRV_Preview");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordPopulation(params object[] args)
        {
            // Reports the qualified name and returns false without reading any argument.
            TPITRMod1.JobNotInPart("frmITR3U_24.WordPopulation");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void frmITR3_Load(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprBusinessActivity_SubEditorOpening(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprCGDeduction115F_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprCGDeduction54F_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprManu_Ac_Ind_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtPartBDeductionAllowable_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtPartBDeduction_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtTotalDeduction54_TextChanged(object sender, global::System.EventArgs e)
        {
        }
    }
}
