/*
 * Loads this form's ITR-5 schedules from the database, writes and checks the JSON return, and
 * handles edits in the schedule grids. FillDonations, FillScheduleQD and FillSchedulePL query
 * tables keyed by TPITRMod1.intAssesseeNo and by strAY or strFY, then write FarPoint sheet cells.
 * The donation and P&L loaders end by calling change handlers with null arguments, so totals
 * follow the loaded values. PicGenerateXML_Click passes a version prompt, a revision limit and a
 * license check, writes the file, and then gathers cross-schedule warnings into one message. The
 * grid handlers grow sheets, split picks into two columns and record the clicked grid in
 * TPITRMod1.activeSpread.
 */
using BriteRex.API21;
using ElvaTec;
using ElveTra.My.Resources;
using ElveTra.My;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Interaction = Microsoft.VisualBasic.Interaction;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Devices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.Extensions;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Graphics;
using Syncfusion.Pdf;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing.Imaging;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Net;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Security.Policy;
using System.Threading.Tasks;
using System.Timers;
using System.Windows.Forms.VisualStyles;
using System.Windows.Forms;
using System;
using Word = Microsoft.Office.Interop.Word;
using global::FarPoint.Win.Spread;
using global::Microsoft.VisualBasic.CompilerServices;
using global::Microsoft.VisualBasic;
using mshtml;
using static BriteRex.API21.ITR5U_25MainJson;
using static BriteRex.API21.ITR7U_25MainJson;
using static ElveTra.TPITRMod1;

// Members that the files of frmITR5U_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR5U_24
    {

		/// <summary>
		/// Reloads every donation grid from the database for the current assessee and year.
		/// Donation rows go to the four 80G grids by exact category text through FillDonationRow,
		/// and each grid keeps its own next-row index. The Donation80GGA rows then fill spr80RA and
		/// spr80GGA directly. Each block ends with that grid's change handler, so totals match the
		/// loaded cells. Cells are only overwritten, never cleared, so rows already present below
		/// the loaded ones keep their text.
		/// </summary>
		private void FillDonations()
		{
			// This empty table is replaced by GetTable's result two lines below, so it only serves
			// as a non-null starting value.
			DataTable dataTable = new DataTable();
			// Each grid keeps its own row counter, so rows fill from the top of each grid with no
			// gaps, whatever the source order.
			int rowGA = 0;
			int rowGB = 0;
			int rowGC = 0;
			int rowGD = 0;

			// The assessee number is inserted as digits and compared as a number. The year is
			// passed through SqlText before it is placed inside quotes.
			TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// With zero rows the loop body is skipped. The four change handlers below still run,
			// so totals are recomputed from whatever the grids already hold.
			if (dataTable.Rows.Count > 0)
			{
				for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
				{
					DataRow row = dataTable.Rows[i];
					// The switch matches the whole text exactly and case-sensitively. A stored "PM
					// CARES Fund", or a name with a trailing space, matches no case.
					string donation = DonationText(row, "strDonation");
					// Categories not listed here are skipped silently and appear in no grid.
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
						// A null category becomes an empty string in DonationText, so both null
						// and empty categories land in the 100% without-limit grid.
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
							// The 100% without-limit grid has no ARN column. Amounts land in
							// columns 6 to 9, and the reference and IFSC in 10 and 11. The counter
							// advances only after the row is written, so the first match goes to
							// row 0.
							FillDonationRow(spr80GA_Sheet1, rowGA, row, false);
							rowGA++;
							break;
						case "Prime Minister's Drought Relief Fund":
						case "Jawaharlal Nehru Memorial Fund":
						case "Indira Gandhi Memorial Trust":
						case "Rajiv Gandhi Foundation":
						case "Donations deductible 50% of without Qualifying amount":
							// Named funds and the generic 50% without-limit category share this
							// grid. They fill rows in the order the query returns them, since the
							// SQL has no ORDER BY.
							FillDonationRow(spr80GB_Sheet1, rowGB, row, false);
							rowGB++;
							break;
						case "Donations deductible 100% of Qualifying amount":
							// Only the generic 100% qualifying category reaches this grid; no
							// named fund is listed for it.
							FillDonationRow(spr80GC_Sheet1, rowGC, row, false);
							rowGC++;
							break;
						case "Donations deductible 50% of Qualifying amount":
							// This is the one call that passes true, so spr80GD rows use columns 0
							// to 12: ARN in 6, cash in 7, other in 8, total in 9, deductible in
							// 10, reference in 11 and IFSC in 12.
							FillDonationRow(spr80GD_Sheet1, rowGD, row, true);
							rowGD++;
							break;
					}
				}
			}
			// The change handlers are called with null arguments to recompute grid totals. They
			// run even when no donations were found.
			spr80GB_Change(null, null);
			// Each handler is called directly rather than raised by the grid, so the recomputation
			// runs even though no cell edit took place.
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);

			// This first read of Donation80GGA fills spr80RA. The same query runs again below for
			// spr80GGA, so both grids show the same rows in different column layouts.
			TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// No count check is needed here. With zero rows the loop does not run, and
			// spr80RA_Change still recomputes.
			for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
			{
				// The grid grows once the index reaches the second-last row, so one row is always
				// left below the loaded data.
				if (i >= spr80RA_Sheet1.RowCount - 1)
				{
					// For example, with a 5-row sheet, four loaded rows fill rows 0 to 3 and leave
					// row 4 empty. A fifth row, at index 4, grows the sheet to 6 rows and leaves
					// row 5 empty.
					spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1;
				}
				DataRow row = dataTable.Rows[i];
				// Unlike FillDonationRow, values are copied with ToString, which turns DBNull into
				// an empty string, and nothing is derived. Cash, amount, total and eligible
				// figures appear exactly as stored, so the total is whatever DonationTotal holds.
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
			// Recomputes spr80RA's totals after all rows are written. It is passed null arguments,
			// so that handler cannot read sender or e.
			spr80RA_Change(null, null);

			// This repeats the previous query unchanged. The rows now feed spr80GGA, whose extra
			// column 0 shifts every other field one place right of the spr80RA layout.
			TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
			{
				// This uses the same growth rule as spr80RA: the sheet grows once the index
				// reaches RowCount − 1, so one empty row stays below the data.
				if (i >= spr80GGA_Sheet1.RowCount - 1)
				{
					spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1;
				}
				DataRow row = dataTable.Rows[i];
				// Column 0 shows the category stored in strDonation. The spr80RA layout has no
				// such column.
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
			// Runs last, after spr80GGA holds every loaded row.
			spr80GGA_Change(null, null);
		}
        /// <summary>
        /// Fills three quantity grids (goods traded, raw materials, finished products) from the
        /// Form3CD tables of the current assessee and year. Each table is read in turn into the
        /// same DataTable variable. Each loop grows its grid as needed and overwrites rows from 0,
        /// so rows beyond the loaded count keep their previous contents. The unit column shows only
        /// the text after the first hyphen of UnitOfMeasure. No change handler is called
        /// afterwards, so any totals on these sheets are not recomputed here.
        /// </summary>
        private void FillScheduleQD()
        {
            DataTable dt = new DataTable();
            // The year is placed between quotes as it stands, and the assessee number goes in as
            // digits.
            TPITRMod1.strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            string Ustr;
            var loopTo = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo; j++)
            {
                // The test is j > RowCount − 1, so a grid grows only when j equals RowCount, and
                // no spare row is kept. For example, a 3-row grid stays at 3 rows for j = 0 to 2
                // and becomes 4 rows at j = 3.
                if (j > sprGoodsTraded_Sheet1.RowCount - 1)
                {
                    sprGoodsTraded_Sheet1.RowCount += 1;
                }

                Ustr = "";
                // & evaluates both sides and calls ToString each time. A blank unit already fails
                // Contains, so both a blank value and a value such as "KGS" with no hyphen leave
                // Ustr empty.
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    // Only the text between the first and second hyphen is kept, so "A-B" shows
                    // "B" and "A-B-C" also shows "B". A value with no hyphen leaves the unit
                    // blank.
                    Ustr = dt.Rows[j]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                // IIf evaluates both branches before choosing. DBNull gives an empty cell, and a
                // stored 12.5 shows as "12.5".
                sprGoodsTraded_Sheet1.Cells[j, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ItemName"]), "", dt.Rows[j]["ItemName"]));
                sprGoodsTraded_Sheet1.Cells[j, 1].Text = Ustr;
                sprGoodsTraded_Sheet1.Cells[j, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["OpeningStock"]), "", dt.Rows[j]["OpeningStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PurchasePreviousYr"]), "", dt.Rows[j]["PurchasePreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["SalesPreviousYr"]), "", dt.Rows[j]["SalesPreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ClosingStock"]), "", dt.Rows[j]["ClosingStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            TPITRMod1.strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            // Clear empties the previous result's rows, and the variable then points at the new
            // table that GetTable returns.
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo1 = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo1; j++)
            {
                if (j > sprRawmaterial_Sheet1.RowCount - 1)
                {
                    sprRawmaterial_Sheet1.RowCount += 1;
                }

                Ustr = "";
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    Ustr = dt.Rows[j]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                sprRawmaterial_Sheet1.Cells[j, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ItemName"]), "", dt.Rows[j]["ItemName"]));
                sprRawmaterial_Sheet1.Cells[j, 1].Text = Ustr;
                sprRawmaterial_Sheet1.Cells[j, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["OpeningStock"]), "", dt.Rows[j]["OpeningStock"]));
                sprRawmaterial_Sheet1.Cells[j, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PurchasePreviousYr"]), "", dt.Rows[j]["PurchasePreviousYr"]));
                // The raw-material layout has ten columns. Consumption at column 4 pushes sales,
                // closing stock, yield, percentage and shortage to columns 5 through 9.
                sprRawmaterial_Sheet1.Cells[j, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ConsumptionPreviousYr"]), "", dt.Rows[j]["ConsumptionPreviousYr"]));
                sprRawmaterial_Sheet1.Cells[j, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["SalesPreviousYr"]), "", dt.Rows[j]["SalesPreviousYr"]));
                sprRawmaterial_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ClosingStock"]), "", dt.Rows[j]["ClosingStock"]));
                // The finished-product yield in column 7 is copied as stored. Only the percentage
                // in column 8 is rescaled below.
                sprRawmaterial_Sheet1.Cells[j, 7].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["FinishedProdYield"]), "", dt.Rows[j]["FinishedProdYield"]));
                sprRawmaterial_Sheet1.Cells[j, 8].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PercentYield"]), "", dt.Rows[j]["PercentYield"]));
                // The stored yield is a whole percentage, but the cell shows a fraction. For
                // example, 85 is written back as 0.85. Zero, negative or blank values are left as
                // they were loaded.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) > 0d)
                {
                    // Val reads the cell's Value after its Text was set above, and the result is
                    // written back as text. So 85 becomes "0.85" and 12.5 becomes "0.125".
                    sprRawmaterial_Sheet1.Cells[j, 8].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) / 100d);
                }

                // Shortage or excess sits in column 9 for raw materials, but in column 6 for goods
                // traded and column 7 for finished products.
                sprRawmaterial_Sheet1.Cells[j, 9].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            // Finished products have eight columns, with the manufactured quantity at column 4
            // where raw materials have consumption.
            TPITRMod1.strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo2 = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo2; j++)
            {
                if (j > sprFinishedProduct_Sheet1.RowCount - 1)
                {
                    sprFinishedProduct_Sheet1.RowCount += 1;
                }

                Ustr = "";
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    Ustr = dt.Rows[j]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                // Unlike the goods-traded and raw-material sheets, this sheet passes every
                // quantity through Val. A null or blank field therefore shows "0" here instead of
                // an empty cell.
                sprFinishedProduct_Sheet1.Cells[j, 0].Text = dt.Rows[j]["ItemName"].ToString();
                sprFinishedProduct_Sheet1.Cells[j, 1].Text = Ustr;
                // Val parses from the start and stops at the first character it cannot read, so a
                // stored "1,200" shows as "1".
                sprFinishedProduct_Sheet1.Cells[j, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["OpeningStock"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["PurchasePreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["QuanMfgPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["SalesPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ClosingStock"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ShortageOrExcess"].ToString()));
            }
        }

        /// <summary>
        /// Reloads the form from the stored computation. The form is cleared, FillFromDataBase
        /// refills it, and the label records the source, all under a wait cursor.
        /// </summary>
        private void PicFillFrmComputation_Click(object sender, EventArgs e)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;

                // The form is cleared before it is filled, so values left from a previous fill or
                // from typing don't stay behind when the computation holds no value for them.
                ClearForm();
                // This must run after ClearForm; in the other order, the values just loaded would
                // be wiped.
                FillFromDataBase();

                this.Cursor = Cursors.Default;

                // The label is set only after a fill without error; if it fails, the label keeps
                // its old text.
                lblFillFrom.Text = "Filled From Computation";
                // The colour changes together with the label text, so both change only after a
                // successful fill.
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
            }
            catch (Exception ex)
            {
                // Only the fixed tag string goes to ClsError.LogError, passed by reference, and
                // ReportErrors follows. The exception object itself is not passed on.
                string strProcName = "frmITR5 - PicFillFrmComputation_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
            }
        }
        /// <summary>
        /// Builds the JSON return file after a chain of gates, then reports data warnings. It stops
        /// early when OldITRMsg returns true, when the stored revision count is above 10, or when
        /// CheckFreeLicense fails for the return code. After that it asks for a path, generates and
        /// checks the file, and only then scans the grids for inconsistencies. Every warning is
        /// appended to strMsg so the user sees them together. Exceptions at any step are logged and
        /// reported, not rethrown.
        /// </summary>
        private void PicGenerateXML_Click(object sender, EventArgs e)
        {

            try
            {
                // The year strings share the fixed "YYYY-YY" shape, so text order matches year
                // order: "2027-28" compares at or above "2026-27" and goes through the old-version
                // prompt, while "2025-26" skips it.
                if (string.Compare(TPITRMod1.strAY, "2026-27") >= 0)
                {
                    // A true answer stops the method here, before any version, license or file
                    // step runs.
                    bool oldver = TPITRMod1.OldITRMsg();
                    if (oldver)
                    {
                        return;
                    }
                }

                // Rows[0] is read directly, so an empty DatabaseVersion table throws. The catch
                // block then logs the error, and no file is written.
                TPITRMod1.strsql = "Select * from DatabaseVersion";
                // The revision count is rounded and checked before any dialog opens, so once it
                // passes 10 no file is written at all.
                if (Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())) > 10)
                {
                    // For example, a stored revision of 10.5 rounds to 10, because Math.Round
                    // rounds halves to the even number, and generation goes ahead. A revision of
                    // 10.6 rounds to 11 and reaches this message, after which the method returns.
                    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Example Software Services Private Limited - 000-0000000 ", "GalreRen IT",
                                                              MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }

                // The license check receives the return code's display text. A false result
                // returns from here without any message from this method.
                if (!Connect.CheckFreeLicense(cboReturnCode.Text))
                {
                    return;
                }

                // This is cleared before the dialog opens, so it is reset even if the user then
                // cancels.
                blnSaveReturn = false;
                var genSave = new SaveFileDialog();
                // An empty option table skips the folder lookup entirely.
                if (TPITRMod1.dtOption.Rows.Count > 0)
                {
                    // The folder is used only if the option row exists and the directory is still
                    // present; otherwise the dialog opens in its default location.
                    if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                    {
                        // The same Select expression runs for the test, for the existence check
                        // and for the assignment. [0] takes the first matching row when more than
                        // one row holds the key.
                        if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                        {
                            genSave.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                        }
                    }
                }
                // Two filter entries are offered: JSON files first and all files second.
                genSave.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                genSave.FilterIndex = 0;
                // The default name is the trimmed assessee name, "_", the PAN, a type marker and
                // the first four characters of the year. Index 1 adds "5R", 2 adds "5T", 3 adds
                // "5D", and any other index adds just "5". For example, year "2025-26" at index 1
                // gives "Name_PAN5R2025".
                if (cboReturnType.SelectedIndex == 1)
                {
                    // Every branch reads dtAssesseeInfo.Rows[0], so that table must hold a row.
                    // Otherwise the indexer throws and the catch logs the error before the dialog
                    // opens.
                    genSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5R" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 2)
                {
                    genSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5T" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 3)
                {
                    genSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5D" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else
                {
                    genSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5" + Strings.Left(TPITRMod1.strAY, 4);
                }
                // Only Cancel stops here. Any other dialog result carries on with the chosen
                // FileName.
                if ((genSave.ShowDialog() == DialogResult.Cancel))
                {
                    return;
                }
                // The chosen path is stored before generation, and the written file is then
                // checked. All the warnings below are only shown after the file exists. They never
                // stop it being written.
                TPITRMod1.strITRFile = genSave.FileName;
                // GenerateJson writes to the path just chosen. CheckXMLFileForValidation(1) then
                // runs before any of the grid checks below.
                GenerateJson(genSave.FileName);
                CheckXMLFileForValidation(1);


                // strMsg gathers every warning from here on. If it is still empty at the end,
                // nothing is shown.
                string strMsg = "";
                // Only rows whose refund column reads exactly "Yes" are checked against other
                // assessees' bank records.
                for (int n = 0; n <= sprSchBA_Sheet1.NonEmptyRowCount - 1; n++)
                {

                    // Column 3 is compared with "Yes" case-sensitively, so a cell reading "yes" is
                    // not checked. The account number checked comes from column 2.
                    if (string.Compare(sprSchBA_Sheet1.Cells[n, 3].Text, "Yes") == 0)
                    {
                        // Quotes in the account number are doubled so they stay inside the SQL
                        // literal. The current assessee is excluded, so only accounts held by
                        // someone else are found.
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[n, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                        string strRetVal = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                        // An empty result means no other assessee holds this account. Any other
                        // text is that assessee's name, which is added to the warning.
                        if (string.Compare(strRetVal.ToString(), "") != 0)
                        {
                            // This message starts with "*." and ends without a line break, so the
                            // next warning continues on the same line. Two rows that match add the
                            // message twice, once per row.
                            strMsg = strMsg + "*. Bank A/C entered for Refund Details is also assign to Assessee.'" + strRetVal.ToString() + "' please check.";
                        }
                    }
                }
                // totalCYLosses is reused as a scratch total for three separate sums: the P&L
                // income rows, the capital-gain cells and the AOP/BOI member shares. It is reset
                // to 0 before the second and the third.
                double totalCYLosses = 0;
                // The non-short-circuit & reads all six cells. The warning appears only when every
                // one of them is zero.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[33, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[121, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[124, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[125, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[126, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[127, 7].Value) == 0)
                {
                    // Only column 7 of balance-sheet rows 33, 121 and 124 to 127 is tested. Any
                    // single nonzero value among them suppresses this warning.
                    strMsg += "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained) are filled, else Return of Income may be treated as defective u/s 139(9).\r\n";
                }
                // Only positive values in rows 2 to 12 are added. Negative entries never lower the
                // total.
                for (int s = 2; s <= 12; s++)
                {
                    // Val reads blank or non-numeric cells as 0, and 0 fails the > 0 test, so such
                    // cells add nothing.
                    if (Conversion.Val(sprPLAccount_Sheet1.Cells[s, 6].Value) > 0)
                    {
                        // For example, column-6 values of 500, −200 and 300 in rows 2 to 4 give
                        // 800, because the −200 is skipped.
                        totalCYLosses = totalCYLosses + Conversion.Val(sprPLAccount_Sheet1.Cells[s, 6].Value);
                    }
                }
                // There are two tests. First, the positive P&L total must be below the Schedule BP
                // sum that uses row 32. Second, the sum that uses row 33 must be positive. The
                // message shows row 13 and the row-33 sum rather than the totals that were
                // compared.
                if (totalCYLosses < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) & Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) > 0)
                {
                    strMsg = strMsg + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value)).ToString() + "\r\n";

                }
                // The house property amount taken out in Schedule BP may not exceed the annual
                // letable value. When both are zero, no warning is raised.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                {
                    // For example, a BP row-4 amount of 120000 against an annual letable value of
                    // 100000 adds this warning; 100000 against 100000 does not.
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value).ToString() + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text).ToString() + "\r\n";
                }
                // The scratch total is reset before the capital-gain figures are added.
                totalCYLosses = 0;
                // Sums row 4 of the short-term land sheet from column 4 through the last non-empty
                // column. With NonEmptyColumnCount 7, that is columns 4, 5 and 6. A sheet with
                // four or fewer non-empty columns adds nothing.
                for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                {
                    totalCYLosses += Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value);
                }
                // Row 4 of the long-term land sheet is summed the same way, from column 4 onward.
                for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                {
                    totalCYLosses += Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value);
                }

                // Fixed cells in column 4 of the STCG and LTCG sheets are added next, then the
                // listed cells of the DPM and DOA sheets. Blank cells add 0 through Val.
                totalCYLosses += Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[24, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[49, 4].Value);
                totalCYLosses += Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[7, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[18, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[82, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[97, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[98, 4].Value);
                totalCYLosses += Conversion.Val(sprDPM_Sheet1.Cells[1, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, 4].Value);
                totalCYLosses += Conversion.Val(sprDPM_Sheet1.Cells[4, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[4, 3].Value);
                totalCYLosses += Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value);
                totalCYLosses += Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value);
                // The warning needs a positive BP amount that is larger than the capital gain
                // figure. A zero BP entry never triggers it.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > 0)
                {
                    // The message has no space before either amount, so each number follows
                    // directly on from the preceding word.
                    strMsg = strMsg + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value).ToString() + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text).ToString() + "\r\n";
                }
                // The limit is gross other income plus the special-rate income total. The message
                // shows only the first of the two.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text))
                {
                    // For example, a BP row-6 amount of 150 against gross other income of 100 and
                    // a special-rate total of 60 gives a limit of 160, so no warning is added; 170
                    // would add one.
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value).ToString() + "  should be fully offered in Schedule Other Sources Rs. " + Conversion.Val(txtOtherGrossIncome.Text).ToString() + "\r\n";
                }
                // The limit is the exempt-income total, less net agricultural income, plus gross
                // agricultural income. For example, 100 − 40 + 60 = 120.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) > Conversion.Val(txtISchEITotal.Text) - Conversion.Val(txtNetAgriIncome.Text) + Conversion.Val(txtGrossAgri.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value).ToString() + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";
                }
                // This applies only to Original returns whose code starts with "12-" and whose
                // 234F fee is zero. Revised returns and other codes are never flagged.
                if (string.Compare(cboReturnType.Text, "Original") == 0 && cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtInt234F.Text) == 0)
                {
                    strMsg = strMsg + " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                }
                // The scratch total is reset before the member shares are added.
                totalCYLosses = 0;
                // Both texts must match exactly, so any other status or sub-status skips the
                // member checks.
                if (string.Compare(cboStatus.Text, "AOP/BOI") == 0 && string.Compare(cboSubStatus.Text, "Any Other AOP/BOI") == 0)
                {
                    // With no member rows, this message is added and the loop below adds nothing.
                    // The total of 0 then fails the test against 100, so the same text appears
                    // twice.
                    if (sprMemberInfo_Sheet1.NonEmptyRowCount == 0)
                    {
                        strMsg = strMsg + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
                    }
                    // Shares are read from column 5 as typed. Blank cells count as zero.
                    for (i = 0; i <= sprMemberInfo_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        totalCYLosses = totalCYLosses + Conversion.Val(sprMemberInfo_Sheet1.Cells[i, 5].Value);
                    }
                    // The double total must equal exactly 100. For example, three shares of 33.33
                    // add to 99.99 and raise the warning.
                    if (totalCYLosses != 100)
                    {
                        strMsg = strMsg + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
                    }
                }
                // All collected warnings are shown together in one critical box, and only if at
                // least one was found.
                if (string.Compare(strMsg, "") != 0)
                {
                    // The collected text is shown with a critical icon. The file written above
                    // stays in place whatever the warnings say.
                    Interaction.MsgBox(strMsg, MsgBoxStyle.Critical);
                }
            }
            catch (Exception ex)
            {

                // Any exception is logged under this fixed tag and reported. The user gets no
                // partial warnings, even if the file was already written.
                string strError = "frmITR5 - PicGenerateXML_Click";
                // The tag names this handler and is passed to LogError by reference;
                // ClsError.ReportErrors is called next.
                ClsError.LogError(ref strError);
                ClsError.ReportErrors();
            }
        }
        /// <summary>
        /// The control fields below have no initializer, so each is null until assigned. Their
        /// prefixes do not always match their types, as the notes on individual fields show.
        /// </summary>
        private CheckBox _ChkuploadITR;

        private ComboBox _ComboBox10;

        private ComboBox _ComboBox11;

        private ComboBox _ComboBox12;

        private ComboBox _ComboBox13;

        private ComboBox _ComboBox14;

        private ComboBox _ComboBox15;

        private ComboBox _ComboBox16;

        private FpSpread _FpSpread10;

        private GroupBox _GroupBox1;

        private Label _Label10;

        private Label _Label100;

        private System.Windows.Forms.Label _Label101;

        private Label _Label102;

        private Label _Label104;

        private Label _Label106;

        private Label _Label107;

        private Label _Label11;

        private Label _Label110;

        private Label _Label111;

        private Label _Label12;

        private System.Windows.Forms.Label _Label129;

        private Label _Label13;

        private Label _Label130;

        private System.Windows.Forms.Label _Label132;

        private Label _Label133;

        private Label _Label134;

        private Label _Label135;

        private System.Windows.Forms.Label _Label136;

        private System.Windows.Forms.Label _Label137;

        private System.Windows.Forms.Label _Label138;

        private System.Windows.Forms.Label _Label139;

        private Label _Label14;

        private Label _Label141;

        private Label _Label142;

        private System.Windows.Forms.Label _Label144;

        private System.Windows.Forms.Label _Label145;

        private System.Windows.Forms.Label _Label146;

        private System.Windows.Forms.Label _Label147;

        private System.Windows.Forms.Label _Label148;

        private System.Windows.Forms.Label _Label149;

        private Label _Label15;

        private System.Windows.Forms.Label _Label150;

        private System.Windows.Forms.Label _Label151;

        private System.Windows.Forms.Label _Label152;

        private System.Windows.Forms.Label _Label153;

        private System.Windows.Forms.Label _Label154;

        private System.Windows.Forms.Label _Label156;

        private System.Windows.Forms.Label _Label157;

        private System.Windows.Forms.Label _Label159;

        private Label _Label16;

        private Label _Label160;

        private Label _Label161;

        private Label _Label162;

        private System.Windows.Forms.Label _Label163;

        private Label _Label164;

        private Label _Label165;

        private System.Windows.Forms.Label _Label167;

        private System.Windows.Forms.Label _Label168;

        private Label _Label17;

        private System.Windows.Forms.Label _Label171;

        private System.Windows.Forms.Label _Label175;

        private Label _Label176;

        private System.Windows.Forms.Label _Label177;

        private Label _Label178;

        private System.Windows.Forms.Label _Label179;

        private Label _Label18;

        private Label _Label180;

        private Label _Label186;

        private Label _Label187;

        private Label _Label189;

        private Label _Label19;

        private Label _Label193;

        private Label _Label194;

        private Label _Label2;

        private Label _Label20;

        private Label _Label201;

        private Label _Label202;

        private Label _Label204;

        private System.Windows.Forms.Label _Label205;

        private System.Windows.Forms.Label _Label206;

        private Label _Label209;

        private System.Windows.Forms.Label _Label21;

        private Label _Label211;

        private Label _Label220;

        private Label _Label222;

        private Label _Label223;

        private Label _Label224;

        private Label _Label225;

        private Label _Label226;

        private Label _Label227;

        private Label _Label228;

        private Label _Label229;

        private Label _Label230;

        private Label _Label231;

        private Label _Label238;

        private Label _Label240;

        private System.Windows.Forms.Label _Label245;

        private System.Windows.Forms.Label _Label246;

        private System.Windows.Forms.Label _Label247;

        private System.Windows.Forms.Label _Label248;

        private Label _Label249;

        private Label _Label250;

        private Label _Label251;

        private System.Windows.Forms.Label _Label252;

        private global::System.Windows.Forms.Label _Label253;

        private System.Windows.Forms.Label _Label254;

        private Label _Label263;

        private Label _Label264;

        private Label _Label266;

        private Label _Label268;

        private Label _Label272;

        private Label _Label273;

        private Label _Label274;

        private Label _Label275;

        private Label _Label276;

        private System.Windows.Forms.Label _Label279;

        private global::System.Windows.Forms.Label _Label28;

        private System.Windows.Forms.Label _Label281;

        private System.Windows.Forms.Label _Label282;

        private System.Windows.Forms.Label _Label285;

        private System.Windows.Forms.Label _Label286;

        private System.Windows.Forms.Label _Label287;

        private System.Windows.Forms.Label _Label288;

        private System.Windows.Forms.Label _Label289;

        private global::System.Windows.Forms.Label _Label29;

        private System.Windows.Forms.Label _Label291;

        private System.Windows.Forms.Label _Label292;

        private System.Windows.Forms.Label _Label293;

        private System.Windows.Forms.Label _Label294;

        private System.Windows.Forms.Label _Label295;

        private System.Windows.Forms.Label _Label296;

        private System.Windows.Forms.Label _Label297;

        private System.Windows.Forms.Label _Label298;

        private System.Windows.Forms.Label _Label299;

        private Label _Label30;

        private System.Windows.Forms.Label _Label300;

        private System.Windows.Forms.Label _Label301;

        private System.Windows.Forms.Label _Label302;

        private System.Windows.Forms.Label _Label303;

        private System.Windows.Forms.Label _Label304;

        private System.Windows.Forms.Label _Label305;

        private System.Windows.Forms.Label _Label306;

        private Label _Label307;

        private Label _Label308;

        private Label _Label309;

        private Label _Label31;

        private Label _Label310;

        private Label _Label311;

        private Label _Label312;

        private Label _Label313;

        private Label _Label314;

        private Label _Label315;

        private Label _Label316;

        private Label _Label317;

        private Label _Label318;

        private Label _Label319;

        private Label _Label32;

        private Label _Label320;

        private Label _Label321;

        private Label _Label322;

        private Label _Label323;

        private Label _Label324;

        private Label _Label325;

        private Label _Label326;

        private Label _Label327;

        private Label _Label328;

        private Label _Label329;

        private System.Windows.Forms.Label _Label33;

        private Label _Label330;

        private Label _Label331;

        private Label _Label332;

        private Label _Label333;

        private Label _Label334;

        private Label _Label335;

        private Label _Label336;

        private Label _Label337;

        private Label _Label338;

        private Label _Label339;

        private System.Windows.Forms.Label _Label34;

        private Label _Label340;

        private Label _Label341;

        private Label _Label342;

        private Label _Label343;

        private Label _Label344;

        private Label _Label345;

        private Label _Label346;

        private Label _Label347;

        private Label _Label348;

        private System.Windows.Forms.Label _Label349;

        private System.Windows.Forms.Label _Label35;

        private System.Windows.Forms.Label _Label350;

        private System.Windows.Forms.Label _Label351;

        private System.Windows.Forms.Label _Label353;

        private Label _Label358;

        private Label _Label36;

        private global::System.Windows.Forms.Label _Label365;

        private Label _Label37;

        private Label _Label378;

        private System.Windows.Forms.Label _Label38;

        private System.Windows.Forms.Label _Label39;

        private System.Windows.Forms.Label _Label40;

        private System.Windows.Forms.Label _Label401;

        private System.Windows.Forms.Label _Label41;

        private global::System.Windows.Forms.Label _Label415;

        private global::System.Windows.Forms.Label _Label416;

        private global::System.Windows.Forms.Label _Label417;

        private global::System.Windows.Forms.Label _Label418;

        private global::System.Windows.Forms.Label _Label419;

        private System.Windows.Forms.Label _Label42;

        private global::System.Windows.Forms.Label _Label420;

        private global::System.Windows.Forms.Label _Label421;

        private global::System.Windows.Forms.Label _Label422;

        private global::System.Windows.Forms.Label _Label423;

        private global::System.Windows.Forms.Label _Label424;

        private global::System.Windows.Forms.Label _Label425;

        private global::System.Windows.Forms.Label _Label426;

        private global::System.Windows.Forms.Label _Label427;

        private global::System.Windows.Forms.Label _Label429;

        private System.Windows.Forms.Label _Label43;

        private Label _Label433;

        private Label _Label44;

        private Label _Label447;

        private Label _Label448;

        private Label _Label449;

        private Label _Label45;

        private Label _Label450;

        private Label _Label451;

        private Label _Label452;

        private Label _Label453;

        private Label _Label454;

        private Label _Label455;

        private Label _Label456;

        private Label _Label457;

        private Label _Label458;

        private Label _Label46;

        private System.Windows.Forms.Label _Label460;

        private Label _Label461;

        private System.Windows.Forms.Label _Label462;

        private System.Windows.Forms.Label _Label463;

        private System.Windows.Forms.Label _Label464;

        private System.Windows.Forms.Label _Label465;

        private System.Windows.Forms.Label _Label466;

        private System.Windows.Forms.Label _Label467;

        private System.Windows.Forms.Label _Label468;

        private System.Windows.Forms.Label _Label469;

        private Label _Label47;

        private System.Windows.Forms.Label _Label470;

        private System.Windows.Forms.Label _Label471;

        private System.Windows.Forms.Label _Label472;

        private System.Windows.Forms.Label _Label473;

        private System.Windows.Forms.Label _Label474;

        private System.Windows.Forms.Label _Label475;

        private System.Windows.Forms.Label _Label476;

        private System.Windows.Forms.Label _Label477;

        private System.Windows.Forms.Label _Label478;

        private System.Windows.Forms.Label _Label479;

        private Label _Label48;

        private System.Windows.Forms.Label _Label480;

        private System.Windows.Forms.Label _Label481;

        private Label _Label49;

        private System.Windows.Forms.Label _Label498;

        private System.Windows.Forms.Label _Label499;

        private Label _Label50;

        private System.Windows.Forms.Label _Label501;

        private System.Windows.Forms.Label _Label506;

        private System.Windows.Forms.Label _Label507;

        private System.Windows.Forms.Label _Label508;

        private System.Windows.Forms.Label _Label509;

        private System.Windows.Forms.Label _Label51;

        private System.Windows.Forms.Label _Label510;

        private System.Windows.Forms.Label _Label511;

        private System.Windows.Forms.Label _Label512;

        private System.Windows.Forms.Label _Label513;

        private System.Windows.Forms.Label _Label514;

        private System.Windows.Forms.Label _Label515;

        private System.Windows.Forms.Label _Label516;

        private System.Windows.Forms.Label _Label517;

        private System.Windows.Forms.Label _Label518;

        private System.Windows.Forms.Label _Label519;

        private System.Windows.Forms.Label _Label52;

        private System.Windows.Forms.Label _Label520;

        private System.Windows.Forms.Label _Label521;

        private Label _Label522;

        private Label _Label523;

        private Label _Label524;

        private Label _Label525;

        private Label _Label526;

        private Label _Label527;

        private Label _Label528;

        private Label _Label529;

        private System.Windows.Forms.Label _Label53;

        private Label _Label530;

        private Label _Label531;

        private Label _Label532;

        private Label _Label533;

        private Label _Label534;

        private System.Windows.Forms.Label _Label535;

        private System.Windows.Forms.Label _Label536;

        private System.Windows.Forms.Label _Label537;

        private System.Windows.Forms.Label _Label538;

        private Label _Label539;

        private System.Windows.Forms.Label _Label54;

        private Label _Label540;

        private Label _Label541;

        private Label _Label542;

        private Label _Label543;

        private Label _Label544;

        private Label _Label545;

        private Label _Label546;

        private Label _Label547;

        private Label _Label548;

        private Label _Label549;

        private System.Windows.Forms.Label _Label55;

        private Label _Label550;

        private Label _Label551;

        private Label _Label552;

        private Label _Label553;

        private Label _Label554;

        private Label _Label555;

        private Label _Label556;

        private Label _Label557;

        private Label _Label558;

        private Label _Label559;

        private System.Windows.Forms.Label _Label56;

        private Label _Label560;

        private Label _Label561;

        private Label _Label562;

        private Label _Label563;

        private Label _Label564;

        private Label _Label565;

        private Label _Label566;

        private Label _Label567;

        private Label _Label568;

        private Label _Label569;

        private System.Windows.Forms.Label _Label57;

        private Label _Label570;

        private Label _Label571;

        private Label _Label572;

        private Label _Label573;

        private Label _Label574;

        private Label _Label575;

        private Label _Label576;

        private Label _Label577;

        private Label _Label578;

        private Label _Label579;

        private System.Windows.Forms.Label _Label58;

        private Label _Label580;

        private Label _Label581;

        private Label _Label582;

        private Label _Label583;

        private Label _Label584;

        private Label _Label585;

        private Label _Label586;

        private Label _Label587;

        private Label _Label588;

        private Label _Label589;

        private System.Windows.Forms.Label _Label59;

        private Label _Label590;

        private Label _Label591;

        private Label _Label592;

        private Label _Label593;

        private Label _Label594;

        private Label _Label595;

        private Label _Label596;

        private Label _Label597;

        private Label _Label598;

        private Label _Label599;

        private System.Windows.Forms.Label _Label60;

        private Label _Label600;

        private Label _Label601;

        private Label _Label602;

        private Label _Label603;

        private Label _Label604;

        private System.Windows.Forms.Label _Label61;

        private Label _Label62;

        private Label _Label63;

        private Label _Label64;

        private System.Windows.Forms.Label _Label66;

        private System.Windows.Forms.Label _Label67;

        private System.Windows.Forms.Label _Label7;

        private System.Windows.Forms.Label _Label71;

        private System.Windows.Forms.Label _Label72;

        private System.Windows.Forms.Label _Label75;

        private System.Windows.Forms.Label _Label77;

        private Label _Label80;

        private Label _Label81;

        private Label _Label82;

        private Label _Label83;

        private Label _Label84;

        private Label _Label85;

        private Label _Label86;

        private Label _Label87;

        private Label _Label89;

        private Label _Label9;

        private System.Windows.Forms.Label _Label90;

        private System.Windows.Forms.Label _Label91;

        private System.Windows.Forms.Label _Label92;

        private System.Windows.Forms.Label _Label93;

        private System.Windows.Forms.Label _Label94;

        private Label _Label95;

        private Label _Label97;

        private Label _Label99;

        private MaskedTextBox _MaskedTextBox2;

        private MaskedTextBox _MaskedTextBox3;

        private MaskedTextBox _MaskedTextBox4;

        private MaskedTextBox _MaskedTextBox5;

        private MaskedTextBox _MaskedTextBox6;

        private System.Windows.Forms.PictureBox _PicDSC;

        /// <summary>
        /// These four radio buttons, like any RadioButton, clear one another when checked if they
        /// share a container.
        /// </summary>
        private RadioButton _RadioButton3;

        private RadioButton _RadioButton4;

        private RadioButton _RadioButton5;

        private RadioButton _RadioButton6;

        private System.Windows.Forms.TabPage _TabPage22;

        private System.Windows.Forms.TabPage _TabPage3;

        private TabPage _TabPage31;

        private TabPage _TabPage32;

        private TabPage _TabPage33;

        private TextBox _TextBox1;

        private global::System.Windows.Forms.ToolTip _ToolTip2;

        private global::System.Windows.Forms.Button _btnITRDetails;

        private System.Windows.Forms.ComboBox _cbo92E;

        private ComboBox _cboAccountant;

        private global::System.Windows.Forms.ComboBox _cboAsseseeRepFlg;

        private global::System.Windows.Forms.ComboBox _cboBusinessTrustFlag;

        private System.Windows.Forms.ComboBox _cboForeignCompany;

        private global::System.Windows.Forms.ComboBox _cboForeignExchangeFlag;

        private System.Windows.Forms.ComboBox _cboITRDueDate;

        private ComboBox _cboITRUAssyr;

        private ComboBox _cboITRUField139;

        private ComboBox _cboITRUITRType;

        private ComboBox _cboITRUTaxReturn;

        private ComboBox _cboITRUTaxcredit;

        private ComboBox _cboITRUfill139;

        private ComboBox _cboITRUpdatingInc;

        private System.Windows.Forms.ComboBox _cboIncFrmMemberOfAop;

        private global::System.Windows.Forms.ComboBox _cboInterMinisterialCertFlag;

        private System.Windows.Forms.ComboBox _cboMemberChange;

        private global::System.Windows.Forms.ComboBox _cboNRIPE;

        private System.Windows.Forms.ComboBox _cboNewTaxRegime;

        private ComboBox _cboNewTaxRegimeAY2122;

        private System.Windows.Forms.ComboBox _cboOutNewTax;

        private System.Windows.Forms.ComboBox _cboPartnerinFirm;

        private global::System.Windows.Forms.ComboBox _cboRepCapacity;

        private ComboBox _cboSEP;

        private global::System.Windows.Forms.ComboBox _cboSec115UB;

        private System.Windows.Forms.ComboBox _cboSec44AAYesNo;

        private System.Windows.Forms.ComboBox _cboSec44ABabYesNo;

        private global::System.Windows.Forms.ComboBox _cboStartUpDPIITFlag;

        private ComboBox _cboState;

        private System.Windows.Forms.CheckBox _chk44ABOther;

        private System.Windows.Forms.CheckBox _chk44ABsales;

        /// <summary>
        /// _chk44AD, _chk44ADA, _chk44AE and _chk44BB are separate check boxes, so more than one
        /// can be ticked at once.
        /// </summary>
        private System.Windows.Forms.CheckBox _chk44AD;

        private System.Windows.Forms.CheckBox _chk44ADA;

        private System.Windows.Forms.CheckBox _chk44AE;

        private System.Windows.Forms.CheckBox _chk44BB;

        private CheckBox _chkPDF;

        private CheckBox _chkprintdate;

        private global::System.Windows.Forms.GroupBox _grbITRDetails;

        private GroupBox _grpITR2CoOwnProperty;

        private Label _lblBS;

        private Label _lblpl;

        /// <summary>
        /// _mskAuditorPAN is a plain TextBox despite its msk prefix, so it applies no input mask.
        /// </summary>
        private System.Windows.Forms.TextBox _mskAuditorPAN;

        private MaskedTextBox _mskDate148;

        private System.Windows.Forms.MaskedTextBox _mskDateofAuditReport1;

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate;

        private MaskedTextBox _mskForm10IEDate;

        private System.Windows.Forms.MaskedTextBox _mskFormDate;

        private System.Windows.Forms.MaskedTextBox _mskFurnishingDate;

        private MaskedTextBox _mskITRUDate;

        private MaskedTextBox _mskITRUpan;

        private System.Windows.Forms.MaskedTextBox _mskLEIDate;

        /// <summary>
        /// _mskReprPAN is also a plain TextBox, not a MaskedTextBox.
        /// </summary>
        private TextBox _mskReprPAN;

        private System.Windows.Forms.MaskedTextBox _mskShareAOP;

        /// <summary>
        /// _rdoNotOpt and _rdoOptNow are radio buttons, so when they share a container, checking
        /// one clears the other.
        /// </summary>
        private RadioButton _rdoNotOpt;

        private RadioButton _rdoOptNow;

        private FpSpread _spr115TDPaymentDetails;

        private SheetView _spr115TDPaymentDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGC;

        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80P;

        private FarPoint.Win.Spread.SheetView _spr80P_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprAuditSec;

        private FarPoint.Win.Spread.SheetView _sprAuditSec_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBPSetOff;

        private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;

        private FpSpread _sprBalanceSheet;

        private SheetView _sprBalanceSheet_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBusinessActivity;

        private FarPoint.Win.Spread.SheetView _sprBusinessActivity_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDOA;

        private FarPoint.Win.Spread.SheetView _sprDOA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDPM;

        private FarPoint.Win.Spread.SheetView _sprDPM_Sheet1;

        /// <summary>
        /// Two spreads share the _sprDeduction stem, _sprDeduction and _sprDeduction35. One
        /// _sprDeduction_Sheet1 field is declared beside them.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprDeduction;

        private FarPoint.Win.Spread.FpSpread _sprDeduction35;

        private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprFinishedProduct;

        private FarPoint.Win.Spread.SheetView _sprFinishedProduct_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprGST;

        private global::FarPoint.Win.Spread.SheetView _sprGST_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprGoodsTraded;

        private FarPoint.Win.Spread.SheetView _sprGoodsTraded_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

        private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprITRDetails;

        private global::FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

        private FpSpread _sprITRUReasons;

        private SheetView _sprITRUReasons_Sheet1;

        private FpSpread _sprITRUReturn;

        private SheetView _sprITRUReturn_Sheet1;

        /// <summary>
        /// _sprITRUTxPayment and _sprITRUTxPayment2 each have their own _Sheet1 field.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment;

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprLTCG;

        private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        private global::FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprManagingCompany;

        private FarPoint.Win.Spread.SheetView _sprManagingCompany_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprManuAc_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprMemberInfo;

        private FarPoint.Win.Spread.SheetView _sprMemberInfo_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOI;

        private FarPoint.Win.Spread.SheetView _sprOI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSOther;

        private FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSPTI;

        private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprPLAccount;

        private FarPoint.Win.Spread.SheetView _sprPLAccount_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprPTI;

        private FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprPartnerInFirm;

        private FarPoint.Win.Spread.SheetView _sprPartnerInFirm_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprRawmaterial;

        private FarPoint.Win.Spread.SheetView _sprRawmaterial_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSch80IAC;

        private FarPoint.Win.Spread.SheetView _sprSch80IAC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchBP;

        private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchICDS;

        private FarPoint.Win.Spread.SheetView _sprSchICDS_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;

        private global::FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;

        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;

        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprUnlisted;

        private FarPoint.Win.Spread.SheetView _sprUnlisted_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprsch80LA;

        private FarPoint.Win.Spread.SheetView _sprsch80LA_Sheet1;

        private TextBox _txt115TD_1;

        private System.Windows.Forms.TextBox _txt115TD_10;

        private System.Windows.Forms.TextBox _txt115TD_11;

        private System.Windows.Forms.TextBox _txt115TD_12;

        private TextBox _txt115TD_2;

        private TextBox _txt115TD_3;

        private TextBox _txt115TD_4i;

        private TextBox _txt115TD_4ii;

        private TextBox _txt115TD_4iii;

        private TextBox _txt115TD_4iv;

        private TextBox _txt115TD_5;

        private TextBox _txt115TD_6;

        private TextBox _txt115TD_7;

        private System.Windows.Forms.TextBox _txt115TD_8;

        /// <summary>
        /// _txt115TD_9 is a MaskedTextBox, while the other _txt115TD_ fields are TextBoxes.
        /// </summary>
        private MaskedTextBox _txt115TD_9;

        private System.Windows.Forms.TextBox _txt80GGCCash;

        private System.Windows.Forms.TextBox _txt80GGCOther;

        private System.Windows.Forms.TextBox _txt80GGCTotal;

        private System.Windows.Forms.TextBox _txt80GGCeligibleamt;

        private TextBox _txt80PEligiAmt;

        private TextBox _txt80PTotal;

        private System.Windows.Forms.TextBox _txt92EAckNo;

        private System.Windows.Forms.TextBox _txtAMTTotal;

        private System.Windows.Forms.TextBox _txtAcquisitionCost115AD;

        private TextBox _txtAddress1;

        private TextBox _txtAddress2;

        private TextBox _txtAddress3;

        private TextBox _txtAddress4;

        private System.Windows.Forms.TextBox _txtAdjustAccTax115BADAmt;

        private System.Windows.Forms.TextBox _txtAdjustedUnderSec115JC;

        private TextBox _txtAdjustedUnderSec115JCa;

        private TextBox _txtAdjustedUnderSec115JCb;

        private TextBox _txtAdvTaxPaid;

        /// <summary>
        /// _txtAggrPaymentTrans is a ComboBox despite its txt prefix, so it offers a drop-down list
        /// as well as text.
        /// </summary>
        private ComboBox _txtAggrPaymentTrans;

        private System.Windows.Forms.TextBox _txtAggregateIncome;

        private TextBox _txtAggregateLiability;

        private System.Windows.Forms.TextBox _txtAgriIncome;

        private System.Windows.Forms.TextBox _txtArrearRent25B;

        private System.Windows.Forms.TextBox _txtAudFrmAadhaar;

        private System.Windows.Forms.TextBox _txtAuditReportAckNo;

        private System.Windows.Forms.TextBox _txtAuditReportUDIN;

        private System.Windows.Forms.TextBox _txtAuditorMembershipNo;

        /// <summary>
        /// _txtAuditorName is also a ComboBox rather than a TextBox.
        /// </summary>
        private ComboBox _txtAuditorName;

        private System.Windows.Forms.TextBox _txtAuditorNameProprietorshipFirm;

        private System.Windows.Forms.TextBox _txtBPLoss;

        private System.Windows.Forms.TextBox _txtBalanceAftSetOff;

        private System.Windows.Forms.TextBox _txtBalanceTotalIncome;

        private System.Windows.Forms.TextBox _txtBfLossesSetOff;

        private TextBox _txtBusinessIncome;

        private TextBox _txtCGIncome;

        private TextBox _txtCOMM_PROD;

        private global::System.Windows.Forms.TextBox _txtCapitalBalance;

        private global::System.Windows.Forms.TextBox _txtCertificationNumber;

        private TextBox _txtCity;

        private TextBox _txtDINNo;

        private System.Windows.Forms.TextBox _txtDeductClaimSec10AA;

        private System.Windows.Forms.TextBox _txtDeductClaimSec35AD;

        private System.Windows.Forms.TextBox _txtDeductClaimSec6A;

        private System.Windows.Forms.TextBox _txtDeductVIAI;

        private System.Windows.Forms.TextBox _txtDeductVIAII;

        private System.Windows.Forms.TextBox _txtDeduction10A;

        private System.Windows.Forms.TextBox _txtDeductionChapVIA;

        private System.Windows.Forms.TextBox _txtDeductions115AD;

        private System.Windows.Forms.TextBox _txtDeemedSurcharge;

        private System.Windows.Forms.TextBox _txtDeemedTot115JC;

        private TextBox _txtDividend22e;

        private TextBox _txtDividendOthThan22e;

        private System.Windows.Forms.TextBox _txtDividendsIncome;

        private TextBox _txtEduCess;

        private TextBox _txtEmail1;

        private System.Windows.Forms.TextBox _txtExpExclCnctTransfer115AD;

        private System.Windows.Forms.TextBox _txtFMV115AD;

        private TextBox _txtFRIUTS_VEGTBLE;

        private System.Windows.Forms.TextBox _txtFairMktValueCapAst115AD;

        private System.Windows.Forms.TextBox _txtFatherName;

        private TextBox _txtForm10IEAckNo;

        private System.Windows.Forms.TextBox _txtFullName;

        private System.Windows.Forms.TextBox _txtGrossAgri;

        private TextBox _txtGrossTaxLiability;

        private System.Windows.Forms.TextBox _txtGrossTaxPayable;

        private System.Windows.Forms.TextBox _txtGrossTotalIncome;

        private TextBox _txtHOUSING_PROJECT;

        private System.Windows.Forms.TextBox _txtHPArrears;

        private TextBox _txtHPIncome;

        private System.Windows.Forms.TextBox _txtHPLoss;

        private System.Windows.Forms.TextBox _txtHPTotal;

        private System.Windows.Forms.TextBox _txtINDSRTL_ARUNPRADESH;

        private System.Windows.Forms.TextBox _txtINDSRTL_ASSAM;

        private System.Windows.Forms.TextBox _txtINDSRTL_HP;

        private TextBox _txtINDSRTL_JK;

        private System.Windows.Forms.TextBox _txtINDSRTL_MANIPUR;

        private System.Windows.Forms.TextBox _txtINDSRTL_MEGHALAYA;

        private System.Windows.Forms.TextBox _txtINDSRTL_MIZORAM;

        private System.Windows.Forms.TextBox _txtINDSRTL_NAGALND;

        private System.Windows.Forms.TextBox _txtINDSRTL_TRIPURA;

        private System.Windows.Forms.TextBox _txtINDSRTL_UTTARANCHAL;

        private System.Windows.Forms.TextBox _txtINDSTRL_SIKKIM;

        private TextBox _txtINFRAFAC;

        private System.Windows.Forms.TextBox _txtISchEITotal;

        private global::System.Windows.Forms.TextBox _txtITRDetails;

        private TextBox _txtITRU140B;

        private TextBox _txtITRU140B2;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAck;

        private TextBox _txtITRUAddiTaxLia;

        private TextBox _txtITRUAdhaarId;

        private TextBox _txtITRUAdhaarNo;

        private TextBox _txtITRUAggTaxLiaRefundIssue;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUAmtPayable;

        private TextBox _txtITRUAmtPayableonLastValidRet;

        private TextBox _txtITRUAmtRefundable;

        private TextBox _txtITRUAssesseeName;

        private TextBox _txtITRUBP;

        private TextBox _txtITRUCG;

        private TextBox _txtITRUHP;

        private TextBox _txtITRUNetAmtPayable;

        private TextBox _txtITRUOS;

        private TextBox _txtITRURefundClaimed;

        private TextBox _txtITRURefundIssue;

        private TextBox _txtITRURegularSA;

        private TextBox _txtITRURelifamt;

        private TextBox _txtITRUSal;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotHead;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;

        private global::System.Windows.Forms.TextBox _txtIncBusTrustRefrd;

        private global::System.Windows.Forms.TextBox _txtIncInvstmntFundRefrd;

        private global::System.Windows.Forms.TextBox _txtIncNtFrmngPartOfTotalInc;

        private System.Windows.Forms.TextBox _txtIncSplRate;

        private TextBox _txtInt234A;

        private TextBox _txtInt234B;

        private TextBox _txtInt234C;

        private TextBox _txtIntExp57;

        private System.Windows.Forms.TextBox _txtInterestExmptIncome;

        private System.Windows.Forms.TextBox _txtInterestIncome;

        private System.Windows.Forms.TextBox _txtLEINumber;

        private TextBox _txtLTCG;

        private TextBox _txtLTCG15Per;

        private TextBox _txtLTCG20Per;

        private System.Windows.Forms.TextBox _txtLTCGBeforelowerB1B2115AD;

        private System.Windows.Forms.TextBox _txtLossesOfCrYear;

        private System.Windows.Forms.TextBox _txtLossesOfCurrentYear;

        private TextBox _txtMobileNo1;

        private TextBox _txtNetRefund115TD;

        private TextBox _txtNetTaxLiability;

        private TextBox _txtNetTaxpay115TD;

        private TextBox _txtNormalRateTax;

        private global::System.Windows.Forms.TextBox _txtNumberOfFirms;

        private TextBox _txtNumberOfUsers;

        private System.Windows.Forms.TextBox _txtOS562XII;

        private System.Windows.Forms.TextBox _txtOS68;

        private System.Windows.Forms.TextBox _txtOS69D;

        private System.Windows.Forms.TextBox _txtOSLoss;

        private System.Windows.Forms.TextBox _txtOSOthers;

        private System.Windows.Forms.TextBox _txtOSPassInc;

        private System.Windows.Forms.TextBox _txtOSTaxRefund;

        private System.Windows.Forms.TextBox _txtOSTermDeposit;

        private System.Windows.Forms.TextBox _txtOSTotSI;

        private System.Windows.Forms.TextBox _txtOS_SI_PassIncome;

        private System.Windows.Forms.TextBox _txtOSaggrtvaluewithoutcons562x;

        private System.Windows.Forms.TextBox _txtOSbnksaving;

        private System.Windows.Forms.TextBox _txtOSotherinterest;

        private System.Windows.Forms.TextBox _txtOtherExemptIncome;

        private System.Windows.Forms.TextBox _txtOtherGrossIncome;

        private System.Windows.Forms.TextBox _txtOtherIncome;

        private TextBox _txtPAN;

        private TextBox _txtPFFromSpecifiedBusiness;

        private TextBox _txtPFFromSpeculativeBusiness;

        private TextBox _txtPGFromBusiness;

        private TextBox _txtPIN;

        private TextBox _txtPOWER;

        private TextBox _txtPhoneNo;

        private System.Windows.Forms.TextBox _txtRaceHorseIncome;

        private TextBox _txtRebate;

        private global::System.Windows.Forms.TextBox _txtRecgnNumAllottedByDPIIT;

        private TextBox _txtRefund;

        private TextBox _txtRelief90;

        private TextBox _txtRelief91;

        private System.Windows.Forms.TextBox _txtRentalIncome;

        private System.Windows.Forms.TextBox _txtReprAadhar;

        private TextBox _txtReprAddress;

        private TextBox _txtReprName;

        private TextBox _txtSATaxPaid;

        private TextBox _txtSTCG15Per;

        private TextBox _txtSTCG30Per;

        private TextBox _txtSTDCode;

        private TextBox _txtSTGCAppRate;

        private TextBox _txtSTOR_TRANS;

        private System.Windows.Forms.TextBox _txtSaleValue115AD;

        private System.Windows.Forms.TextBox _txtSchPTIIncome;

        private System.Windows.Forms.TextBox _txtSchPTITDS;

        private System.Windows.Forms.TextBox _txtSchSITotalIncome;

        private System.Windows.Forms.TextBox _txtSplIncome;

        private TextBox _txtSplRateTax;

        private TextBox _txtSur1015;

        private TextBox _txtSurcharge;

        private TextBox _txtTCSPaid;

        private TextBox _txtTDSPaid;

        private TextBox _txtTRPAmount;

        private TextBox _txtTRPIDNo;

        private TextBox _txtTRPName;

        private System.Windows.Forms.TextBox _txtTaxPaid115JD;

        private TextBox _txtTaxPay115TD;

        private TextBox _txtTaxPayable;

        private System.Windows.Forms.TextBox _txtTaxPayable115JD;

        private TextBox _txtTaxPayableOnTotalIncome;

        private System.Windows.Forms.TextBox _txtTaxPayableUnderSec115JC;

        private System.Windows.Forms.TextBox _txtTot562x;

        private System.Windows.Forms.TextBox _txtTotDeductInNorthEast;

        private TextBox _txtTotSchedule80_IA;

        private TextBox _txtTotSchedule80_IB;

        private System.Windows.Forms.TextBox _txtTotSchedule80_IC;

        private System.Windows.Forms.TextBox _txtTotal;

        private global::System.Windows.Forms.TextBox _txtTotalAmtOfShare;

        private TextBox _txtTotalDeduction;

        private TextBox _txtTotalDeductionAllowable;

        private System.Windows.Forms.TextBox _txtTotalIncItem13;

        private TextBox _txtTotalInterest;

        private System.Windows.Forms.TextBox _txtTotalLTCG;

        private System.Windows.Forms.TextBox _txtTotalOtherSourceIncome;

        private TextBox _txtTotalRelief;

        private System.Windows.Forms.TextBox _txtTotalRenumeration;

        private TextBox _txtTotalSTCG;

        private System.Windows.Forms.TextBox _txtTotalTDS2;

        private System.Windows.Forms.TextBox _txtTotalTDS3;

        private TextBox _txtTotalTaxesPaid;

        private TextBox _txtUsrIntExp57;

        private System.Windows.Forms.TextBox _txtVerificationPAN;

        private System.Windows.Forms.TextBox _txtWinningfromgame115BBJ;

        private System.Windows.Forms.TextBox _txtanyotherpropinadeqcons562x;

        private System.Windows.Forms.TextBox _txtanyotherpropwithoutcons562x;

        private System.Windows.Forms.TextBox _txtdeemedEducation;

        private System.Windows.Forms.TextBox _txtdeemedIncome;

        private System.Windows.Forms.TextBox _txtdeemedTax;

        private System.Windows.Forms.TextBox _txtimmovpropinadeqcons562x;

        private System.Windows.Forms.TextBox _txtimmovpropwithoutcons562x;

        private System.Windows.Forms.TextBox _txtsch80LATotal;


		/// <summary>
		/// Reads one named column of a donation row as text. An unknown column name makes
		/// row[column] throw an ArgumentException. Numbers are formatted by Conversions.ToString,
		/// so a stored 2500 gives "2500".
		/// </summary>
		private static string DonationText(DataRow row, string column)
		{
			object value = row[column];
			// DBNull becomes an empty string, so cells and the category switch never see a DBNull
			// value.
			return Information.IsDBNull(value) ? "" : Conversions.ToString(value);
		}

		/// <summary>
		/// Writes one donation into row rowIndex of the sheet. Name, address, city, state, PIN and
		/// PAN go in columns 0 to 5 as text. Next come an optional ARN, then cash, other, total and
		/// deductible amounts as numeric Values, and finally the reference and IFSC as text.
		/// FillDonations is the caller and passes each grid's running counter.
		/// </summary>
		private void FillDonationRow(SheetView sheet, int rowIndex, DataRow row, bool withArn)
		{
			// The grid grows one row at a time. This works because callers pass consecutive
			// indexes starting at 0.
			if (rowIndex >= sheet.RowCount)
			{
				sheet.RowCount = sheet.RowCount + 1;
			}
			// Each text column goes through DonationText, so DBNull never reaches a cell.
			sheet.Cells[rowIndex, 0].Text = DonationText(row, "DonationFor");
			sheet.Cells[rowIndex, 1].Text = DonationText(row, "Address1");
			sheet.Cells[rowIndex, 2].Text = DonationText(row, "City");
			sheet.Cells[rowIndex, 3].Text = DonationText(row, "State");
			sheet.Cells[rowIndex, 4].Text = DonationText(row, "PinCode");
			sheet.Cells[rowIndex, 5].Text = DonationText(row, "PAN");
			// amountCol marks the first numeric column, and every later column is placed relative
			// to it.
			int amountCol = 6;
			// Only the 50% with-limit grid has an ARN column. It shifts every later column right
			// by one, so amounts start at column 7 instead of 6.
			if (withArn)
			{
				// ArnNbr also goes through DonationText, so a DBNull ARN gives an empty cell.
				sheet.Cells[rowIndex, 6].Text = DonationText(row, "ArnNbr");
				amountCol = 7;
			}
			// Cash is read with Val after ToString, so a DBNull cash column becomes "" and then 0.
			sheet.Cells[rowIndex, amountCol].Value = Conversion.Val(row["CashDonation"].ToString());
			// The non-cash part is derived from the stored total minus the cash part. For example,
			// DonationAmt 5000 and CashDonation 2000 give 2000 cash, 3000 other and 5000 total.
			// Conversion.Val reads non-numeric text as 0.
			sheet.Cells[rowIndex, amountCol + 1].Value = Conversion.Val(row["DonationAmt"].ToString()) - Conversion.Val(row["CashDonation"].ToString());
			// The total is re-read from the two cells just written, so it always equals cash plus
			// other, even if the stored DonationAmt held text.
			sheet.Cells[rowIndex, amountCol + 2].Value = Conversion.Val(sheet.Cells[rowIndex, amountCol].Value) + Conversion.Val(sheet.Cells[rowIndex, amountCol + 1].Value);
			// The deductible amount is copied from DonationDeductibleAmt as stored and is not
			// checked against the total.
			sheet.Cells[rowIndex, amountCol + 3].Value = Conversion.Val(row["DonationDeductibleAmt"].ToString());
			// These two columns use ToString rather than DonationText, but both turn DBNull into
			// an empty string. With amountCol 6 they land in columns 10 and 11; with the ARN
			// column, in 11 and 12.
			sheet.Cells[rowIndex, amountCol + 4].Text = row["TransactionRefr"].ToString();
			sheet.Cells[rowIndex, amountCol + 5].Text = row["IFSCCode"].ToString();
		}

        /// <summary>
        /// Runs the Word preview. Errors are caught, stored in the Err object, logged under a fixed
        /// tag and reported, and are not rethrown.
        /// </summary>
        private void PicPreview_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                // WordPopulation is called with no arguments. The cursor is set back to the
                // default only when the call returns normally.
                WordPopulation();
                Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);

                string argstrEventName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref argstrEventName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

		/// <summary>
		/// Opens the ITR-V preview, but only once a PAN has been entered.
		/// </summary>
		private void PicPrint_Click(object sender, EventArgs e)
		{
			// CompareString with false is a case-sensitive compare with "", so only a completely
			// empty box stops here; a box holding spaces passes.
			if (Operators.CompareString(txtPAN.Text, "", false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
				return;
			}
			// The wait cursor covers WordITRV_Preview and is reset when it returns.
			base.Cursor = Cursors.WaitCursor;
			WordITRV_Preview();
			base.Cursor = Cursors.Default;
		}

        /// <summary>
        /// Only forward moves add a row. AdvanceNext is true when the user moves forward past the
        /// last cell, so moving backward leaves RowCount unchanged.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAB_Sheet1.RowCount += 1;
            }
        }

    /// <summary>
    /// Splits a "code - description" entry in column 0 of the active row on each key press. For
    /// example, "12 - Rent" becomes "12" in column 0 and "Rent" in column 1. The row used is
    /// ActiveRowIndex, not a row taken from the event.
    /// </summary>
    private void sprITR2SchFAB_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                // Splitting text that contains a hyphen always gives at least two pieces, so index
                // 1 exists.
                s = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }

    /// <summary>
    /// On key release the pieces go the other way round: "12 - Rent" would put "Rent" in column 0
    /// and "12" in column 1. Once KeyDown has split the text, column 0 holds no hyphen and this
    /// does nothing.
    /// </summary>
    private void sprITR2SchFAB_KeyUp(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;
        if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
        {
            s = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
            sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
        }
    }

    /// <summary>
    /// Pressing any mouse button on this grid makes it TPITRMod1.activeSpread, replacing whichever
    /// grid was set before.
    /// </summary>
    private void sprITR2SchFAB_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
    {
        TPITRMod1.activeSpread = sprITR2SchFAB;
    }

        /// <summary>
        /// Grows the FA C sheet by one row per forward advance, like the FA B grid.
        /// </summary>
        private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAC_Sheet1.RowCount += 1;
            }
        }

    /// <summary>
    /// Applies the same split as the FA B grid to the active row of the FA C sheet. Text with two
    /// hyphens keeps only the first two pieces.
    /// </summary>
    private void sprITR2SchFAC_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }

    /// <summary>
    /// Reversed split on key release, as in the FA B handler: the first piece goes to column 1 and
    /// the second to column 0.
    /// </summary>
    private void sprITR2SchFAC_KeyUp(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;
        if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
        {
            s = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
            sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
        }
    }

    /// <summary>
    /// Pressing the mouse on this grid makes it the active spread in TPITRMod1.
    /// </summary>
    private void sprITR2SchFAC_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
    {
        TPITRMod1.activeSpread = sprITR2SchFAC;
    }

        /// <summary>
        /// Grows the FA D sheet by one row per forward advance.
        /// </summary>
        private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAD_Sheet1.RowCount += 1;
            }
        }

    /// <summary>
    /// Splits the active row's column-0 text of the FA D sheet into code and description on key
    /// press.
    /// </summary>
    private void sprITR2SchFAD_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }

    /// <summary>
    /// On key release the FA D pieces are written the other way round, the first piece to column 1.
    /// </summary>
    private void sprITR2SchFAD_KeyUp(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }

    /// <summary>
    /// Uses the (sender, e) signature but does the same as the other MouseDown handlers here.
    /// </summary>
    private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprITR2SchFAD;
    }

        /// <summary>
        /// Adds one row per forward advance, like the other Schedule FA grids.
        /// </summary>
        private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAE_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Grows the FA F sheet by one row per forward advance.
        /// </summary>
        private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAF_Sheet1.RowCount += 1;
            }
        }

    /// <summary>
    /// Splits the active row's column-0 text of the FA F sheet on key press, first piece to column
    /// 0.
    /// </summary>
    private void sprITR2SchFAF_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }
		/// <summary>
		/// Split is called with limit −1 and a binary compare, which are the defaults of the
		/// shorter calls, so the result matches the other key-release handlers.
		/// </summary>
		private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
		{
			string str = "";
			bool flag = this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

        /// <summary>
        /// Grows the FA G sheet by one row per forward advance.
        /// </summary>
        private void sprITR2SchFAG_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;
            }
        }

    /// <summary>
    /// Recomputes four foreign-tax totals from the Schedule TR grid. For example, rows of (tax 100,
    /// relief 40, "90") and (tax 50, relief 10, "91") give tax 150 and relief 50, with 40 in
    /// txtTotIncDTAAppl and 10 in txtTotIncDTANotAppl.
    /// </summary>
    public void sprITR2SchdTR_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // All four totals are reset to "0" first, because each loop step adds to the box's current
        // text. Without the reset, a second run would double every total.
        txtTotTaxOnFSI.Text = Conversions.ToString(0);
        txtTxReliefUS90A.Text = Conversions.ToString(0);
        txtTotIncDTAAppl.Text = Conversions.ToString(0);
        txtTotIncDTANotAppl.Text = Conversions.ToString(0);
        int i;
        // NonEmptyRowCount stops the loop at the last row holding data. Blank rows before it are
        // still visited.
        var loopTo = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1;
        for (i = 0; i <= loopTo; i++)
        {
            // AddObject adds the raw cell value to the running total. A blank cell is handled
            // through Visual Basic object rules rather than Val, unlike the other totals here.
            txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
            txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
            // Relief in column 4 is split by the text in column 5. Rows marked "90" or "90A" go to
            // one total and "91" to the other. Any other text still counts toward txtTxReliefUS90A
            // but toward neither split total.
            if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 || Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
            else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
                txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
        }
    }

    /// <summary>
    /// When the column-0 combo closes, the row given by eventArgs.Row is split, whichever row is
    /// active.
    /// </summary>
    private void sprITR2SchdTR_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;

        {
            s1 = sprITR2SchdTR_Sheet1.Cells[eventArgs.Row, 0].Text;
            // A combined "code - description" pick is split at the first hyphen. The code stays in
            // column 0 and the description moves to column 1. Only the second piece is used, so
            // any text after a later hyphen is dropped. A value without a hyphen is left as it is.
            if (s1.Contains("-"))
            {
                sprITR2SchdTR_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
        }
    }

    /// <summary>
    /// For example, "A - B" typed or picked in column 0 becomes "A" in column 0 and "B" in column
    /// 1.
    /// </summary>
    private void sprITR2SchdTR_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;
        // The same split is tried on every key press for the active row. Once split, column 0 no
        // longer holds a hyphen, so later presses do nothing unless a hyphen returns.
        if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
        {
            s = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
        }
    }

    private void sprITR2SchdTR_KeyUp(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;
        // On key release the pieces are written the other way round: the first piece goes to
        // column 1 and the second piece to column 0.
        if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
        {
            s = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
        }
    }

    private void sprITR2SchdTR_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
    {
        // Records which grid was clicked last, so shared code in TPITRMod1 can act on that grid.
        TPITRMod1.activeSpread = sprITR2SchdTR;
    }


		/// <summary>
		/// Adds a blank row each time the user advances past a cell. The grid therefore grows one
		/// row per advance, even when the current row is not the last one.
		/// </summary>
		private void sprSchITR2FA2_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchITR2FA2_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// Splits the FA2 grid's picked combo text at the first hyphen. It then moves to column 2
		/// of the same row whether or not a split took place.
		/// </summary>
		private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
		}

        /// <summary>
        /// checked makes RowCount + 1 throw an OverflowException at int.MaxValue instead of
        /// wrapping to a negative count.
        /// </summary>
        private void sprSchITR2FA3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprSchITR2FA3_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

		/// <summary>
		/// Same split-then-move-to-column-2 behaviour as the FA2 grid, applied to the FA3 sheet.
		/// </summary>
		private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
		}

        /// <summary>
        /// Grows the FA4 sheet with the same checked addition as FA3.
        /// </summary>
        private void sprSchITR2FA4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprSchITR2FA4_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

		/// <summary>
		/// Same split-then-move-to-column-2 behaviour, applied to the FA4 sheet.
		/// </summary>
		private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
		}
		/// <summary>
		/// Testing e.AdvanceNext == true is the same as the other grids' plain e.AdvanceNext test.
		/// </summary>
		private void sprSchITR2FAA_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSchITR2FAA_Sheet1.RowCount += 1;
			}
		}

		private void sprSchITR2FAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			// The active cell moves to column 2 of the same row whether or not a split happened,
			// so the user always lands on the first entry cell after the code and description.
			sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Splits the active row of the FAA sheet on every key press. The limit −1 and binary
		/// compare are the Split defaults.
		/// </summary>
		private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
		{
			string str = "";
			bool flag = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// On release the FAA pieces are swapped: the first goes to column 1 and the second to
		/// column 0.
		/// </summary>
		private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
		{
			string str = "";
			bool flag = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Clicking the FAA grid makes it the active spread in TPITRMod1.
		/// </summary>
		private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchITR2FAA;
		}

    /// <summary>
    /// Although its name reads SchITR2FAB, this handler works on sprITR2SchFAB_Sheet1, the sheet
    /// whose Advance and key handlers appear above. It uses the combo's row, not ActiveRowIndex.
    /// </summary>
    private void sprSchITR2FAB_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;

        {
            s1 = sprITR2SchFAB_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                sprITR2SchFAB_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
            // After the split, focus moves to column 2 so the user carries on past the two columns
            // just filled.
            sprITR2SchFAB_Sheet1.SetActiveCell(eventArgs.Row, 2);
        }
    }

    /// <summary>
    /// Splits the picked FA C text into code and description, then moves to column 2 of that row.
    /// </summary>
    private void sprSchITR2FAC_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;

        {
            s1 = sprITR2SchFAC_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                sprITR2SchFAC_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(eventArgs.Row, 2);
        }
    }

    /// <summary>
    /// Splits the picked FA D text, then moves to column 2 of that row.
    /// </summary>
    private void sprSchITR2FAD_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;
        {
            s1 = sprITR2SchFAD_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                sprITR2SchFAD_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(eventArgs.Row, 2);
        }
    }

    /// <summary>
    /// Splits the picked FA F text, then moves to column 2 of that row.
    /// </summary>
    private void sprSchITR2FAF_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;

        {
            s1 = sprITR2SchFAF_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                sprITR2SchFAF_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(eventArgs.Row, 2);
        }
    }

        /// <summary>
        /// The order of the statements matters, because later totals read cells written just above
        /// through Value. Row 5 (rows 2–4) and row 16 (rows 8–15) must exist before row 17 = rows
        /// 5+6+16, and row 19 = rows 17+18 must exist before the result in row 41.
        /// </summary>
        private void sprTrading_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Row 5 totals rows 2 to 4 of column 6; for example, 1000 + 200 + 0 gives 1200.
            // Results are written as Text and read back through Value by the lines below.
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[2, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[3, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 6].Value)));
            // Row 16 totals rows 8 to 15, with blank cells counting 0 through Val.
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[8, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[9, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[10, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[11, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[12, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[13, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[14, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[15, 6].Value)));
            // Row 17 adds row 5, row 6 and row 16; for example, 1200 + 300 + 100 = 1600.
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[6, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[16, 6].Value)));
            // Row 19 adds row 18 to row 17.
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[17, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[18, 6].Value)));
            // Row 26 totals rows 23 to 25, and the next line sets row 39 to the total of rows 28
            // to 38. Both are later subtracted from row 19.
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[23, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[24, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 6].Value)));
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[28, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[29, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[30, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[31, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[32, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[33, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[34, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[35, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[36, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[37, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[38, 6].Value)));
            // Row 41 = row 19 − rows 20, 21, 26, 39 and 40. Example: row 19 = 1000, row 20 = 100,
            // row 26 = 300, row 39 = 200, others blank gives 400, which may be negative.
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[19, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[20, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[21, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[26, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[39, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[40, 6].Value)));
            // Pushes row 41 plus row 43 into the first row of the P&L sheet and recalculates it
            // directly with null arguments. The P&L change handler must therefore not rely on
            // sender or e.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[41, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[43, 6].Value));
            sprPLAccount_Change(null, null);
        }

        /// <summary>
        /// Sets the dividend total to this box plus txtDividend22e; for example, 300 and 200 give
        /// "500". Val reads "1,000" as 1, because it stops at the comma.
        /// </summary>
        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }

        /// <summary>
        /// Adds this box and the four other boxes ending in 562x into txtTot562x each time it runs.
        /// A blank box counts 0.
        /// </summary>
        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
        {
            txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
        }
        /// <summary>
        /// Sets txtInterestIncome to the sum of txtOSbnksaving, txtOSTermDeposit, txtOSTaxRefund,
        /// txtOSotherinterest and txtOSPassInc, with blank boxes counting 0.
        /// </summary>
        private void txtOSbnksaving_TextChanged(object sender, System.EventArgs e)
        {
            txtInterestIncome.Text = (Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text)).ToString();
        }


        /// <summary>
        /// Fills the manufacturing, trading and profit-and-loss grids for the current assessee.
        /// Presumptive-scheme rows come from the business details of the assessment year, and
        /// everything else comes from the FinPLFirm totals of the financial year. The three grid
        /// change handlers run on both exit paths so that derived totals are recomputed after the
        /// grids are filled.
        /// </summary>
        private void FillSchedulePL()
        {
            // All figures go into grid column 6. Column 5 of the same rows holds the Tag that the
            // detail tables copy into their Description field.
            short cellCell = 6;

            // Every presumptive-scheme cell that the loop below adds to is reset first. The loop
            // only adds to what is already in a cell, so skipping this reset would carry totals
            // over from an earlier fill of the form. Cell 143 is not reset here even though the
            // FinPLFirm section adds to it later.
            sprPLAccount_Sheet1.Cells[109, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[110, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[111, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[112, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[114, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[115, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[116, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[118, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[119, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[120, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[121, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[122, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[123, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[125, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[126, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[127, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[128, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[129, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[130, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[132, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[133, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[134, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[135, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[136, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[137, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[140, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[141, cellCell].Value = 0;
            // The reset stops at row 142. Rows 113, 117, 124, 131, 138 and 139 between 109 and 142
            // are not reset either.
            sprPLAccount_Sheet1.Cells[142, cellCell].Value = 0;

            // The join matches each business on assessee, assessment year and serial number, so
            // one row comes back per business that has book-account details. Apostrophes in the
            // year are doubled so that the value stays inside its SQL literal.
            TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per," +
                               "B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit," +
                               "B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business," +
                               "A.AuditSection from BookAccountDetails as B inner Join " +
                               " BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY " +
                               "and A.SrNo=B.BussSrNo and A.AY='" + TPITRMod1.strAY.Replace("'", "''") + "' and A.AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " ";


            // dttp holds one row per business matched by the join. With no matches the loop below
            // does not run, and the reset cells stay 0.
            DataTable dttp = new DataTable();
            dttp = Connect.GetTable(TPITRMod1.strsql);


            // Rows are summed across businesses. Two businesses filed under the same scheme add
            // their amounts into the same cells.
            for (var i = 0; i <= dttp.Rows.Count - 1; i++)
            {
                // The business kind is upper-cased before StrComp, so stored text in any letter
                // case matches the upper-case labels.
                string tstc = Strings.UCase(dttp.Rows[i]["Business"].ToString());
                // StrComp here is a binary compare, so after UCase the stored text must equal
                // "44AD DETAILS" exactly, spaces included.
                if (Strings.StrComp(tstc, "44AD DETAILS") == 0)
                {
                    // Conversion.Val returns 0 for empty, null-text or non-numeric values, so a
                    // missing column adds nothing and does not throw.
                    sprPLAccount_Sheet1.Cells[109, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, cellCell].Value) + Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString());
                    // Cash receipts go into cell 110 as stored, on top of earlier businesses'
                    // amounts in the same cell.
                    sprPLAccount_Sheet1.Cells[110, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, cellCell].Value) + Conversion.Val(dttp.Rows[i]["CashRecp44AD"].ToString());

                    // The other-receipts figure is whichever is larger of turnover and gross
                    // receipts, minus the account-payee and cash parts already placed in 109 and
                    // 110. For example, turnover 500000, gross receipts 450000, account 300000 and
                    // cash 100000 add 100000 to cell 111.
                    if (Conversion.Val(dttp.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()))
                        sprPLAccount_Sheet1.Cells[111, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dttp.Rows[i]["CashRecp44AD"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[111, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, cellCell].Value) + Conversion.Val(dttp.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dttp.Rows[i]["CashRecp44AD"].ToString());

                    // The larger of the two amounts is added to cell 114. The same take-the-larger
                    // rule fills cell 115 below.
                    if (Conversion.Val(dttp.Rows[i]["Account6per"].ToString()) > Conversion.Val(dttp.Rows[i]["GTO6PerAbove"].ToString()))
                        sprPLAccount_Sheet1.Cells[114, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, cellCell].Value) + Conversion.Val(dttp.Rows[i]["Account6per"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[114, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GTO6PerAbove"].ToString());

                    // For example, DeemedProfit 40000 and GTO8PerAbove 36000 add 40000 to cell
                    // 115.
                    if (Conversion.Val(dttp.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dttp.Rows[i]["GTO8PerAbove"].ToString()))
                        sprPLAccount_Sheet1.Cells[115, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, cellCell].Value) + Conversion.Val(dttp.Rows[i]["DeemedProfit"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[115, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GTO8PerAbove"].ToString());

                }
                else if (Strings.StrComp(tstc, "44ADA DETAILS") == 0)
                {

                    // This branch does the same for the professional scheme in cells 118 to 122.
                    // It uses the 44ADA cash column and compares DeemedProfit with NetProfit44AD.
                    // Cell 121 gets nothing here and is only added to from FinPLFirm later.
                    sprPLAccount_Sheet1.Cells[118, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[118, cellCell].Value) + Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString());
                    // This branch reads CashRecp44ADA, not the 44AD cash column, for cell 119.
                    sprPLAccount_Sheet1.Cells[119, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[119, cellCell].Value) + Conversion.Val(dttp.Rows[i]["CashRecp44ADA"].ToString());

                    // For example, turnover 300000 and gross receipts 350000, with 200000
                    // account-payee and 50000 cash, add 100000 to cell 120.
                    if (Conversion.Val(dttp.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()))
                        sprPLAccount_Sheet1.Cells[120, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dttp.Rows[i]["CashRecp44ADA"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[120, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, cellCell].Value) + Conversion.Val(dttp.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dttp.Rows[i]["CashRecp44ADA"].ToString());


                    // The column is read as "Deemedprofit" here. DataRow column lookup falls back
                    // to a case-insensitive match, so this finds DeemedProfit.
                    if (Conversion.Val(dttp.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dttp.Rows[i]["NetProfit44AD"].ToString()))
                        sprPLAccount_Sheet1.Cells[122, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, cellCell].Value) + Conversion.Val(dttp.Rows[i]["Deemedprofit"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[122, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, cellCell].Value) + Conversion.Val(dttp.Rows[i]["NetProfit44AD"].ToString());

                }
                else if (Strings.StrComp(tstc, "44AE DETAILS") != 0)
                {

                    // Reached for every business kind other than 44AD, 44ADA and 44AE details. A
                    // 44AE row adds nothing to any cell in this loop.
                    string tcpk = dttp.Rows[i]["AuditSection"].ToString();
                    // The audit section is compared case-sensitively, so the stored text must
                    // match these labels exactly. A section that matches neither label contributes
                    // nothing.
                    if (Strings.StrComp(tcpk, "Business not u/s 44AD") == 0)
                    {
                        // For example, account-payee receipts of 400000 go to cell 126, and gross
                        // receipts of 500000 put 100000 in cell 127.
                        sprPLAccount_Sheet1.Cells[126, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[126, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceiptsacPayee"].ToString());
                        // Other receipts equal the gross receipts minus the account-payee part
                        // already placed in cell 126. Cell 134 in the profession branch uses the
                        // same rule.
                        sprPLAccount_Sheet1.Cells[127, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[127, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dttp.Rows[i]["GrossReceiptsacPayee"].ToString());
                        // Gross profit and expenses are copied as stored and are not derived here.
                        sprPLAccount_Sheet1.Cells[128, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[128, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossProfit"].ToString());
                        sprPLAccount_Sheet1.Cells[129, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[129, cellCell].Value) + Conversion.Val(dttp.Rows[i]["Expences"].ToString());
                    }
                    else if (Strings.StrComp(tcpk, "Profession not u/s 44ADA") == 0)
                    {
                        // The profession branch fills cells 133 to 136 with the same four amounts
                        // that the business branch puts in 126 to 129.
                        sprPLAccount_Sheet1.Cells[133, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[133, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[134, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[134, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dttp.Rows[i]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[135, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[135, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossProfit"].ToString());
                        sprPLAccount_Sheet1.Cells[136, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[136, cellCell].Value) + Conversion.Val(dttp.Rows[i]["Expences"].ToString());
                    }

                }
            }

            // If there are no FinPLFirm rows for this financial year, only the presumptive-scheme
            // figures stay in the grids. The recalculation handlers still run before the early
            // return. The financial year filters this table, while the query above uses the
            // assessment year.
            TPITRMod1.strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "'";
            // The value is rounded because Getsqlvalue's result is parsed with Val, which may
            // yield a fractional double.
            if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) <= 0)
            {
                // With no FinPLFirm rows, the three handlers run in the same order as at the end
                // of the method: manufacturing, then trading, then P&L.
                sprManu_Ac_Ind_Change(null, null);
                sprTrading_Change(null, null);
                sprPLAccount_Change(null, null);
                return;
            }

            // Every column is summed over all business rows of the year, so the query returns a
            // single row of totals. A SUM over no rows gives NULL, which Val turns into 0; the
            // count check above already rules that case out.
            TPITRMod1.strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, " +
                    "SUM(UnionExciseDuty) AS UnionExciseDuty, SUM(ServiceTax) AS ServiceTax," +
                    "SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, SUM(RentOI) AS RentOI, " +
                    "SUM(CommissionOI) AS CommissionOI, SUM(DividendOI) AS DividendOI, SUM(InterestOI)  AS InterestOI," +
                    "SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, " +
                    "SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, " +
                    "SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, " +
                    "SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome," +
                    "SUM(RawMaterialCS) AS RawMaterialCS, " +
                    "SUM(WorkInProgressCS) AS WorkInProgressCS, " +
                    "SUM(FinishedGoodsCS) AS FinishedGoodsCS, " +
                    "SUM(RawMaterialOS) AS RawMaterialOS, " +
                    "SUM(WorkInProgressOS) AS WorkInProgressOS, " +
                    "SUM(FinishedGoodsOS) AS FinishedGoodsOS, " +
                    "SUM(Purchases) AS Purchases, " +
                    "SUM(CustomDuty) AS CustomDuty, " +
                    "SUM(CounterVailingDuty) AS CounterVailingDuty, " +
                    "SUM(SplAdditionalDuty) AS SplAdditionalDuty," +
                    "SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, " +
                    "SUM(ServiceTaxDT) AS ServiceTaxDT, " +
                    "SUM(VatSalesTaxDT) AS VatSalesTaxDT, " +
                    "SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, " +
                    "SUM(Freight) AS Freight," +
                    "SUM(ConsumptionToStores) AS ConsumptionToStores, " +
                    "SUM(PowerAndFuels) AS PowerAndFuels, " +
                    "SUM(Rent) AS Rent, " +
                    "SUM(RepairToBuilding) AS RepairToBuilding, " +
                    "SUM(RepairToMachinery) AS RepairToMachinery," +
                    "SUM(SalariesAndWages) AS SalariesAndWages, " +
                    "SUM(Bonus) AS Bonus, " +
                    "SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, " +
                    "SUM(LeaveEncashment)  AS LeaveEncashment, " +
                    "SUM(LeaveTravelBenefit) AS LeaveTravelBenefit," +
                    "SUM(ContSupernnuationFund) AS ContSupernnuationFund, " +
                    "SUM(ContProvidentFund) AS ContProvidentFund, " +
                    "SUM(ContGratuityFund) AS ContGratuityFund, " +
                    "SUM(ContOtherFund) AS ContOtherFund, " +
                    "SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp," +
                    "SUM(MedicalInsurance) AS MedicalInsurance, " +
                    "SUM(LifeInsurance) AS LifeInsurance, " +
                    "SUM(KeymanInsurance) AS KeymanInsurance, " +
                    "SUM(OtherInsurance) AS OtherInsurance, " +
                    "SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, " +
                    "SUM(Entertainment) AS Entertainment, " +
                    "SUM(Hospitality) AS Hospitality," +
                    "SUM(Conference) AS Conference, " +
                    "SUM(SalesPromotion) AS SalesPromotion, " +
                    "SUM(Advertisement) AS Advertisement, " +
                    "SUM(CommissionForeignComp) AS CommissionForeignComp, " +
                    "SUM(CommissionOther) AS CommissionOther, " +
                    "SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, " +
                    "SUM(RoyaltyOther) AS RoyaltyOther, " +
                    "SUM(ConsultForeignComp) AS ConsultForeignComp, " +
                    "SUM(ConsultOther)  AS ConsultOther,   " +
                    "SUM(HotelLodging) AS HotelLodging, " +
                    "SUM(TravellingExpense) AS TravellingExpense, " +
                    "SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, " +
                    "SUM(ConveyanceExpense)  AS ConveyanceExpense, " +
                    "SUM(TelephoneExpense) AS TelephoneExpense, " +
                    "SUM(GuestHouseExpense) AS GuestHouseExpense, " +
                    "SUM(ClubExpense) AS ClubExpense, " +
                    "SUM(FestivalExpense) AS FestivalExpense, " +
                    "SUM(Scholarship) AS Scholarship, " +
                    "SUM(Gift) AS Gift, " +
                    "SUM(Donation) AS Donation, " +
                    "SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, " +
                    "SUM(ServiceTaxGT) AS ServiceTaxGT, " +
                    "SUM(VatSalesGT) AS VatSalesGT," +
                    "SUM(CessGT) AS CessGT, " +
                    "SUM(AnyOtherCessGT) AS AnyOtherCessGT, " +
                    "SUM(AuditFee) AS AuditFee, " +
                    "SUM(OtherExpenses) AS OtherExpenses, " +
                    "SUM(BadDebts) AS BadDebts, " +
                    "SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore," +
                    "SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, " +
                    "SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, " +
                    "SUM(OtherProvision) AS OtherProvision, " +
                    "SUM(InterestForeignComp) AS InterestForeignComp," +
                    "SUM(InterstOthers) AS InterstOthers, " +
                    "SUM(Depreciation) AS Depreciation, " +
                    "SUM(CurrentTaxProvision) AS CurrentTaxProvision," +
                    "SUM(DeferredTaxProvision) AS DeferredTaxProvision, " +
                    "SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, " +
                    "SUM(ReservedAndSurplus) AS ReservedAndSurplus, " +
                    "SUM(SalaryRenumeration) AS SalaryRenumeration," +
                    "SUM(InterestAmountInindia) AS InterestAmountInindia , " +
                    "SUM(InterestOthersInIndia) AS InterestOthersInIndia," +
                    "SUM(GrossReceiptsAcc) AS GrossReceiptsAcc, " +
                    "SUM(GrossReceiptsOth) AS GrossReceiptsOth, " +
                    "SUM(GrossExpenses) AS GrossExpenses," +
                    "sum(GrossProfit) as GrossProfit, " +
                    "SUM(NetProfit) AS NetProfit," +
                    "SUM(CGST) AS CGST," +
                    "sum(SGST) as SGST," +
                    "sum(IGST) as IGST," +
                    "sum(UGST) as UGST," +
                    "sum(CGSTOnPurchase) as CGSTOnPurchase," +
                    "sum(SGSTOnPurchase) as SGSTOnPurchase," +
                    "sum(IGSTOnPurchase) as IGSTOnPurchase," +
                    "sum(UGSTOnPurchase) as UGSTOnPurchase," +
                    "sum(CGSTPaid) as CGSTPaid," +
                    "sum(SGSTPaid) as SGSTPaid," +
                    "sum(IGSTPaid) as IGSTPaid," +
                    "sum(UGSTPaid) as UGSTPaid," +
                    "SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid,  " +
                    "sum(GrossReceiptsProfession) as GrossReceiptsProfession," +
                    "sum(GrossProfitProfession) as GrossProfitProfession," +
                    "sum(GrossProfession) as GrossProfession, " +
                    "sum(ExpencesPYProfession) as ExpencesPYProfession, " +
                    "sum(manu_Purchase) as manu_Purchase " +
                    ",sum(manu_DirectWages) as manu_DirectWages " +
                    ",sum(manu_Carriageinward) as manu_Carriageinward " +
                    ",sum(manu_Power) as manu_Power" +
                    ",sum(manu_OtherDirect) as manu_OtherDirect" +
                    ",sum(manu_Indirectwages) as manu_Indirectwages" +
                    ",sum(manu_FactoryRent) as manu_FactoryRent" +
                    ",sum(manu_FactoryInsu) as manu_FactoryInsu" +
                    ",sum(manu_FactoryFuel) as manu_FactoryFuel" +
                    ",sum(manu_FactoryGen) as manu_FactoryGen" +
                    ",sum(manu_Depreciation) as manu_Depreciation" +
                    ",sum(tra_Carriageinward) as tra_Carriageinward" +
                    ",sum(tra_power) as tra_power" +
                    ",sum(tra_otherExpe) as tra_otherExpe" +
                    ",sum(PL_44AD_acgr) as PL_44AD_acgr" +
                    ",sum(PL_44AD_Cash) as PL_44AD_Cash" +
                    ",sum(PL_44AD_othgr) as PL_44AD_othgr" +
                    ",sum(PL_44AD_6per) as PL_44AD_6per" +
                    ",sum(PL_44AD_8per) as PL_44AD_8per" +
                    ",sum(PL_44ADA_gr) as PL_44ADA_gr" +
                    ",sum(PL_44ADA_acgr) as PL_44ADA_acgr" +
                    ",sum(PL_44ADA_Cash) as PL_44ADA_Cash" +
                    ",sum(PL_44ADA_othgr) as PL_44ADA_othgr" +
                    ",sum(PL_44ADA)as PL_44ADA" +
                    ",sum(PL_44AEgr) as PL_44AEgr" +
                    ",sum(PL_profe_gr_ac) as PL_profe_gr_ac" +
                    ",sum(PL_spe_gr) as PL_spe_gr" +
                    ",sum(PL_spe_profit) as PL_spe_profit" +
                    ",sum(PL_spe_exp) as PL_spe_exp" +
                    ",sum(Inv_FMV) as Inv_FMV" +
                    ",sum(IntraDayTurnover) as IntraDayTurnover" +
                    ",sum(IntraDayIncome) as IntraDayIncome" +
                    " FROM FinPLFirm WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' ";

            // dt is separate from dttp. dttp still holds the business-details rows but is not read
            // again.
            DataTable dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);

            // An aggregate query without GROUP BY always returns exactly one row, so only row 0 is
            // read.
            if (dt.Rows.Count > 0)
            {
                // The manufacturing grid gets opening stock in rows 1 and 2, costs in rows 4, 5, 7
                // to 9 and 12 to 17, and closing stock in rows 21 and 22. Rows 3, 6, 10, 11 and 18
                // to 20 are not written here.
                sprManuAc_Sheet1.Cells[1, cellCell].Value = Conversion.Val(dt.Rows[0]["RawMaterialOS"].ToString());
                sprManuAc_Sheet1.Cells[2, cellCell].Value = Conversion.Val(dt.Rows[0]["WorkInProgressOS"].ToString());

                sprManuAc_Sheet1.Cells[4, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Purchase"].ToString());
                sprManuAc_Sheet1.Cells[5, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_DirectWages"].ToString());
                sprManuAc_Sheet1.Cells[7, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Carriageinward"].ToString());
                sprManuAc_Sheet1.Cells[8, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Power"].ToString());
                sprManuAc_Sheet1.Cells[9, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_OtherDirect"].ToString());
                sprManuAc_Sheet1.Cells[12, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Indirectwages"].ToString());
                sprManuAc_Sheet1.Cells[13, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_FactoryRent"].ToString());
                sprManuAc_Sheet1.Cells[14, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_FactoryInsu"].ToString());
                sprManuAc_Sheet1.Cells[15, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_FactoryFuel"].ToString());
                sprManuAc_Sheet1.Cells[16, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_FactoryGen"].ToString());
                sprManuAc_Sheet1.Cells[17, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Depreciation"].ToString());
                sprManuAc_Sheet1.Cells[21, cellCell].Value = Conversion.Val(dt.Rows[0]["RawMaterialCS"].ToString());
                sprManuAc_Sheet1.Cells[22, cellCell].Value = Conversion.Val(dt.Rows[0]["WorkInProgressCS"].ToString());

                // Trading rows 2 to 4 are the revenue lines that sprTrading_Change sums into row
                // 5.
                sprTrading_Sheet1.Cells[2, cellCell].Value = Conversion.Val(dt.Rows[0]["SaleOfGoods"].ToString());
                sprTrading_Sheet1.Cells[3, cellCell].Value = Conversion.Val(dt.Rows[0]["SaleOfService"].ToString());
                sprTrading_Sheet1.Cells[4, cellCell].Value = Conversion.Val(dt.Rows[0]["OtherOperatingRevenue"].ToString());
                // Each detail table is cleared before it is refilled. Its lines are loaded only
                // when the matching total is nonzero, so a zero total leaves the table empty.
                dtPL_TR_OOR.Clear();
                // Any nonzero total, including a negative one, loads the detail lines.
                if (Conversion.Val(dt.Rows[0]["OtherOperatingRevenue"].ToString()) != 0)
                {


                    // The detail lines are limited to businesses that have a FinPLFirm row for the
                    // year, which ties them to the totals summed above. This query quotes
                    // AssesseeNo as a string, while the other queries compare it as a number.
                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    // If no detail rows come back, the table stays empty even though its total is
                    // nonzero.
                    if (dt1.Rows.Count > 0)
                    {
                        // i and intM are fields of the form that are shared by every detail loop
                        // in this method. Setting i here does not affect the loop.
                        i = 0;
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            // NewRow uses dtPL_TR_OOR's schema, so that table must already have
                            // AssesseeNo, AY, Description, Col1, Col2 and ITRType columns.
                            dr = dtPL_TR_OOR.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The Description of each detail line is the Tag of the grid row it
                            // breaks down. Later code can use that Tag to link the lines back to
                            // the row.
                            dr["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            // The amount is stored as a number through Val, so a text amount such
                            // as "1,500" becomes 1.
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            // Every detail row is stamped "ITR-5".
                            dr["ITRType"] = "ITR-5";
                            dtPL_TR_OOR.Rows.Add(dr);

                        }
                    }
                }


                // Row 6 takes the gross profession figure, which sprTrading_Change adds into row
                // 17.
                sprTrading_Sheet1.Cells[6, cellCell].Value = Conversion.Val(dt.Rows[0]["GrossProfession"].ToString());
                // Rows 8 to 15 take the taxes that sprTrading_Change sums into row 16.
                sprTrading_Sheet1.Cells[8, cellCell].Value = Conversion.Val(dt.Rows[0]["UnionExciseDuty"].ToString());
                sprTrading_Sheet1.Cells[9, cellCell].Value = Conversion.Val(dt.Rows[0]["ServiceTax"].ToString());
                sprTrading_Sheet1.Cells[10, cellCell].Value = Conversion.Val(dt.Rows[0]["VATSalesTax"].ToString());
                sprTrading_Sheet1.Cells[11, cellCell].Value = Conversion.Val(dt.Rows[0]["CGST"].ToString());
                sprTrading_Sheet1.Cells[12, cellCell].Value = Conversion.Val(dt.Rows[0]["SGST"].ToString());
                sprTrading_Sheet1.Cells[13, cellCell].Value = Conversion.Val(dt.Rows[0]["IGST"].ToString());
                sprTrading_Sheet1.Cells[14, cellCell].Value = Conversion.Val(dt.Rows[0]["UGST"].ToString());
                sprTrading_Sheet1.Cells[15, cellCell].Value = Conversion.Val(dt.Rows[0]["AnyOtherTax"].ToString());
                // Closing finished goods go to row 18 and opening finished goods to row 20. Row 19
                // therefore adds the closing stock, and row 41 subtracts the opening stock.
                sprTrading_Sheet1.Cells[18, cellCell].Value = Conversion.Val(dt.Rows[0]["FinishedGoodsCS"].ToString());
                sprTrading_Sheet1.Cells[20, cellCell].Value = Conversion.Val(dt.Rows[0]["FinishedGoodsOS"].ToString());
                // Purchases in row 21 are subtracted when row 41 is worked out.
                sprTrading_Sheet1.Cells[21, cellCell].Value = Conversion.Val(dt.Rows[0]["Purchases"].ToString());
                sprTrading_Sheet1.Cells[23, cellCell].Value = Conversion.Val(dt.Rows[0]["tra_Carriageinward"].ToString());
                sprTrading_Sheet1.Cells[24, cellCell].Value = Conversion.Val(dt.Rows[0]["tra_power"].ToString());
                sprTrading_Sheet1.Cells[25, cellCell].Value = Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString());
                dtPL_TR_ODE.Clear();
                // This uses the same nonzero test as operating revenue.
                if (Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString()) != 0)
                {


                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            dr = dtPL_TR_ODE.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The Tag of row 25 becomes each line's Description.
                            dr["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            dr["ITRType"] = "ITR-5";
                            dtPL_TR_ODE.Rows.Add(dr);

                        }
                    }
                }


                // Rows 28 to 38 are summed into row 39 by sprTrading_Change.
                sprTrading_Sheet1.Cells[28, cellCell].Value = Conversion.Val(dt.Rows[0]["CustomDuty"].ToString());
                sprTrading_Sheet1.Cells[29, cellCell].Value = Conversion.Val(dt.Rows[0]["CounterVailingDuty"].ToString());
                sprTrading_Sheet1.Cells[30, cellCell].Value = Conversion.Val(dt.Rows[0]["SplAdditionalDuty"].ToString());
                sprTrading_Sheet1.Cells[31, cellCell].Value = Conversion.Val(dt.Rows[0]["UnionExciseDutyDT"].ToString());
                sprTrading_Sheet1.Cells[32, cellCell].Value = Conversion.Val(dt.Rows[0]["ServiceTaxDT"].ToString());
                sprTrading_Sheet1.Cells[33, cellCell].Value = Conversion.Val(dt.Rows[0]["VatSalesTaxDT"].ToString());
                sprTrading_Sheet1.Cells[34, cellCell].Value = Conversion.Val(dt.Rows[0]["CGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[35, cellCell].Value = Conversion.Val(dt.Rows[0]["SGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[36, cellCell].Value = Conversion.Val(dt.Rows[0]["IGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[37, cellCell].Value = Conversion.Val(dt.Rows[0]["UGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[38, cellCell].Value = Conversion.Val(dt.Rows[0]["AnyOtherTaxDT"].ToString());
                // Row 42 takes intraday turnover, which no formula in sprTrading_Change reads. Row
                // 43's intraday income is added to row 41 when the P&L's first row is set.
                sprTrading_Sheet1.Cells[42, cellCell].Value = Conversion.Val(dt.Rows[0]["IntraDayTurnover"].ToString());
                sprTrading_Sheet1.Cells[43, cellCell].Value = Conversion.Val(dt.Rows[0]["IntraDayIncome"].ToString());

                // P&L rows 2 to 12 are written as text from the Val result; for example, 1500.5
                // shows "1500.5" and a NULL sum shows "0".
                sprPLAccount_Sheet1.Cells[2, cellCell].Text = Conversion.Val(dt.Rows[0]["RentOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[3, cellCell].Text = Conversion.Val(dt.Rows[0]["CommissionOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[4, cellCell].Text = Conversion.Val(dt.Rows[0]["DividendOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[5, cellCell].Text = Conversion.Val(dt.Rows[0]["InterestOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[6, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnFixdAssetOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[7, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfInvestmentOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[8, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfOtherInvestmentOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[9, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnCurrFluctationOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[10, cellCell].Text = Conversion.Val(dt.Rows[0]["Inv_FMV"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[11, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnAgriIncome"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[12, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnAnyOtherIncome"].ToString()).ToString();

                dtPL_AOI.Clear();
                // This check tests for an empty string rather than a zero amount. A summed value
                // of 0 gives "0", which is not empty, so the detail lines are still queried. Only
                // a NULL sum skips the query. The other-expenses and bad-debts checks work the
                // same way.
                if (Strings.StrComp(dt.Rows[0]["ProfitOnAnyOtherIncome"].ToString(), "") != 0)
                {



                    // This query runs even when the summed value is "0", because the check above
                    // only tests for an empty string.
                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            dr = dtPL_AOI.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The Tag of row 12 becomes the Description of each line.
                            dr["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            dr["ITRType"] = "ITR-5";
                            dtPL_AOI.Rows.Add(dr);

                        }
                    }
                }

                // Expense rows from 15 on are written as Text, and the change handler at the end
                // reads them.
                sprPLAccount_Sheet1.Cells[15, cellCell].Text = Conversion.Val(dt.Rows[0]["Freight"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[16, cellCell].Text = Conversion.Val(dt.Rows[0]["ConsumptionToStores"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[17, cellCell].Text = Conversion.Val(dt.Rows[0]["PowerAndFuels"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[18, cellCell].Text = Conversion.Val(dt.Rows[0]["Rent"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[19, cellCell].Text = Conversion.Val(dt.Rows[0]["RepairToBuilding"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[20, cellCell].Text = Conversion.Val(dt.Rows[0]["RepairToMachinery"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[22, cellCell].Text = Conversion.Val(dt.Rows[0]["SalariesAndWages"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[23, cellCell].Text = Conversion.Val(dt.Rows[0]["Bonus"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[24, cellCell].Text = Conversion.Val(dt.Rows[0]["ReimbursementOfMedicalExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[25, cellCell].Text = Conversion.Val(dt.Rows[0]["LeaveEncashment"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[26, cellCell].Text = Conversion.Val(dt.Rows[0]["LeaveTravelBenefit"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[27, cellCell].Text = Conversion.Val(dt.Rows[0]["ContSupernnuationFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[28, cellCell].Text = Conversion.Val(dt.Rows[0]["ContProvidentFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[29, cellCell].Text = Conversion.Val(dt.Rows[0]["ContGratuityFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[30, cellCell].Text = Conversion.Val(dt.Rows[0]["ContOtherFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[31, cellCell].Text = Conversion.Val(dt.Rows[0]["AnyOtherBenefitToEmp"].ToString()).ToString();
                // The raw summed value is written to row 34. Row 33 gets Yes only when that sum is
                // positive.
                sprPLAccount_Sheet1.Cells[34, cellCell].Text = dt.Rows[0]["WhetherCompesionatAmtPaid"].ToString();
                if (Conversion.Val(dt.Rows[0]["WhetherCompesionatAmtPaid"].ToString()) > 0)
                {
                    sprPLAccount_Sheet1.Cells[33, cellCell].Text = "Yes";
                }
                else
                {
                    // A sum of 0 or less writes "No".
                    sprPLAccount_Sheet1.Cells[33, cellCell].Text = "No";
                }
                sprPLAccount_Sheet1.Cells[36, cellCell].Text = Conversion.Val(dt.Rows[0]["MedicalInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[37, cellCell].Text = Conversion.Val(dt.Rows[0]["LifeInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[38, cellCell].Text = Conversion.Val(dt.Rows[0]["KeymanInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[39, cellCell].Text = Conversion.Val(dt.Rows[0]["OtherInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[41, cellCell].Text = Conversion.Val(dt.Rows[0]["WorkMenStaffExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[42, cellCell].Text = Conversion.Val(dt.Rows[0]["Entertainment"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[43, cellCell].Text = Conversion.Val(dt.Rows[0]["Hospitality"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[44, cellCell].Text = Conversion.Val(dt.Rows[0]["Conference"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[45, cellCell].Text = Conversion.Val(dt.Rows[0]["SalesPromotion"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[46, cellCell].Text = Conversion.Val(dt.Rows[0]["Advertisement"].ToString()).ToString();
                // Rows 48–49, 52–53 and 56–57 take the foreign-company and other parts of
                // commission, royalty and consultancy. The rows between them are not written here.
                sprPLAccount_Sheet1.Cells[48, cellCell].Text = Conversion.Val(dt.Rows[0]["CommissionForeignComp"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[49, cellCell].Text = Conversion.Val(dt.Rows[0]["CommissionOther"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[52, cellCell].Text = Conversion.Val(dt.Rows[0]["RoyaltyForeignComp"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[53, cellCell].Text = Conversion.Val(dt.Rows[0]["RoyaltyOther"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[56, cellCell].Text = Conversion.Val(dt.Rows[0]["ConsultForeignComp"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[57, cellCell].Text = Conversion.Val(dt.Rows[0]["ConsultOther"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[59, cellCell].Text = Conversion.Val(dt.Rows[0]["HotelLodging"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[60, cellCell].Text = Conversion.Val(dt.Rows[0]["TravellingExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[61, cellCell].Text = Conversion.Val(dt.Rows[0]["ForeignTravellingExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[62, cellCell].Text = Conversion.Val(dt.Rows[0]["ConveyanceExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[63, cellCell].Text = Conversion.Val(dt.Rows[0]["TelephoneExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[64, cellCell].Text = Conversion.Val(dt.Rows[0]["GuestHouseExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[65, cellCell].Text = Conversion.Val(dt.Rows[0]["ClubExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[66, cellCell].Text = Conversion.Val(dt.Rows[0]["FestivalExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[67, cellCell].Text = Conversion.Val(dt.Rows[0]["Scholarship"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[68, cellCell].Text = Conversion.Val(dt.Rows[0]["Gift"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[69, cellCell].Text = Conversion.Val(dt.Rows[0]["Donation"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[71, cellCell].Text = Conversion.Val(dt.Rows[0]["UnionExciseDutyGT"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[72, cellCell].Text = Conversion.Val(dt.Rows[0]["ServiceTaxGT"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[73, cellCell].Text = Conversion.Val(dt.Rows[0]["VatSalesGT"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[74, cellCell].Text = Conversion.Val(dt.Rows[0]["CessGT"].ToString()).ToString();
                // The four GST-paid amounts go to rows 75 to 78, between cess in row 74 and other
                // cess in row 79.
                sprPLAccount_Sheet1.Cells[75, cellCell].Text = Conversion.Val(dt.Rows[0]["CGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[76, cellCell].Text = Conversion.Val(dt.Rows[0]["SGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[77, cellCell].Text = Conversion.Val(dt.Rows[0]["IGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[78, cellCell].Text = Conversion.Val(dt.Rows[0]["UGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[79, cellCell].Text = Conversion.Val(dt.Rows[0]["AnyOtherCessGT"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[81, cellCell].Text = Conversion.Val(dt.Rows[0]["AuditFee"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[82, cellCell].Text = Conversion.Val(dt.Rows[0]["SalaryRenumeration"].ToString()).ToString();
                dtPL_OthEx.Clear();
                // The total is tested as a string, as in the other-income check.
                if (Strings.StrComp(dt.Rows[0]["OtherExpenses"].ToString(), "") != 0)
                {



                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            dr = dtPL_OthEx.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The Tag of row 83 is used as the Description, before row 83's total
                            // itself is written below.
                            dr["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            dr["ITRType"] = "ITR-5";
                            dtPL_OthEx.Rows.Add(dr);

                        }
                    }
                }
                // The other-expenses total is written after its detail lines are loaded. The
                // change handler runs later, so the order only affects what the table holds.
                sprPLAccount_Sheet1.Cells[83, cellCell].Text = Conversion.Val(dt.Rows[0]["OtherExpenses"].ToString()).ToString();

                dtPL_BadD.Clear();
                // This is tested as a string too, so a summed 0 still runs the detail query.
                if (Strings.StrComp(dt.Rows[0]["BadDebts"].ToString(), "") != 0)
                {


                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            dr = dtPL_BadD.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The Tag of row 84 becomes the Description.
                            dr["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            dr["ITRType"] = "ITR-5";
                            dtPL_BadD.Rows.Add(dr);

                        }
                    }
                }
                sprPLAccount_Sheet1.Cells[84, cellCell].Text = Conversion.Val(dt.Rows[0]["BadDebts"].ToString()).ToString();

                // Bad debts of one lakh or more go to row 85, and that value alone decides whether
                // the IT_TablePrint lines are loaded.
                sprPLAccount_Sheet1.Cells[85, cellCell].Text = Conversion.Val(dt.Rows[0]["BadDebtOneLakhMore"].ToString()).ToString();
                dtPL_OthBadD.Clear();
                // This test reads the grid cell that was just written, not the query column. Row
                // 85 is written through Text, and its Value is read back here.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[85, cellCell].Value) != 0)
                {




                    // The assessment-year column of this table is compared with the financial
                    // year, while the rows it builds are stamped with strAY. Matching rows must
                    // therefore be stored under the financial-year text.
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strFY.Replace("'", "''") + "' and Description='PLBaddbts'";

                    // Only rows whose Description is 'PLBaddbts' are read.
                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {

                            DataRow dr;
                            dr = dtPL_OthBadD.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The Tag of row 85 becomes the Description.
                            dr["Description"] = sprPLAccount_Sheet1.Cells[85, 5].Tag;
                            // The stored columns are shifted one place when copied: Col3 to Col9
                            // become Col2 to Col8, Col10 becomes Col9, and stored Col2 goes to the
                            // last slot, Col10. Changing this mapping alters the field order of
                            // each bad-debt line.
                            dr["Col1"] = dt1.Rows[intM]["Col1"].ToString();
                            dr["Col2"] = dt1.Rows[intM]["Col3"].ToString();
                            dr["Col3"] = dt1.Rows[intM]["Col4"].ToString();
                            dr["Col4"] = dt1.Rows[intM]["Col5"].ToString();
                            dr["Col5"] = dt1.Rows[intM]["Col6"].ToString();
                            dr["Col6"] = dt1.Rows[intM]["Col7"].ToString();
                            // Only the Col8 value is passed through EncodeState before it is
                            // stored.
                            dr["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
                            dr["Col8"] = dt1.Rows[intM]["Col9"].ToString();
                            dr["Col9"] = dt1.Rows[intM]["Col10"].ToString();
                            dr["Col10"] = dt1.Rows[intM]["Col2"].ToString();
                            dr["ITRType"] = "ITR-5";
                            dtPL_OthBadD.Rows.Add(dr);

                        }
                    }

                }
                // Bad debts below one lakh go to row 86, with no detail lines.
                sprPLAccount_Sheet1.Cells[86, cellCell].Text = Conversion.Val(dt.Rows[0]["BadDebtOneLakhLess"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[88, cellCell].Text = Conversion.Val(dt.Rows[0]["ProvisoForDoubtfulDebt"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[89, cellCell].Text = Conversion.Val(dt.Rows[0]["OtherProvision"].ToString()).ToString();

                // The interest rows are set through Value, while the rows around them are set
                // through Text.
                sprPLAccount_Sheet1.Cells[93, cellCell].Value = Conversion.Val(dt.Rows[0]["InterestForeignComp"].ToString());
                sprPLAccount_Sheet1.Cells[94, cellCell].Value = Conversion.Val(dt.Rows[0]["InterstOthers"].ToString());

                sprPLAccount_Sheet1.Cells[96, cellCell].Value = Conversion.Val(dt.Rows[0]["InterestAmountInindia"].ToString());
                sprPLAccount_Sheet1.Cells[97, cellCell].Value = Conversion.Val(dt.Rows[0]["InterestOthersInIndia"].ToString());
                // Depreciation, tax provisions, brought-forward losses and reserves fill rows 99
                // to 106 as text, skipping rows 100, 103 and 105.
                sprPLAccount_Sheet1.Cells[99, cellCell].Text = Conversion.Val(dt.Rows[0]["Depreciation"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[101, cellCell].Text = Conversion.Val(dt.Rows[0]["CurrentTaxProvision"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[102, cellCell].Text = Conversion.Val(dt.Rows[0]["DeferredTaxProvision"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[104, cellCell].Text = Conversion.Val(dt.Rows[0]["BFLossesFrmPreviousYr"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[106, cellCell].Text = Conversion.Val(dt.Rows[0]["ReservedAndSurplus"].ToString()).ToString();
                // The FinPLFirm presumptive totals are added on top of the amounts the
                // business-details loop left in each cell. Both sources count, so the same income
                // entered in both places is counted twice. For example, 200000 from the loop plus
                // 50000 from PL_44AD_acgr shows 250000. The sum is turned into a string by
                // appending "" and written through Text.
                sprPLAccount_Sheet1.Cells[109, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[109, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_acgr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[110, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[110, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_Cash"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[111, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[111, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_othgr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[114, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[114, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_6per"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[115, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[115, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_8per"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[118, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[118, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_acgr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[119, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[119, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_Cash"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[120, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[120, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_othgr"].ToString()) + "";
                // Cell 121 was reset and gets nothing from the business-details loop, so it ends
                // up showing only PL_44ADA_gr.
                sprPLAccount_Sheet1.Cells[121, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[121, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_gr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[122, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[122, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA"].ToString()) + "";
                // Rows 126 to 129 add the FinPLFirm account receipts, other receipts, gross profit
                // and gross expenses to the audit-section amounts left by the loop.
                sprPLAccount_Sheet1.Cells[126, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[126, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsAcc"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[127, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[127, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsOth"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[128, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[128, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossProfit"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[129, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[129, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossExpenses"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[133, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[133, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_profe_gr_ac"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[134, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[134, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsProfession"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[135, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[135, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossProfitProfession"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[136, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[136, cellCell].Value)) + Conversion.Val(dt.Rows[0]["ExpencesPYProfession"].ToString()) + "";
                // Rows 141 and 142 were reset to 0 and the loop never adds to them, so they end up
                // equal to PL_spe_gr and PL_spe_profit.
                sprPLAccount_Sheet1.Cells[141, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[141, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_gr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[142, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[142, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_profit"].ToString()) + "";
                // For example, 5000 left in the cell from an earlier fill plus a PL_spe_exp of
                // 5000 shows 10000.
                sprPLAccount_Sheet1.Cells[143, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[143, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_exp"].ToString()) + "";


                // These handlers run only after every cell is filled, so each of them sees the
                // complete inputs. The manufacturing grid runs first, and the trading and P&L
                // grids follow.
                sprManu_Ac_Ind_Change(null, null);
                sprTrading_Change(null, null);
                sprPLAccount_Change(null, null);


            }
        }
    }
}
