/*
 * Loads and recalculates the grids and totals of an income-tax return form. The Fill methods build
 * SQL from the shared TPITRMod1 values (strsql, intAssesseeNo, strAY, strFY), read tables through
 * Connect.GetTable and write the results into FarPoint sheets. Each Fill method then calls the
 * sheets' Change handlers with null arguments so that the totals are worked out again from the
 * loaded cells. The control properties attach and detach event handlers whenever the designer
 * assigns a control, which is how the TextChanged, Advance, ComboCloseUp and MouseDown handlers
 * below get wired. One chain of TextChanged handlers turns the updated-return fields into
 * additional tax, net amount payable and tax due, and one click handler writes those fields into a
 * Word acknowledgement through Syncfusion bookmarks.
 */
using Application = System.Windows.Forms.Application;
using Interaction = Microsoft.VisualBasic.Interaction;
using BriteRex.API21;
using ElvaTec;
using ElveTra.My;
using ElveTra;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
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
using System.Data.Common;
using System.Data;
using System.Diagnostics;
using System.Drawing.Printing;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Net;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;
using Word = Microsoft.Office.Interop.Word;
using static BriteRex.API21.ITR7U_24MainJson;
using static ElvaTec.clsLogin;
using static ElveTra.TPITRMod1;

// Members that the files of frmITR5_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR5_25
    {

		/// <summary>
		/// Reads every donation record of the current assessee and year, sorts each one into one of
		/// four grids (spr80GA to spr80GD) by its donation name, then refills the two Donation80GGA
		/// grids. Each group of rows is followed by a call to the matching Change handler, so that
		/// the grid totals match the rows just loaded.
		/// </summary>
		private void FillDonations()
		{
			// This empty table is only a placeholder, because the result of Connect.GetTable
			// replaces it on the next statement.
			DataTable dataTable = new DataTable();
			// Each grid has its own next-row index, because one record fills exactly one row of
			// exactly one grid. The four counters move on independently of one another.
			int rowGA = 0;
			int rowGB = 0;
			int rowGC = 0;
			int rowGD = 0;

			// SqlText doubles any quote in the year text, so a quote inside it cannot end the
			// literal in this query early. The assessee number is an integer, so it goes into the
			// query unquoted.
			TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// When there are no donation rows, the loop is skipped, but the Change calls below
			// still run and recompute the totals of whatever the grids already hold.
			if (dataTable.Rows.Count > 0)
			{
				for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
				{
					DataRow row = dataTable.Rows[i];
					// DonationText turns a DBNull name into "". A record with no donation name
					// therefore matches the empty-string case below and is not lost.
					string donation = DonationText(row, "strDonation");
					// The match is exact and case-sensitive. A name that is in none of these lists
					// falls through the switch and is not placed in any grid.
					switch (donation)
					{
						// Every name in this first group, the empty name included, goes to
						// spr80GA. The rows there carry no ARN column, so their amounts start at
						// column 6.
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
						// A record whose strDonation is DBNull or empty lands in spr80GA together
						// with the named funds of this group.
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
						// These names go to spr80GB. The layout is the same as spr80GA, without an
						// ARN column.
						case "Prime Minister's Drought Relief Fund":
						case "Jawaharlal Nehru Memorial Fund":
						case "Indira Gandhi Memorial Trust":
						case "Rajiv Gandhi Foundation":
						case "Donations deductible 50% of without Qualifying amount":
							FillDonationRow(spr80GB_Sheet1, rowGB, row, false);
							rowGB++;
							break;
						// Only this one name goes to spr80GC, using the same layout without an ARN
						// column.
						case "Donations deductible 100% of Qualifying amount":
							FillDonationRow(spr80GC_Sheet1, rowGC, row, false);
							rowGC++;
							break;
						// spr80GD is the only grid filled with withArn set to true. The ArnNbr
						// field goes into column 6, and every amount column moves one place to the
						// right.
						case "Donations deductible 50% of Qualifying amount":
							FillDonationRow(spr80GD_Sheet1, rowGD, row, true);
							rowGD++;
							break;
					}
				}
			}
			// The handlers are called directly with null sender and args, so they must not read
			// those arguments. They recompute each grid's totals from the rows just written.
			spr80GB_Change(null, null);
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);

			// Rows from Donation80GGA fill spr80RA, with the recipient in column 0 and the
			// eligible amount in column 9.
			TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
			{
				// The grid grows when the index reaches the last row rather than going past it, so
				// one empty row always stays below the data. For example, with RowCount 3, writing
				// row 2 first raises RowCount to 4.
				if (i >= spr80RA_Sheet1.RowCount - 1)
				{
					spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1;
				}
				DataRow row = dataTable.Rows[i];
				// Every value is copied through ToString, so a DBNull field shows up as an empty
				// cell, not as 0.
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
			// Recomputes spr80RA's totals from the rows loaded above.
			spr80RA_Change(null, null);

			// The same Donation80GGA query is run again, and its result fills spr80GGA.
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
				// spr80GGA holds the donation name in column 0, so each field lands one column to
				// the right of where it sits in spr80RA.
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
			// Recomputes spr80GGA's totals after the refill.
			spr80GGA_Change(null, null);
		}
        /// <summary>
        /// Fills the three quantitative-detail grids (goods traded, raw materials, finished
        /// products) from the matching Form3CD tables. Data row j goes into grid row j, and each
        /// grid gets one more row whenever the data outgrows it.
        /// </summary>
        private void FillScheduleQD()
        {
            DataTable dt = new DataTable();
            // Here strAY is placed into the query as it stands, without going through SqlText.
            TPITRMod1.strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            string Ustr;
            var loopTo = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo; j++)
            {
                // Since j rises one at a time, adding one row at a time is enough to keep j inside
                // the grid.
                if (j > sprGoodsTraded_Sheet1.RowCount - 1)
                {
                    sprGoodsTraded_Sheet1.RowCount += 1;
                }

                Ustr = "";
                // A unit stored as "code-name" shows only the text after the first hyphen.
                // "12-KGS" becomes "KGS", "A-B-C" becomes "B", and a value with no hyphen leaves
                // the unit cell empty.
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    Ustr = dt.Rows[j]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                // IIf evaluates both of its branches, but both only read the field. A DBNull
                // becomes "" and any other value goes in as text.
                sprGoodsTraded_Sheet1.Cells[j, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ItemName"]), "", dt.Rows[j]["ItemName"]));
                sprGoodsTraded_Sheet1.Cells[j, 1].Text = Ustr;
                sprGoodsTraded_Sheet1.Cells[j, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["OpeningStock"]), "", dt.Rows[j]["OpeningStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PurchasePreviousYr"]), "", dt.Rows[j]["PurchasePreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["SalesPreviousYr"]), "", dt.Rows[j]["SalesPreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ClosingStock"]), "", dt.Rows[j]["ClosingStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            // Clear empties the old table, and then the new result replaces it. Only the new
            // result is read below.
            TPITRMod1.strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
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
                sprRawmaterial_Sheet1.Cells[j, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ConsumptionPreviousYr"]), "", dt.Rows[j]["ConsumptionPreviousYr"]));
                sprRawmaterial_Sheet1.Cells[j, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["SalesPreviousYr"]), "", dt.Rows[j]["SalesPreviousYr"]));
                sprRawmaterial_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ClosingStock"]), "", dt.Rows[j]["ClosingStock"]));
                sprRawmaterial_Sheet1.Cells[j, 7].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["FinishedProdYield"]), "", dt.Rows[j]["FinishedProdYield"]));
                sprRawmaterial_Sheet1.Cells[j, 8].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PercentYield"]), "", dt.Rows[j]["PercentYield"]));
                // A percent yield written as a whole number is stored as a fraction. For example,
                // 85 becomes 0.85. A zero, negative or non-numeric value is left as loaded.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) > 0d)
                {
                    sprRawmaterial_Sheet1.Cells[j, 8].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) / 100d);
                }

                sprRawmaterial_Sheet1.Cells[j, 9].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            // Rows from finished products fill sprFinishedProduct in the same order of columns,
            // with a manufactured-quantity column in place of consumption.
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

                // In this grid the numbers pass through Conversion.Val. A DBNull or non-numeric
                // field shows as 0 instead of an empty cell, while the item name is copied as
                // plain text.
                sprFinishedProduct_Sheet1.Cells[j, 0].Text = dt.Rows[j]["ItemName"].ToString();
                sprFinishedProduct_Sheet1.Cells[j, 1].Text = Ustr;
                sprFinishedProduct_Sheet1.Cells[j, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["OpeningStock"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["PurchasePreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["QuanMfgPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["SalesPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ClosingStock"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ShortageOrExcess"].ToString()));
            }
        }
        /// <summary>
        /// Builds a Word acknowledgement for the updated return from the template in
        /// Report\Acknowledgement20U. Each bookmark is filled from a form control, the file is
        /// saved under ITRWord, and then it is either converted to PDF or opened. Any exception is
        /// logged and reported rather than rethrown.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            try
            {
                // An empty PAN stops the method before the template is opened, because the PAN is
                // needed for the output file name.
                if (txtPAN.Text == "")
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                    return;
                }

                // The wait cursor is set back to the default only at the end of the try block.
                this.Cursor = Cursors.WaitCursor;

                // The template path is built from the folder of the running executable, so the
                // Report folder must sit next to it.
                WordDocument wordDocument = new WordDocument(Application.StartupPath + @"\Report\Acknowledgement20U", FormatType.Docx);
                BookmarksNavigator Navigator = new BookmarksNavigator(wordDocument);
                // A single bold, 11-point Times New Roman format is applied to almost every piece
                // of inserted text, so all filled fields look the same.
                var characterFormat = new WCharacterFormat(wordDocument);

                characterFormat.Bold = true;
                characterFormat.FontSize = 11f;
                characterFormat.FontName = "Times New Roman";
                // MoveToBookmark positions the navigator, and InsertText writes at that spot. The
                // template must contain every bookmark name used here.
                Navigator.MoveToBookmark("AY");
                Navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("FY");
                Navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("ReceivedWithanks");
                Navigator.InsertText(Strings.Trim(txtOrgName.Text)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("LastName");
                Navigator.InsertText(txtOrgName.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("FormNumber");
                // The form number is inserted without ApplyCharacterFormat, so it keeps whatever
                // formatting the template has at that bookmark.
                Navigator.InsertText("ITR-5U");
                Navigator.MoveToBookmark("Status");
                Navigator.InsertText(cboStatus.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("filed_us");
                Navigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("eAckNo");
                Navigator.InsertText(txtITRUAck.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN1");
                // The template has one box per PAN character. Strings.Mid returns "" past the end
                // of the text, so a shorter PAN leaves the remaining boxes blank and does not
                // throw.
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 1, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN2");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 2, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN3");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 3, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN4");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 4, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN5");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 5, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN6");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 6, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN7");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 7, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN8");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 8, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN9");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 9, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN10");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 10, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("FlatDoorBuilding");
                Navigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("NameOfPremises");
                Navigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("RoadStreet");
                Navigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("AreaLocality");
                Navigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("TownCity");
                Navigator.InsertText(txtCity.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("State");
                Navigator.InsertText(cboState.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Country");
                Navigator.InsertText(cboCountry.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN1");
                // The six PIN bookmarks are filled the same way, one character each. Missing
                // characters leave their boxes empty.
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 1, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN2");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 2, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN3");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 3, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN4");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 4, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN5");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 5, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN6");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 6, 1)).ApplyCharacterFormat(characterFormat);
                // The local IPv4 address is looked up with DNS and written into the
                // acknowledgement. It stays empty when the host has no IPv4 address.
                string ipAddress = string.Empty;
                var strHostName = Dns.GetHostName();
                foreach (var ip in Dns.GetHostEntry(strHostName).AddressList)
                {
                    // Each IPv4 address overwrites the one before it, so the last IPv4 address in
                    // the list is the one used.
                    if (ip.AddressFamily == AddressFamily.InterNetwork)
                    {
                        ipAddress = ip.ToString();
                    }
                }

                Navigator.MoveToBookmark("AckDate");
                Navigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("IPAddress");
                Navigator.InsertText(ipAddress).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("AckPan");
                Navigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("VerifiedPerson");
                Navigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1b");
                Navigator.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1b1");
                Navigator.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1e");
                // Passing the text through Val turns an empty box into "0" and drops any
                // characters after the leading number.
                string strAggTaxLiaRefund = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text));
                Navigator.InsertText(strAggTaxLiaRefund).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1f");
                Navigator.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1g");
                string strNetAmtPayable = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text));
                Navigator.InsertText(strNetAmtPayable).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1h");
                string strTax140B = Conversions.ToString(Conversion.Val(txtITRUTax140B.Text));
                Navigator.InsertText(strTax140B).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1i");
                Navigator.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(characterFormat);

                // The file name is the PAN, followed by the first four characters of strAY,
                // followed by "_ITR5U_Ack.docx". A file that already exists at that path is saved
                // over.
                wordDocument.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR5U_Ack.docx");

                // With chkPDF ticked, the path without the .docx extension goes to
                // TPITRMod1.ConvertPDF. Otherwise Process.Start opens the .docx with whatever
                // program Windows has associated with it.
                if (chkPDF.Checked == true)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR5U_Ack");
                }
                else
                {
                    System.Diagnostics.Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR5U_Ack.docx");
                }

                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                // The name passed to LogError identifies the failing handler in the log, and
                // ReportErrors then shows the error.
                string strProcName = "frmITR5 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
            }
        }

        /// <summary>
        /// This is the designer-style property pattern. The designer assigns the control through
        /// the setter, and the Synchronized attribute makes the setter lock the form instance while
        /// it stores the field.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage29
        {
            get
            {
                return _TabPage29;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage29 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage30
        {
            get
            {
                return _TabPage30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage30 = value;
            }
        }

        /// <summary>
        /// The same pattern in short form. The combo box has no event handlers attached here.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cbo92E
        {
            get { return _cbo92E; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo92E = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }

        internal virtual System.Windows.Forms.Label lbl44AESal
        {
            get
            {
                return _lbl44AESal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lbl44AESal = value;
            }
        }

        /// <summary>
        /// New delegate objects are built on every set. Removal still works because delegates
        /// compare equal when their target and method match.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprAuditSec
        {
            get { return _sprAuditSec; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAuditSec_Advance);
                var mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprAuditSec_MouseDown);
                // The handlers are detached from the previous grid first, so that swapping grids
                // never leaves the old one calling into this form.
                if (_sprAuditSec != null)
                {
                    _sprAuditSec.Advance -= advanceHandler;
                    ((System.Windows.Forms.Control)_sprAuditSec).MouseDown -= mouseDownHandler;
                }
                _sprAuditSec = value;
                if (_sprAuditSec != null)
                {
                    _sprAuditSec.Advance += advanceHandler;
                    ((System.Windows.Forms.Control)_sprAuditSec).MouseDown += mouseDownHandler;
                }
            }
        }

        /// <summary>
        /// Three handlers follow the grid. The MouseDown handler is reached through a cast to
        /// Control, because it is the WinForms event.
        /// </summary>
        internal virtual FpSpread sprBusinessActivity
        {
            get => _sprBusinessActivity;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.ComboCloseUp -= sprBusinessActivity_ComboCloseUp;
                    ((Control)_sprBusinessActivity).MouseDown -= sprBusinessActivity_MouseDown;
                    _sprBusinessActivity.Advance -= sprBusinessActivity_Advance;
                }

                _sprBusinessActivity = value;
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.ComboCloseUp += sprBusinessActivity_ComboCloseUp;
                    ((Control)_sprBusinessActivity).MouseDown += sprBusinessActivity_MouseDown;
                    _sprBusinessActivity.Advance += sprBusinessActivity_Advance;
                }
            }
        }

        /// <summary>
        /// Four handlers are wired to sprCG112A: Advance, Change, EditChange and MouseDown.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprCG112A_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprCG112A_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprCG112A_EditChange;
                System.Windows.Forms.MouseEventHandler handler = sprCG112A_MouseDown;
                // The local copy keeps hold of the old grid while the field is replaced, so the
                // handlers can be removed from the grid that really had them.
                var withEventsField = _sprCG112A;
                if (withEventsField != null)
                {
                    withEventsField.Advance -= advanceEventHandler;
                    withEventsField.Change -= changeEventHandler;
                    withEventsField.EditChange -= editorNotifyEventHandler;
                    withEventsField.MouseDown -= handler;
                }

                _sprCG112A = value;
                withEventsField = _sprCG112A;
                if (withEventsField != null)
                {
                    withEventsField.Advance += advanceEventHandler;
                    withEventsField.Change += changeEventHandler;
                    withEventsField.EditChange += editorNotifyEventHandler;
                    withEventsField.MouseDown += handler;
                }
            }
        }

        /// <summary>
        /// Sheet properties only store the SheetView. Events are raised by the FpSpread and wired
        /// on its property, not here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        /// <summary>
        /// Wires the same four kinds of handler as sprCG112A, each to its sprCG115AD_ counterpart.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprCG115AD_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprCG115AD_EditChange;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprCG115AD_Advance;
                System.Windows.Forms.MouseEventHandler handler = sprCG115AD_MouseDown;
                var withEventsField = _sprCG115AD;
                if (withEventsField != null)
                {
                    withEventsField.Change -= changeEventHandler;
                    withEventsField.EditChange -= editorNotifyEventHandler;
                    withEventsField.Advance -= advanceEventHandler;
                    withEventsField.MouseDown -= handler;
                }

                _sprCG115AD = value;
                withEventsField = _sprCG115AD;
                if (withEventsField != null)
                {
                    withEventsField.Change += changeEventHandler;
                    withEventsField.EditChange += editorNotifyEventHandler;
                    withEventsField.Advance += advanceEventHandler;
                    withEventsField.MouseDown += handler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        /// <summary>
        /// Attaches Advance, MouseDown and Change for the managing-company grid, removing them from
        /// any grid set earlier.
        /// </summary>
        internal virtual FpSpread sprManagingCompany
        {
            get => _sprManagingCompany;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprManagingCompany != null)
                {
                    _sprManagingCompany.Advance -= sprManagingCompany_Advance;
                    ((Control)_sprManagingCompany).MouseDown -= sprManagingCompany_MouseDown;
                    _sprManagingCompany.Change -= sprManagingCompany_Change;
                }

                _sprManagingCompany = value;
                if (_sprManagingCompany != null)
                {
                    _sprManagingCompany.Advance += sprManagingCompany_Advance;
                    ((Control)_sprManagingCompany).MouseDown += sprManagingCompany_MouseDown;
                    _sprManagingCompany.Change += sprManagingCompany_Change;
                }
            }
        }

        /// <summary>
        /// This grid also has Enter and Leave wired. These are WinForms focus events, reached
        /// through the Control cast like MouseDown.
        /// </summary>
        internal virtual FpSpread sprMemberInfo
        {
            get => _sprMemberInfo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprMemberInfo != null)
                {
                    _sprMemberInfo.Change -= sprMemberInfo_Change;
                    _sprMemberInfo.Advance -= sprMemberInfo_Advance;
                    ((Control)_sprMemberInfo).Enter -= sprMemberInfo_Enter;
                    ((Control)_sprMemberInfo).Leave -= sprMemberInfo_Leave;
                    ((Control)_sprMemberInfo).MouseDown -= sprMemberInfo_MouseDown;
                }

                _sprMemberInfo = value;
                if (_sprMemberInfo != null)
                {
                    _sprMemberInfo.Change += sprMemberInfo_Change;
                    _sprMemberInfo.Advance += sprMemberInfo_Advance;
                    ((Control)_sprMemberInfo).Enter += sprMemberInfo_Enter;
                    ((Control)_sprMemberInfo).Leave += sprMemberInfo_Leave;
                    ((Control)_sprMemberInfo).MouseDown += sprMemberInfo_MouseDown;
                }
            }
        }

        /// <summary>
        /// Besides MouseDown, MouseMove is wired as well, so sprPTI becomes the active spread as
        /// soon as the pointer moves over it.
        /// </summary>
        internal virtual FpSpread sprPTI
        {
            get => _sprPTI;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprPTI != null)
                {
                    _sprPTI.Advance -= sprPTI_Advance;
                    _sprPTI.Change -= sprPTI_Change;
                    ((Control)_sprPTI).MouseDown -= sprPTI_MouseDown;
                    ((Control)_sprPTI).MouseMove -= sprPTI_MouseMove;
                }

                _sprPTI = value;
                if (_sprPTI != null)
                {
                    _sprPTI.Advance += sprPTI_Advance;
                    _sprPTI.Change += sprPTI_Change;
                    ((Control)_sprPTI).MouseDown += sprPTI_MouseDown;
                    ((Control)_sprPTI).MouseMove += sprPTI_MouseMove;
                }
            }
        }

        /// <summary>
        /// Expression-bodied form of the same store-only sheet property.
        /// </summary>
        internal virtual SheetView sprPTI_Sheet1
        {
            get => _sprPTI_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprPTI_Sheet1 = value;
        }

        /// <summary>
        /// Attaches Change, Advance and MouseDown to whichever grid the designer assigns.
        /// </summary>
        internal virtual FpSpread sprSchICDS
        {
            get => _sprSchICDS;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchICDS != null)
                {
                    _sprSchICDS.Change -= sprSchICDS_Change;
                    _sprSchICDS.Advance -= sprSchICDS_Advance;
                    ((Control)_sprSchICDS).MouseDown -= sprSchICDS_MouseDown;
                }

                _sprSchICDS = value;
                if (_sprSchICDS != null)
                {
                    _sprSchICDS.Change += sprSchICDS_Change;
                    _sprSchICDS.Advance += sprSchICDS_Advance;
                    ((Control)_sprSchICDS).MouseDown += sprSchICDS_MouseDown;
                }
            }
        }

        internal virtual SheetView sprSchICDS_Sheet1
        {
            get => _sprSchICDS_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprSchICDS_Sheet1 = value;
        }

        /// <summary>
        /// DebuggerNonUserCode makes the debugger step over these accessors. The capital-gain text
        /// boxes that follow carry no event handlers.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtAcquisitionCost112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtAcquisitionCost112A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtAcquisitionCost115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtAcquisitionCost115AD = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtBalance112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtBalance112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtBalance112A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtBalance115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtBalance115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtBalance115AD = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtCostAcqWithoutIndx112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtCostAcqWithoutIndx112A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtCostAcqWithoutIndx115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtCostAcqWithoutIndx115AD = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductions112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtDeductions112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtDeductions112A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductions115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtDeductions115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtDeductions115AD = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtExpExclCnctTransfer112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtExpExclCnctTransfer112A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtExpExclCnctTransfer115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtExpExclCnctTransfer115AD = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtFMV112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtFMV112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtFMV112A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtFMV115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtFMV115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtFMV115AD = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtFairMktValueCapAst112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtFairMktValueCapAst112A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtFairMktValueCapAst115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtFairMktValueCapAst115AD = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtLTCGBeforelowerB1B2112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtLTCGBeforelowerB1B2112A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtLTCGBeforelowerB1B2115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtLTCGBeforelowerB1B2115AD = value; }
        }

        /// <summary>
        /// Edits in this box run txtExpenditureIncome_TextChanged, so it shares that handler with
        /// whatever other boxes are wired to it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtNetAgriIncRelateToRule7
        {
            get
            {
                return _txtNetAgriIncRelateToRule7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtExpenditureIncome_TextChanged;
                var withEventsField = _txtNetAgriIncRelateToRule7;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtNetAgriIncRelateToRule7 = value;
                withEventsField = _txtNetAgriIncRelateToRule7;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// A plain box with no handlers, so changing its text recalculates nothing.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSalRemrtnToPartnerFirm
        {
            get
            {
                return _txtSalRemrtnToPartnerFirm;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSalRemrtnToPartnerFirm = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSaleValue112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtSaleValue112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtSaleValue112A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSaleValue115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtSaleValue115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtSaleValue115AD = value; }
        }

        internal virtual TextBox txtSchPTIIncome
        {
            get => _txtSchPTIIncome;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtSchPTIIncome = value;
        }

        internal virtual TextBox txtSchPTITDS
        {
            get => _txtSchPTITDS;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtSchPTITDS = value;
        }

        /// <summary>
        /// The setter moves txtTotalIncItem13_TextChanged from the old box to the new one, in the
        /// same way as the grid properties.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalIncItem13
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtTotalIncItem13; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalIncItem13_TextChanged;
                var withBlock =  _txtTotalIncItem13;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= eventHandler;
                }
                _txtTotalIncItem13 = value;
                withBlock =  _txtTotalIncItem13;
                if (withBlock != null)
                {
                    withBlock.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtTotalRenumeration
        {
            get => _txtTotalRenumeration;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalRenumeration = value;
        }


		/// <summary>
		/// Reads a column as text, returning "" for DBNull. It is used wherever a missing field
		/// should show as an empty cell.
		/// </summary>
		private static string DonationText(DataRow row, string column)
		{
			object value = row[column];
			return Information.IsDBNull(value) ? "" : Conversions.ToString(value);
		}

		/// <summary>
		/// Writes one donation record into row rowIndex of the given sheet. It adds one row when
		/// the index has reached RowCount, so callers must fill rows in order starting from 0.
		/// </summary>
		private void FillDonationRow(SheetView sheet, int rowIndex, DataRow row, bool withArn)
		{
			// One row is added at a time, which is enough because each caller's counter only ever
			// goes up by one.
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
			// The amount block normally starts at column 6. With withArn it starts at 7, so cash,
			// non-cash, total, deductible, reference and IFSC sit at columns 7 to 12 instead of 6
			// to 11.
			int amountCol = 6;
			if (withArn)
			{
				sheet.Cells[rowIndex, 6].Text = DonationText(row, "ArnNbr");
				amountCol = 7;
			}
			// ToString on a DBNull gives "", and Val of "" is 0, so missing amounts come out as 0.
			sheet.Cells[rowIndex, amountCol].Value = Conversion.Val(row["CashDonation"].ToString());
			// The non-cash part is the whole donation minus its cash part. With DonationAmt 5000
			// and CashDonation 2000, this cell holds 3000.
			sheet.Cells[rowIndex, amountCol + 1].Value = Conversion.Val(row["DonationAmt"].ToString()) - Conversion.Val(row["CashDonation"].ToString());
			// The total is read back from the two cells just written, so it equals DonationAmt
			// (2000 + 3000 = 5000 in the example above).
			sheet.Cells[rowIndex, amountCol + 2].Value = Conversion.Val(sheet.Cells[rowIndex, amountCol].Value) + Conversion.Val(sheet.Cells[rowIndex, amountCol + 1].Value);
			// The deductible amount is taken as stored in the record and is not derived from the
			// other columns.
			sheet.Cells[rowIndex, amountCol + 3].Value = Conversion.Val(row["DonationDeductibleAmt"].ToString());
			// Transaction reference and IFSC are copied as text. A DBNull shows as an empty cell.
			sheet.Cells[rowIndex, amountCol + 4].Text = row["TransactionRefr"].ToString();
			sheet.Cells[rowIndex, amountCol + 5].Text = row["IFSCCode"].ToString();
		}
        /// <summary>
        /// Prepares text for a single-quoted SQL literal. It returns "" for null, doubles each
        /// backslash, and doubles each single quote.
        /// </summary>
        private static string SqlText(string value)
        {
            if (value == null)
            {
                return string.Empty;
            }
            // Backslashes are doubled first, so the quotes added next are not doubled again.
            // O'Neil becomes O''Neil, and a\b becomes a\\b.
            return value.Replace("\\", "\\\\").Replace("'", "''");
        }

		/// <summary>
		/// Makes sprPTI the grid that TPITRMod1.activeSpread points to as soon as the pointer moves
		/// over it, even before any click.
		/// </summary>
		private void sprPTI_MouseMove(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprPTI;
		}

        /// <summary>
        /// Edits to the acknowledgement number run txtITRUAck_TextChanged, which copies it into
        /// txtReceiptNo.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAck
        {
            get { return _txtITRUAck; }
            set
            {
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged -= txtITRUAck_TextChanged;
                }

                _txtITRUAck = value;
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }

        /// <summary>
        /// Edits to the additional tax run txtITRUAddiTaxLia_TextChanged, which recomputes the net
        /// amount payable.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
        {
            get { return _txtITRUAddiTaxLia; }
            set
            {
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged -= txtITRUAddiTaxLia_TextChanged;
                }

                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged += txtITRUAddiTaxLia_TextChanged;
                }
            }
        }

        /// <summary>
        /// This box, txtITRU234F and txtITRUAggTaxLiaRefundIssue all run the same additional-tax
        /// calculation.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get { return _txtITRUAggTaxLiaRefundNotIssue; }
            set
            {
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        /// <summary>
        /// The net amount payable has no handler of its own, so callers must start the tax-due
        /// update themselves after writing it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUNetAmtPayable
        {
            get { return _txtITRUNetAmtPayable; }
            set { _txtITRUNetAmtPayable = value; }
        }

        /// <summary>
        /// Edits to the 140B amount recompute tax due through txtITRUTax140B_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUTax140B
        {
            get { return _txtITRUTax140B; }
            set
            {
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged -= txtITRUTax140B_TextChanged;
                }

                _txtITRUTax140B = value;
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged += txtITRUTax140B_TextChanged;
                }
            }
        }

        /// <summary>
        /// These last three boxes only hold results or text. Nothing recalculates when they change.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUTaxDue
        {
            get { return _txtITRUTaxDue; }
            set { _txtITRUTaxDue = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUTotIncPartBTI
        {
            get { return _txtITRUTotIncPartBTI; }
            set { _txtITRUTotIncPartBTI = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUtotInconLastValidRet
        {
            get { return _txtITRUtotInconLastValidRet; }
            set { _txtITRUtotInconLastValidRet = value; }
        }

        /// <summary>
        /// Backing fields for the updated-return properties above. Only the setters assign them,
        /// and that is how handler wiring stays in step with the box.
        /// </summary>
        private System.Windows.Forms.TextBox _txtITRUAck;

        private System.Windows.Forms.TextBox _txtITRUAddiTaxLia;

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private System.Windows.Forms.TextBox _txtITRUNetAmtPayable;

        private System.Windows.Forms.TextBox _txtITRUTax140B;

        private System.Windows.Forms.TextBox _txtITRUTaxDue;

        private System.Windows.Forms.TextBox _txtITRUTotIncPartBTI;

        private System.Windows.Forms.TextBox _txtITRUtotInconLastValidRet;


        /// <summary>
        /// Computes the additional tax as a share of the base tax, chosen by the selected index of
        /// cboITRUTaxReturn, then brings the net amount and the tax due up to date. It runs on
        /// edits to any of the three base boxes and on a change of combo selection.
        /// </summary>
        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            // Both outputs are zeroed first, so every path below starts from 0 even when no rate
            // applies.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            // Base = tax not refunded + tax refunded - the 234F amount. For example, 8000 + 2000 -
            // 1000 gives 9000.
            double baseTax = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            // A base of zero or less gives no additional tax, whatever the combo shows.
            if (baseTax > 0.0)
            {
                // Index 0 takes 25% of the base, 1 takes 50%, 2 takes 60% and 3 takes 70%. Any
                // other index, including -1 for no selection, gives 0.
                if(cboITRUTaxReturn.SelectedIndex == 0)
                {
                    // Math.Round rounds halves to the nearest even number. A base of 10002 gives
                    // 2500.5, which is stored as 2500. A base of 9000 gives 2250.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.25));
                }
                else if(cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.5));
                }
                else if(cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.6));
                }
                else if(cboITRUTaxReturn.SelectedIndex == 3)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.7));
                }
                else
                {
                    // An index beyond the four listed rates leaves the additional tax at 0.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(0);
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }
            // Setting Text raises TextChanged only when the text really changes, so both steps are
            // called directly to make sure the net amount and the tax due are refreshed every
            // time.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// Runs for both the acknowledgement box and mskITRUDate, so an edit to either copies both
        /// values into the receipt number and return date fields.
        /// </summary>
        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }

        /// <summary>
        /// Net = tax not refunded + tax refunded + additional tax, without taking off the 234F
        /// amount. For example, 8000 + 2000 + 2250 gives 12250.
        /// </summary>
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        /// <summary>
        /// Tax due = net amount payable - tax paid under 140B. Writing the net amount does not
        /// start this, so other code calls it after the net amount changes.
        /// </summary>
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(this.txtITRUNetAmtPayable.Text) - Conversion.Val(this.txtITRUTax140B.Text));
            // A negative result is set to 0. With a net of 12250 and 13000 paid, tax due shows 0,
            // not -750.
            if (Conversion.Val(this.txtITRUTaxDue.Text) < 0.0)
            {
                this.txtITRUTaxDue.Text = Conversions.ToString(0);
            }
        }


		/// <summary>
		/// Changing the selection runs cboITRUTaxReturn_SelectedIndexChanged, which recomputes the
		/// additional tax at the newly chosen rate.
		/// </summary>
		internal virtual ComboBox cboITRUTaxReturn
		{
			get
			{
				return _cboITRUTaxReturn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = cboITRUTaxReturn_SelectedIndexChanged;
				ComboBox comboBox = _cboITRUTaxReturn;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= value2;
				}
				_cboITRUTaxReturn = value;
				comboBox = _cboITRUTaxReturn;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += value2;
				}
			}
		}

        /// <summary>
        /// The date box shares txtITRUAck_TextChanged with the acknowledgement box, so editing the
        /// date also refreshes the copied values.
        /// </summary>
        internal virtual MaskedTextBox mskITRUDate
        {
            get { return _mskITRUDate; }
            set
            {
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.TextChanged -= txtITRUAck_TextChanged;
                }

                _mskITRUDate = value;
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }

        /// <summary>
        /// Edits to the 234F box change the base and rerun the whole additional-tax chain.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRU234F
        {
            get { return _txtITRU234F; }
            set
            {
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRU234F = value;
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        /// <summary>
        /// The refunded-tax box feeds both the base and the net amount, so it also reruns the
        /// chain.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
        {
            get { return _txtITRUAggTaxLiaRefundIssue; }
            set
            {
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        /// <summary>
        /// Backing fields for the combo and the three boxes that start the tax chain. The setters
        /// above keep the handlers in step with them.
        /// </summary>
        private ComboBox _cboITRUTaxReturn;

        private MaskedTextBox _mskITRUDate;

        private System.Windows.Forms.TextBox _txtITRU234F;

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundIssue;


        /// <summary>
        /// Reruns the additional-tax calculation with null arguments, which that handler never
        /// reads.
        /// </summary>
        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }
        /// <summary>
        /// Builds the Word preview through WordPopulation and logs any exception instead of letting
        /// it reach the caller.
        /// </summary>
        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            // Clears the Visual Basic Err state, so a leftover error from earlier code is not
            // reported together with this one.
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                this.WordPopulation();
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                // Records the exception in the Visual Basic Err state before it is logged, then
                // clears that state again at the end.
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }
		/// <summary>
		/// Creates the ITR-V through WordITRV_Preview once a PAN has been entered, showing the wait
		/// cursor while it runs.
		/// </summary>
		private void PicPrint_Click(object sender, EventArgs e)
		{
			// This is an ordinal, case-sensitive comparison against "". A PAN made only of spaces
			// passes the check.
			if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}
			Cursor = Cursors.WaitCursor;
			WordITRV_Preview();
			Cursor = Cursors.Default;
		}
        /// <summary>
        /// AdvanceNext is true when the user moves forward past the last cell. One row is added so
        /// that entry can carry on without leaving the grid.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAB_Sheet1.RowCount += 1;
            }
        }

	/// <summary>
	/// When column 0 of the active row holds "code - name", it is split on the hyphen, the trimmed
	/// code is left in column 0 and the trimmed name is placed in column 1. "A - B" gives "A" and
	/// "B".
	/// </summary>
	private void sprITR2SchFAB_KeyDown(object sender, KeyEventArgs e)
	{
		string text = "";
		if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			text = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
	}
        /// <summary>
        /// Splits the same way as KeyDown but writes the other way round. The first part goes to
        /// column 1 and the second part to column 0, so "A - B" gives column 0 "B" and column 1
        /// "A".
        /// </summary>
        private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Records this grid in TPITRMod1.activeSpread, a shared module field that other code reads
        /// to find the grid the user last clicked.
        /// </summary>
        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }

        /// <summary>
        /// Adds a row when the user advances past the end of sprITR2SchFAC.
        /// </summary>
        private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAC_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Splits a hyphenated column-0 value of the active row into code in column 0 and name in
        /// column 1, both trimmed.
        /// </summary>
        private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Writes the first part of a hyphenated column-0 value to column 1 and the second part to
        /// column 0 of the active row.
        /// </summary>
        private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Marks sprITR2SchFAC as the active spread in the shared module field.
        /// </summary>
        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        /// <summary>
        /// Adds a row to sprITR2SchFAD when the user advances past the last cell.
        /// </summary>
        private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAD_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Splits "code - name" in column 0 of the active row into columns 0 and 1, with only the
        /// first two pieces of the split used.
        /// </summary>
        private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Same split, written as first part to column 1 and second part to column 0.
        /// </summary>
        private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

		/// <summary>
		/// Marks sprITR2SchFAD as the active spread.
		/// </summary>
		private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAD;
		}


        /// <summary>
        /// Adds a row to sprITR2SchFAE when AdvanceNext is set.
        /// </summary>
        private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAE_Sheet1.RowCount += 1;

            }
        }
        /// <summary>
        /// Adds a row to sprITR2SchFAF when the user advances past the end.
        /// </summary>
        private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAF_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Splits a hyphenated column-0 value of the active row into trimmed code and name in
        /// columns 0 and 1.
        /// </summary>
        private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Writes the first part to column 1 and the second part to column 0 of the active row.
        /// </summary>
        private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Adds a row to sprITR2SchFAG when AdvanceNext is set.
        /// </summary>
        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;

            }
        }

	/// <summary>
	/// Adds up the tax-relief grid into four boxes: column 3 into txtTotTaxOnFSI, column 4 into
	/// txtTxReliefUS90A, and column 4 again into one of two section totals, picked by the text in
	/// column 5.
	/// </summary>
	public void sprITR2SchdTR_Change(object sender, ChangeEventArgs e)
	{
		// All four totals start again from 0 on each change, because the loop adds to whatever the
		// boxes hold.
		txtTotTaxOnFSI.Text = Conversions.ToString(0);
		txtTxReliefUS90A.Text = Conversions.ToString(0);
		txtTotIncDTAAppl.Text = Conversions.ToString(0);
		txtTotIncDTANotAppl.Text = Conversions.ToString(0);
		// Rows 0 to NonEmptyRowCount - 1 are summed. An empty grid gives -1, so the loop body
		// never runs and the totals stay 0.
		int lastRow = checked(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
		int row = 0;
		while (true)
		{
			if (row <= lastRow)
			{
				// AddObject adds the stored double to the cell's Value object. For example, 1000
				// in row 0 and 500 in row 1 make txtTotTaxOnFSI 1500.
				txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[row, 3].Value));
				txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[row, 4].Value));
				// Column 5 equal to "90" or "90A" adds the row's relief to txtTotIncDTAAppl, and
				// "91" adds it to txtTotIncDTANotAppl. Rows with 400 under "90" and 200 under "91"
				// give 400 and 200. Any other text adds to neither.
				if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "90", false) == 0 | (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "90A", false) == 0))
				{
					txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[row, 4].Value)));
				}
				else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "91", false) == 0)
				{
					txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[row, 4].Value)));
				}
				row = checked(row + 1);
				continue;
			}
			break;
		}
	}

	/// <summary>
	/// After a combo choice in column 0, text such as "A - B" is split into a trimmed code in
	/// column 0 and a name in column 1 of the edited row.
	/// </summary>
	private void sprITR2SchdTR_ComboCloseUp(object sender, EditorNotifyEventArgs e)
	{
		string text = "";
		if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
		{
			text = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
			sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
	}

	/// <summary>
	/// Applies the same code/name split to the active row on key down.
	/// </summary>
	private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
	{
		string text = "";
		if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
	}

	/// <summary>
	/// On key up, the first part of a hyphenated column-0 value goes to column 1 and the second
	/// part to column 0.
	/// </summary>
	private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
	{
		string text = "";
		if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
	}

	/// <summary>
	/// Marks sprITR2SchdTR as the active spread in the shared module field.
	/// </summary>
	private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprITR2SchdTR;
	}


		/// <summary>
		/// Adds a row to sprSchITR2FA2 when the user advances past its last cell.
		/// </summary>
		private void sprSchITR2FA2_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchITR2FA2_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// Splits a hyphenated combo choice in column 0 into code and name, then moves the active
		/// cell to column 2 of the same row, even when there was no hyphen.
		/// </summary>
		private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
			// Moving to column 2 takes the user past the two cells the combo choice has just
			// filled.
			sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
		}

        /// <summary>
        /// Grows sprSchITR2FA3 by one row on a forward advance from the last cell.
        /// </summary>
        private void sprSchITR2FA3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                //' New Row added in the Grid
                sprSchITR2FA3_Sheet1.RowCount += 1;
            }
        }

		/// <summary>
		/// Splits the chosen "code - name" in column 0 into columns 0 and 1, then activates column
		/// 2 of that row.
		/// </summary>
		private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
			sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
		}

        /// <summary>
        /// Grows sprSchITR2FA4 by one row on a forward advance from the last cell.
        /// </summary>
        private void sprSchITR2FA4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                //' New Row added in the Grid
                sprSchITR2FA4_Sheet1.RowCount += 1;
            }
        }

		/// <summary>
		/// Same combo split for sprSchITR2FA4, ending with column 2 of the edited row active.
		/// </summary>
		private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
			sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
		}

        /// <summary>
        /// Returns early unless the advance is forward, and otherwise adds one row. The checked
        /// block throws on int overflow of RowCount.
        /// </summary>
        private void sprSchITR2FAA_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprSchITR2FAA_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        /// <summary>
        /// Splits the combo choice in column 0 into code and name, then activates column 2 of that
        /// row.
        /// </summary>
        private void sprSchITR2FAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Splits a hyphenated column-0 value of the active row into code in column 0 and name in
        /// column 1.
        /// </summary>
        private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Writes the first part to column 1 and the second part to column 0 of the active row.
        /// </summary>
        private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Marks sprSchITR2FAA as the active spread.
        /// </summary>
        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

	/// <summary>
	/// Works on sprITR2SchFAB_Sheet1: splits the chosen value into code and name, then activates
	/// column 2 of the edited row.
	/// </summary>
	private void sprSchITR2FAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
	{
		string text = "";
		if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
		{
			text = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
			sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
		sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
	}

        /// <summary>
        /// Same combo split on sprITR2SchFAC_Sheet1, ending in column 2.
        /// </summary>
        private void sprSchITR2FAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Same combo split on sprITR2SchFAD_Sheet1, ending in column 2.
        /// </summary>
        private void sprSchITR2FAD_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Same combo split on sprITR2SchFAF_Sheet1, ending in column 2.
        /// </summary>
        private void sprSchITR2FAF_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Works out the subtotal rows of column 6 in the trading sheet, in an order where each
        /// line reads totals that earlier lines have just written. It then feeds the result into
        /// row 0 of the P&amp;L sheet and recomputes that sheet.
        /// </summary>
        private void sprTrading_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Row 5 = rows 2 + 3 + 4. For example, 100 + 50 + 0 gives 150.
            sprTrading_Sheet1.Cells[5, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));

            // Row 16 adds up the eight rows 8 to 15.
            sprTrading_Sheet1.Cells[16, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            // Row 17 = row 5 + row 6 + row 16. It has to come after both of those rows are worked
            // out.
            sprTrading_Sheet1.Cells[17, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));

            // Row 19 = row 17 + row 18.
            sprTrading_Sheet1.Cells[19, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));

            // Row 26 = rows 23 + 24 + 25.
            sprTrading_Sheet1.Cells[26, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));

            // Row 39 adds up the eleven rows 28 to 38.
            sprTrading_Sheet1.Cells[39, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            // Row 41 = row 19 minus rows 20, 21, 26, 39 and 40. With row 19 at 1000, row 21 at
            // 600, row 26 at 100 and the others at 0, the result is 300.
            sprTrading_Sheet1.Cells[41, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            // The P&L opening cell gets row 41 plus row 43, so a row-43 value of 50 makes it 350
            // in the example above.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value);
            // Called directly because writing Value in code is not the same as a user edit, and
            // the P&L totals have to follow the new opening figure.
            sprPLAccount_Change(null, null);
        }

		/// <summary>
		/// Dividend income = dividends other than 22e + 22e dividends, read with Val so blank boxes
		/// count as 0.
		/// </summary>
		private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
		{
			txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
		}

        /// <summary>
        /// Adds up the five 562x boxes into txtTot562x, treating blanks as 0.
        /// </summary>
        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
        {
            txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
        }

        /// <summary>
        /// Interest income = savings + term deposit + tax refund + other interest + the passthrough
        /// box, with blanks as 0.
        /// </summary>
        private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
        {
            txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text));
        }

	/// <summary>
	/// Fills the manufacturing, trading and P&amp;L sheets. It first adds up the per-business
	/// presumptive figures from BookAccountDetails, then, when FinPLFirm has rows for the year,
	/// writes the FinPLFirm sums and adds its presumptive amounts onto the earlier totals. It
	/// always ends by recomputing the three sheets, except in the early return after an empty
	/// aggregate result.
	/// </summary>
	private void FillSchedulePL()
	{
		// The value 6 in this variable is used as the column index in every Cells[r, row] call
		// below, so all values go into column 6.
		short row = 6;
		// The rows the loop adds into are zeroed first. Without this, loading the form twice would
		// double every per-business total.
		sprPLAccount_Sheet1.Cells[109, row].Value = 0;
		sprPLAccount_Sheet1.Cells[110, row].Value = 0;
		sprPLAccount_Sheet1.Cells[111, row].Value = 0;
		sprPLAccount_Sheet1.Cells[112, row].Value = 0;
		sprPLAccount_Sheet1.Cells[114, row].Value = 0;
		sprPLAccount_Sheet1.Cells[115, row].Value = 0;
		sprPLAccount_Sheet1.Cells[116, row].Value = 0;
		sprPLAccount_Sheet1.Cells[118, row].Value = 0;
		sprPLAccount_Sheet1.Cells[119, row].Value = 0;
		sprPLAccount_Sheet1.Cells[120, row].Value = 0;
		sprPLAccount_Sheet1.Cells[121, row].Value = 0;
		sprPLAccount_Sheet1.Cells[122, row].Value = 0;
		sprPLAccount_Sheet1.Cells[123, row].Value = 0;
		sprPLAccount_Sheet1.Cells[125, row].Value = 0;
		sprPLAccount_Sheet1.Cells[126, row].Value = 0;
		sprPLAccount_Sheet1.Cells[127, row].Value = 0;
		sprPLAccount_Sheet1.Cells[128, row].Value = 0;
		sprPLAccount_Sheet1.Cells[129, row].Value = 0;
		sprPLAccount_Sheet1.Cells[130, row].Value = 0;
		sprPLAccount_Sheet1.Cells[132, row].Value = 0;
		sprPLAccount_Sheet1.Cells[133, row].Value = 0;
		sprPLAccount_Sheet1.Cells[134, row].Value = 0;
		sprPLAccount_Sheet1.Cells[135, row].Value = 0;
		sprPLAccount_Sheet1.Cells[136, row].Value = 0;
		sprPLAccount_Sheet1.Cells[137, row].Value = 0;
		sprPLAccount_Sheet1.Cells[140, row].Value = 0;
		sprPLAccount_Sheet1.Cells[141, row].Value = 0;
		sprPLAccount_Sheet1.Cells[142, row].Value = 0;
		// Inside this block, the casts to short throw OverflowException when a row count or count
		// value does not fit in a short, for example more than 32768 business rows.
		checked
		{
			// Joins each book-account row to its business row on assessee, year and business
			// serial number, so every result row carries the business kind and audit section.
			TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" + TPITRMod1.strAY + "' and A.AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " ";
			DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
			// The last index is Rows.Count - 1. With no rows it is -1, and the loop does not run.
			short lastRow = (short)(dataTable.Rows.Count - 1);
			for (short i = 0; i <= lastRow; i = (short)unchecked((short)(i + 1)))
			{
				// The business name is upper-cased before it is compared, so "44ad details"
				// matches the 44AD branch too.
				string business = Strings.UCase(dataTable.Rows[i]["Business"].ToString());
				if (Operators.CompareString(business, "44AD DETAILS", TextCompare: false) == 0)
				{
					// For 44AD rows, rows 109 and 110 build up the account and cash receipts over
					// all 44AD businesses.
					sprPLAccount_Sheet1.Cells[109, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, row].Value) + Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString());
					sprPLAccount_Sheet1.Cells[110, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, row].Value) + Conversion.Val(dataTable.Rows[i]["CashRecp44AD"].ToString());
					// The larger of TotalTurnOver and GrossReceipts is used, minus the two
					// receipts above. For example, 1000000 against 900000, minus 600000 and
					// 100000, gives 300000 for row 111.
					if (Conversion.Val(dataTable.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()))
					{
						sprPLAccount_Sheet1.Cells[111, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashRecp44AD"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[111, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, row].Value) + Conversion.Val(dataTable.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashRecp44AD"].ToString());
					}
					// Row 114 adds the larger of Account6per and GTO6PerAbove. When they are
					// equal, GTO6PerAbove is added, which is the same amount.
					if (Conversion.Val(dataTable.Rows[i]["Account6per"].ToString()) > Conversion.Val(dataTable.Rows[i]["GTO6PerAbove"].ToString()))
					{
						sprPLAccount_Sheet1.Cells[114, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, row].Value) + Conversion.Val(dataTable.Rows[i]["Account6per"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[114, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, row].Value) + Conversion.Val(dataTable.Rows[i]["GTO6PerAbove"].ToString());
					}
					// Row 115 adds the larger of DeemedProfit and GTO8PerAbove.
					if (Conversion.Val(dataTable.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dataTable.Rows[i]["GTO8PerAbove"].ToString()))
					{
						sprPLAccount_Sheet1.Cells[115, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, row].Value) + Conversion.Val(dataTable.Rows[i]["DeemedProfit"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[115, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, row].Value) + Conversion.Val(dataTable.Rows[i]["GTO8PerAbove"].ToString());
					}
				}
				else if (Operators.CompareString(business, "44ADA DETAILS", TextCompare: false) == 0)
				{
					// 44ADA rows add up into rows 118 to 122 in the same way, using CashRecp44ADA
					// for the cash column.
					sprPLAccount_Sheet1.Cells[118, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[118, row].Value) + Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString());
					sprPLAccount_Sheet1.Cells[119, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[119, row].Value) + Conversion.Val(dataTable.Rows[i]["CashRecp44ADA"].ToString());
					// The other-receipts row 120 takes the larger of turnover and gross receipts,
					// less account and cash receipts, as in the 44AD branch.
					if (Conversion.Val(dataTable.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()))
					{
						sprPLAccount_Sheet1.Cells[120, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashRecp44ADA"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[120, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, row].Value) + Conversion.Val(dataTable.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashRecp44ADA"].ToString());
					}
					// Row 122 adds the larger of DeemedProfit and NetProfit44AD.
					if (Conversion.Val(dataTable.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dataTable.Rows[i]["NetProfit44AD"].ToString()))
					{
						sprPLAccount_Sheet1.Cells[122, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, row].Value) + Conversion.Val(dataTable.Rows[i]["Deemedprofit"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[122, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, row].Value) + Conversion.Val(dataTable.Rows[i]["NetProfit44AD"].ToString());
					}
				}
				else if (Operators.CompareString(business, "44AE DETAILS", TextCompare: false) != 0)
				{
					// A business that is neither 44AD, 44ADA nor 44AE is routed by its audit
					// section text. 44AE rows add nothing here.
					string auditSection = dataTable.Rows[i]["AuditSection"].ToString();
					// The exact text "Business not u/s 44AD" fills rows 126 to 129: receipts by
					// account payee, other receipts (gross minus account payee), gross profit and
					// expenses.
					if (Operators.CompareString(auditSection, "Business not u/s 44AD", TextCompare: false) == 0)
					{
						sprPLAccount_Sheet1.Cells[126, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[126, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceiptsacPayee"].ToString());
						sprPLAccount_Sheet1.Cells[127, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[127, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dataTable.Rows[i]["GrossReceiptsacPayee"].ToString());
						sprPLAccount_Sheet1.Cells[128, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[128, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossProfit"].ToString());
						sprPLAccount_Sheet1.Cells[129, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[129, row].Value) + Conversion.Val(dataTable.Rows[i]["Expences"].ToString());
					}
					else if (Operators.CompareString(auditSection, "Profession not u/s 44ADA", TextCompare: false) == 0)
					{
						// "Profession not u/s 44ADA" fills the same four figures in rows 133 to
						// 136. Any other audit section adds nothing.
						sprPLAccount_Sheet1.Cells[133, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[133, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceiptsacPayee"].ToString());
						sprPLAccount_Sheet1.Cells[134, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[134, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dataTable.Rows[i]["GrossReceiptsacPayee"].ToString());
						sprPLAccount_Sheet1.Cells[135, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[135, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossProfit"].ToString());
						sprPLAccount_Sheet1.Cells[136, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[136, row].Value) + Conversion.Val(dataTable.Rows[i]["Expences"].ToString());
					}
				}
			}
			// Checks whether any FinPLFirm rows exist for the assessee and financial year before
			// reading their sums.
			TPITRMod1.strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "'";
			// With no FinPLFirm rows, only the per-business totals stay loaded. The three sheets
			// are recomputed and the method returns.
			if ((short)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())) <= 0)
			{
				sprManu_Ac_Ind_Change(null, null);
				sprTrading_Change(null, null);
				sprPLAccount_Change(null, null);
				return;
			}
			// A single aggregate row adds up every FinPLFirm column for the year over all
			// businesses. A column whose values are all NULL comes back as DBNull.
			TPITRMod1.strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, SUM(UnionExciseDuty) AS UnionExciseDuty, SUM(ServiceTax) AS ServiceTax,SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, SUM(RentOI) AS RentOI, SUM(CommissionOI) AS CommissionOI, SUM(DividendOI) AS DividendOI, SUM(InterestOI)  AS InterestOI,SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome, SUM(RawMaterialCS) AS RawMaterialCS,SUM(WorkInProgressCS) AS WorkInProgressCS, SUM(FinishedGoodsCS) AS FinishedGoodsCS, SUM(RawMaterialOS) AS RawMaterialOS, SUM(WorkInProgressOS) AS WorkInProgressOS, SUM(FinishedGoodsOS) AS FinishedGoodsOS,SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SplAdditionalDuty) AS SplAdditionalDuty,SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, SUM(ServiceTaxDT) AS ServiceTaxDT, SUM(VatSalesTaxDT) AS VatSalesTaxDT, SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, SUM(Freight) AS Freight,SUM(ConsumptionToStores) AS ConsumptionToStores, SUM(PowerAndFuels) AS PowerAndFuels, SUM(Rent) AS Rent, SUM(RepairToBuilding) AS RepairToBuilding, SUM(RepairToMachinery) AS RepairToMachinery,SUM(SalariesAndWages) AS SalariesAndWages, SUM(Bonus) AS Bonus, SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, SUM(LeaveEncashment)  AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContSupernnuationFund) AS ContSupernnuationFund, SUM(ContProvidentFund) AS ContProvidentFund, SUM(ContGratuityFund) AS ContGratuityFund,SUM(ContOtherFund) AS ContOtherFund, SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LifeInsurance) AS LifeInsurance, SUM(KeymanInsurance) AS KeymanInsurance, SUM(OtherInsurance) AS OtherInsurance, SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference, SUM(SalesPromotion) AS SalesPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionForeignComp) AS CommissionForeignComp,SUM(CommissionOther) AS CommissionOther, SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, SUM(RoyaltyOther) AS RoyaltyOther, SUM(ConsultForeignComp) AS ConsultForeignComp, SUM(ConsultOther)  AS ConsultOther,SUM(HotelLodging) AS HotelLodging, SUM(TravellingExpense) AS TravellingExpense, SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, SUM(ConveyanceExpense)  AS ConveyanceExpense, SUM(TelephoneExpense) AS TelephoneExpense, SUM(GuestHouseExpense) AS GuestHouseExpense, SUM(ClubExpense) AS ClubExpense, SUM(FestivalExpense) AS FestivalExpense,SUM(Scholarship) AS Scholarship, SUM(Gift) AS Gift, SUM(Donation) AS Donation, SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, SUM(ServiceTaxGT) AS ServiceTaxGT, SUM(VatSalesGT) AS VatSalesGT,SUM(CessGT) AS CessGT, SUM(AnyOtherCessGT) AS AnyOtherCessGT, SUM(AuditFee) AS AuditFee, SUM(OtherExpenses) AS OtherExpenses, SUM(BadDebts) AS BadDebts, SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore,SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, SUM(OtherProvision) AS OtherProvision, SUM(InterestForeignComp) AS InterestForeignComp,SUM(InterstOthers) AS InterstOthers, SUM(Depreciation) AS Depreciation, SUM(CurrentTaxProvision) AS CurrentTaxProvision, SUM(DeferredTaxProvision) AS DeferredTaxProvision,SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, SUM(ReservedAndSurplus) AS ReservedAndSurplus, SUM(SalaryRenumeration) AS SalaryRenumeration,SUM(InterestAmountInindia) AS InterestAmountInindia , SUM(InterestOthersInIndia) AS InterestOthersInIndia,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc, SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossExpenses) AS GrossExpenses,sum(GrossProfit) as GrossProfit, SUM(NetProfit) AS NetProfit,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid,sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,sum(GrossProfession) as GrossProfession, sum(ExpencesPYProfession) as ExpencesPYProfession,sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,sum(PL_44AD_acgr) as PL_44AD_acgr,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA_acgr) as PL_44ADA_acgr,sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44ADA_othgr) as PL_44ADA_othgr,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome FROM FinPLFirm WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " AND FY='" + TPITRMod1.strFY + "'";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// If the aggregate query returns no row, the method leaves without recomputing the
			// sheets.
			if (dataTable.Rows.Count <= 0)
			{
				return;
			}
			// Opening and closing stocks, purchases, wages and factory costs go into the
			// manufacturing sheet's column 6 rows.
			sprManuAc_Sheet1.Cells[1, row].Value = Conversion.Val(dataTable.Rows[0]["RawMaterialOS"].ToString());
			sprManuAc_Sheet1.Cells[2, row].Value = Conversion.Val(dataTable.Rows[0]["WorkInProgressOS"].ToString());
			sprManuAc_Sheet1.Cells[4, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Purchase"].ToString());
			sprManuAc_Sheet1.Cells[5, row].Value = Conversion.Val(dataTable.Rows[0]["manu_DirectWages"].ToString());
			sprManuAc_Sheet1.Cells[7, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Carriageinward"].ToString());
			sprManuAc_Sheet1.Cells[8, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Power"].ToString());
			sprManuAc_Sheet1.Cells[9, row].Value = Conversion.Val(dataTable.Rows[0]["manu_OtherDirect"].ToString());
			sprManuAc_Sheet1.Cells[12, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Indirectwages"].ToString());
			sprManuAc_Sheet1.Cells[13, row].Value = Conversion.Val(dataTable.Rows[0]["manu_FactoryRent"].ToString());
			sprManuAc_Sheet1.Cells[14, row].Value = Conversion.Val(dataTable.Rows[0]["manu_FactoryInsu"].ToString());
			sprManuAc_Sheet1.Cells[15, row].Value = Conversion.Val(dataTable.Rows[0]["manu_FactoryFuel"].ToString());
			sprManuAc_Sheet1.Cells[16, row].Value = Conversion.Val(dataTable.Rows[0]["manu_FactoryGen"].ToString());
			sprManuAc_Sheet1.Cells[17, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Depreciation"].ToString());
			sprManuAc_Sheet1.Cells[21, row].Value = Conversion.Val(dataTable.Rows[0]["RawMaterialCS"].ToString());
			sprManuAc_Sheet1.Cells[22, row].Value = Conversion.Val(dataTable.Rows[0]["WorkInProgressCS"].ToString());
			// Sales of goods, services and other operating revenue go into trading rows 2 to 4.
			// These are the rows that sprTrading_Change adds up into row 5.
			sprTrading_Sheet1.Cells[2, row].Value = Conversion.Val(dataTable.Rows[0]["SaleOfGoods"].ToString());
			sprTrading_Sheet1.Cells[3, row].Value = Conversion.Val(dataTable.Rows[0]["SaleOfService"].ToString());
			sprTrading_Sheet1.Cells[4, row].Value = Conversion.Val(dataTable.Rows[0]["OtherOperatingRevenue"].ToString());
			// The detail table is emptied first, so it only holds breakdown rows for the current
			// load.
			dtPL_TR_OOR.Clear();
			// The breakdown of other operating revenue is loaded only when its sum is non-zero.
			if (Conversion.Val(dataTable.Rows[0]["OtherOperatingRevenue"].ToString()) != 0.0)
			{
				// Only FinAmountDetails rows for this header, and for business names that have a
				// FinPLFirm row this year, are taken.
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					// Sets the form's shared field i to 0. The loop itself counts with the field
					// intM.
					i = 0;
					short lastDetail = (short)(dt1.Rows.Count - 1);
					// intM is a form field, not a local, so it keeps its last value after the loop
					// ends.
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_TR_OOR.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						// The detail's Description is the Tag of the label cell in column 5 of the
						// matching sheet row. Col1 and Col2 carry the breakdown's text and amount,
						// and ITRType is always "ITR-5".
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 5].Tag);
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						detailRow["ITRType"] = "ITR-5";
						dtPL_TR_OOR.Rows.Add(detailRow);
					}
				}
			}
			// Gross professional receipts go into trading row 6, and the duties and GST on sales
			// into rows 8 to 15.
			sprTrading_Sheet1.Cells[6, row].Value = Conversion.Val(dataTable.Rows[0]["GrossProfession"].ToString());
			sprTrading_Sheet1.Cells[8, row].Value = Conversion.Val(dataTable.Rows[0]["UnionExciseDuty"].ToString());
			sprTrading_Sheet1.Cells[9, row].Value = Conversion.Val(dataTable.Rows[0]["ServiceTax"].ToString());
			sprTrading_Sheet1.Cells[10, row].Value = Conversion.Val(dataTable.Rows[0]["VATSalesTax"].ToString());
			sprTrading_Sheet1.Cells[11, row].Value = Conversion.Val(dataTable.Rows[0]["CGST"].ToString());
			sprTrading_Sheet1.Cells[12, row].Value = Conversion.Val(dataTable.Rows[0]["SGST"].ToString());
			sprTrading_Sheet1.Cells[13, row].Value = Conversion.Val(dataTable.Rows[0]["IGST"].ToString());
			sprTrading_Sheet1.Cells[14, row].Value = Conversion.Val(dataTable.Rows[0]["UGST"].ToString());
			sprTrading_Sheet1.Cells[15, row].Value = Conversion.Val(dataTable.Rows[0]["AnyOtherTax"].ToString());
			sprTrading_Sheet1.Cells[18, row].Value = Conversion.Val(dataTable.Rows[0]["FinishedGoodsCS"].ToString());
			sprTrading_Sheet1.Cells[20, row].Value = Conversion.Val(dataTable.Rows[0]["FinishedGoodsOS"].ToString());
			sprTrading_Sheet1.Cells[21, row].Value = Conversion.Val(dataTable.Rows[0]["Purchases"].ToString());
			sprTrading_Sheet1.Cells[23, row].Value = Conversion.Val(dataTable.Rows[0]["tra_Carriageinward"].ToString());
			sprTrading_Sheet1.Cells[24, row].Value = Conversion.Val(dataTable.Rows[0]["tra_power"].ToString());
			sprTrading_Sheet1.Cells[25, row].Value = Conversion.Val(dataTable.Rows[0]["tra_otherExpe"].ToString());
			// Emptied before loading, for the same reason as the other-operating-revenue
			// breakdown.
			dtPL_TR_ODE.Clear();
			// The other direct expenses breakdown is loaded only when tra_otherExpe adds up to a
			// non-zero amount.
			if (Conversion.Val(dataTable.Rows[0]["tra_otherExpe"].ToString()) != 0.0)
			{
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					i = 0;
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_TR_ODE.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 5].Tag);
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						detailRow["ITRType"] = "ITR-5";
						dtPL_TR_ODE.Rows.Add(detailRow);
					}
				}
			}
			sprTrading_Sheet1.Cells[28, row].Value = Conversion.Val(dataTable.Rows[0]["CustomDuty"].ToString());
			sprTrading_Sheet1.Cells[29, row].Value = Conversion.Val(dataTable.Rows[0]["CounterVailingDuty"].ToString());
			sprTrading_Sheet1.Cells[30, row].Value = Conversion.Val(dataTable.Rows[0]["SplAdditionalDuty"].ToString());
			sprTrading_Sheet1.Cells[31, row].Value = Conversion.Val(dataTable.Rows[0]["UnionExciseDutyDT"].ToString());
			sprTrading_Sheet1.Cells[32, row].Value = Conversion.Val(dataTable.Rows[0]["ServiceTaxDT"].ToString());
			sprTrading_Sheet1.Cells[33, row].Value = Conversion.Val(dataTable.Rows[0]["VatSalesTaxDT"].ToString());
			sprTrading_Sheet1.Cells[34, row].Value = Conversion.Val(dataTable.Rows[0]["CGSTOnPurchase"].ToString());
			sprTrading_Sheet1.Cells[35, row].Value = Conversion.Val(dataTable.Rows[0]["SGSTOnPurchase"].ToString());
			sprTrading_Sheet1.Cells[36, row].Value = Conversion.Val(dataTable.Rows[0]["IGSTOnPurchase"].ToString());
			sprTrading_Sheet1.Cells[37, row].Value = Conversion.Val(dataTable.Rows[0]["UGSTOnPurchase"].ToString());
			sprTrading_Sheet1.Cells[38, row].Value = Conversion.Val(dataTable.Rows[0]["AnyOtherTaxDT"].ToString());
			// Intraday turnover goes into row 42 and intraday income into row 43.
			// sprTrading_Change adds row 43 into the P&L opening figure.
			sprTrading_Sheet1.Cells[42, row].Value = Conversion.Val(dataTable.Rows[0]["IntraDayTurnover"].ToString());
			sprTrading_Sheet1.Cells[43, row].Value = Conversion.Val(dataTable.Rows[0]["IntraDayIncome"].ToString());
			// The P&L income rows are written through Text, as the number Val gives, so a DBNull
			// sum shows as 0.
			sprPLAccount_Sheet1.Cells[2, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RentOI"].ToString()));
			sprPLAccount_Sheet1.Cells[3, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CommissionOI"].ToString()));
			sprPLAccount_Sheet1.Cells[4, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["DividendOI"].ToString()));
			sprPLAccount_Sheet1.Cells[5, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["InterestOI"].ToString()));
			sprPLAccount_Sheet1.Cells[6, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnFixdAssetOI"].ToString()));
			sprPLAccount_Sheet1.Cells[7, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnSaleOfInvestmentOI"].ToString()));
			sprPLAccount_Sheet1.Cells[8, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnSaleOfOtherInvestmentOI"].ToString()));
			sprPLAccount_Sheet1.Cells[9, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnCurrFluctationOI"].ToString()));
			sprPLAccount_Sheet1.Cells[10, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Inv_FMV"].ToString()));
			sprPLAccount_Sheet1.Cells[11, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnAgriIncome"].ToString()));
			sprPLAccount_Sheet1.Cells[12, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnAnyOtherIncome"].ToString()));
			// Empties the any-other-income breakdown before it is reloaded.
			dtPL_AOI.Clear();
			// This test is on text. A DBNull sum gives "" and skips the breakdown, but a sum of 0
			// still loads it.
			if (Operators.CompareString(dataTable.Rows[0]["ProfitOnAnyOtherIncome"].ToString(), "", TextCompare: false) != 0)
			{
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					i = 0;
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_AOI.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						detailRow["ITRType"] = "ITR-5";
						dtPL_AOI.Rows.Add(detailRow);
					}
				}
			}
			sprPLAccount_Sheet1.Cells[15, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Freight"].ToString()));
			sprPLAccount_Sheet1.Cells[16, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ConsumptionToStores"].ToString()));
			sprPLAccount_Sheet1.Cells[17, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["PowerAndFuels"].ToString()));
			sprPLAccount_Sheet1.Cells[18, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Rent"].ToString()));
			sprPLAccount_Sheet1.Cells[19, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RepairToBuilding"].ToString()));
			sprPLAccount_Sheet1.Cells[20, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RepairToMachinery"].ToString()));
			sprPLAccount_Sheet1.Cells[22, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["SalariesAndWages"].ToString()));
			sprPLAccount_Sheet1.Cells[23, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Bonus"].ToString()));
			sprPLAccount_Sheet1.Cells[24, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ReimbursementOfMedicalExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[25, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["LeaveEncashment"].ToString()));
			sprPLAccount_Sheet1.Cells[26, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["LeaveTravelBenefit"].ToString()));
			sprPLAccount_Sheet1.Cells[27, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ContSupernnuationFund"].ToString()));
			sprPLAccount_Sheet1.Cells[28, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ContProvidentFund"].ToString()));
			sprPLAccount_Sheet1.Cells[29, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ContGratuityFund"].ToString()));
			sprPLAccount_Sheet1.Cells[30, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ContOtherFund"].ToString()));
			sprPLAccount_Sheet1.Cells[31, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["AnyOtherBenefitToEmp"].ToString()));
			// Row 34 receives the raw summed text of the compensation field, and row 33 is set to
			// "Yes" or "No" from it.
			sprPLAccount_Sheet1.Cells[34, row].Text = dataTable.Rows[0]["WhetherCompesionatAmtPaid"].ToString();
			// A sum above 0 means "Yes". Zero, a negative sum or DBNull (Val of "" is 0) means
			// "No".
			if (Conversion.Val(dataTable.Rows[0]["WhetherCompesionatAmtPaid"].ToString()) > 0.0)
			{
				sprPLAccount_Sheet1.Cells[33, row].Text = "Yes";
			}
			else
			{
				sprPLAccount_Sheet1.Cells[33, row].Text = "No";
			}
			sprPLAccount_Sheet1.Cells[36, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["MedicalInsurance"].ToString()));
			sprPLAccount_Sheet1.Cells[37, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["LifeInsurance"].ToString()));
			sprPLAccount_Sheet1.Cells[38, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["KeymanInsurance"].ToString()));
			sprPLAccount_Sheet1.Cells[39, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["OtherInsurance"].ToString()));
			sprPLAccount_Sheet1.Cells[41, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["WorkMenStaffExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[42, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Entertainment"].ToString()));
			sprPLAccount_Sheet1.Cells[43, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Hospitality"].ToString()));
			sprPLAccount_Sheet1.Cells[44, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Conference"].ToString()));
			sprPLAccount_Sheet1.Cells[45, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["SalesPromotion"].ToString()));
			sprPLAccount_Sheet1.Cells[46, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Advertisement"].ToString()));
			sprPLAccount_Sheet1.Cells[48, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CommissionForeignComp"].ToString()));
			sprPLAccount_Sheet1.Cells[49, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CommissionOther"].ToString()));
			sprPLAccount_Sheet1.Cells[52, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RoyaltyForeignComp"].ToString()));
			sprPLAccount_Sheet1.Cells[53, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RoyaltyOther"].ToString()));
			sprPLAccount_Sheet1.Cells[56, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ConsultForeignComp"].ToString()));
			sprPLAccount_Sheet1.Cells[57, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ConsultOther"].ToString()));
			sprPLAccount_Sheet1.Cells[59, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["HotelLodging"].ToString()));
			sprPLAccount_Sheet1.Cells[60, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["TravellingExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[61, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ForeignTravellingExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[62, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ConveyanceExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[63, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["TelephoneExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[64, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["GuestHouseExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[65, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ClubExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[66, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["FestivalExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[67, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Scholarship"].ToString()));
			sprPLAccount_Sheet1.Cells[68, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Gift"].ToString()));
			sprPLAccount_Sheet1.Cells[69, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Donation"].ToString()));
			sprPLAccount_Sheet1.Cells[71, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["UnionExciseDutyGT"].ToString()));
			sprPLAccount_Sheet1.Cells[72, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ServiceTaxGT"].ToString()));
			sprPLAccount_Sheet1.Cells[73, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["VatSalesGT"].ToString()));
			sprPLAccount_Sheet1.Cells[74, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CessGT"].ToString()));
			sprPLAccount_Sheet1.Cells[75, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CGSTPaid"].ToString()));
			sprPLAccount_Sheet1.Cells[76, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["SGSTPaid"].ToString()));
			sprPLAccount_Sheet1.Cells[77, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["IGSTPaid"].ToString()));
			sprPLAccount_Sheet1.Cells[78, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["UGSTPaid"].ToString()));
			sprPLAccount_Sheet1.Cells[79, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["AnyOtherCessGT"].ToString()));
			sprPLAccount_Sheet1.Cells[81, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["AuditFee"].ToString()));
			sprPLAccount_Sheet1.Cells[82, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["SalaryRenumeration"].ToString()));
			// Empties the other-expenses breakdown before it is reloaded.
			dtPL_OthEx.Clear();
			// The breakdown loads whenever the OtherExpenses sum is not DBNull, even when that sum
			// is 0.
			if (Operators.CompareString(dataTable.Rows[0]["OtherExpenses"].ToString(), "", TextCompare: false) != 0)
			{
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					i = 0;
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_OthEx.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 5].Tag);
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						detailRow["ITRType"] = "ITR-5";
						dtPL_OthEx.Rows.Add(detailRow);
					}
				}
			}
			// The sheet row is written after the breakdown has been collected. Its label Tag was
			// already read for the Description.
			sprPLAccount_Sheet1.Cells[83, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["OtherExpenses"].ToString()));
			// Empties the bad-debts breakdown before it is reloaded.
			dtPL_BadD.Clear();
			// Loaded whenever the BadDebts sum is not DBNull.
			if (Operators.CompareString(dataTable.Rows[0]["BadDebts"].ToString(), "", TextCompare: false) != 0)
			{
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					i = 0;
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_BadD.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 5].Tag);
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						detailRow["ITRType"] = "ITR-5";
						dtPL_BadD.Rows.Add(detailRow);
					}
				}
			}
			// Rows 84 and 85 get total bad debts and the larger-amount bad debts. Row 85 decides
			// whether the next breakdown is read.
			sprPLAccount_Sheet1.Cells[84, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["BadDebts"].ToString()));
			sprPLAccount_Sheet1.Cells[85, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["BadDebtOneLakhMore"].ToString()));
			dtPL_OthBadD.Clear();
			// The larger bad-debt detail is read only when cell 85 now holds a non-zero number.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[85, row].Value)) != 0.0)
			{
				// These rows come from IT_TablePrint, keyed by the PLBaddbts description, with
				// strFY compared against the AY column.
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strFY + "' and Description='PLBaddbts'";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_OthBadD.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[85, 5].Tag);
						// The stored columns are shifted as they are copied. Col2 to Col6 take
						// stored Col3 to Col7, Col7 takes the encoded Col8, Col8 and Col9 take
						// Col9 and Col10, and Col10 takes stored Col2.
						detailRow["Col1"] = dt1.Rows[intM]["Col1"].ToString();
						detailRow["Col2"] = dt1.Rows[intM]["Col3"].ToString();
						detailRow["Col3"] = dt1.Rows[intM]["Col4"].ToString();
						detailRow["Col4"] = dt1.Rows[intM]["Col5"].ToString();
						detailRow["Col5"] = dt1.Rows[intM]["Col6"].ToString();
						detailRow["Col6"] = dt1.Rows[intM]["Col7"].ToString();
						// The state text in stored Col8 passes through TPITRMod1.EncodeState
						// before it is kept.
						detailRow["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
						detailRow["Col8"] = dt1.Rows[intM]["Col9"].ToString();
						detailRow["Col9"] = dt1.Rows[intM]["Col10"].ToString();
						detailRow["Col10"] = dt1.Rows[intM]["Col2"].ToString();
						detailRow["ITRType"] = "ITR-5";
						dtPL_OthBadD.Rows.Add(detailRow);
					}
				}
			}
			// The remaining bad-debt and provision figures go into rows 86, 88 and 89 as text.
			sprPLAccount_Sheet1.Cells[86, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["BadDebtOneLakhLess"].ToString()));
			sprPLAccount_Sheet1.Cells[88, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProvisoForDoubtfulDebt"].ToString()));
			sprPLAccount_Sheet1.Cells[89, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["OtherProvision"].ToString()));
			// The interest rows 93 to 97 are written through Value, not Text, and hold the Val
			// result directly.
			sprPLAccount_Sheet1.Cells[93, row].Value = Conversion.Val(dataTable.Rows[0]["InterestForeignComp"].ToString());
			sprPLAccount_Sheet1.Cells[94, row].Value = Conversion.Val(dataTable.Rows[0]["InterstOthers"].ToString());
			sprPLAccount_Sheet1.Cells[96, row].Value = Conversion.Val(dataTable.Rows[0]["InterestAmountInindia"].ToString());
			sprPLAccount_Sheet1.Cells[97, row].Value = Conversion.Val(dataTable.Rows[0]["InterestOthersInIndia"].ToString());
			sprPLAccount_Sheet1.Cells[99, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Depreciation"].ToString()));
			sprPLAccount_Sheet1.Cells[101, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CurrentTaxProvision"].ToString()));
			sprPLAccount_Sheet1.Cells[102, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["DeferredTaxProvision"].ToString()));
			sprPLAccount_Sheet1.Cells[104, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["BFLossesFrmPreviousYr"].ToString()));
			sprPLAccount_Sheet1.Cells[106, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ReservedAndSurplus"].ToString()));
			// The FinPLFirm presumptive figures are added on top of the per-business totals built
			// in the first loop. That is why the loop has to run before these lines.
			sprPLAccount_Sheet1.Cells[109, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[109, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_acgr"].ToString()));
			sprPLAccount_Sheet1.Cells[110, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[110, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_Cash"].ToString()));
			sprPLAccount_Sheet1.Cells[111, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[111, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_othgr"].ToString()));
			sprPLAccount_Sheet1.Cells[114, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[114, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_6per"].ToString()));
			sprPLAccount_Sheet1.Cells[115, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[115, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_8per"].ToString()));
			sprPLAccount_Sheet1.Cells[118, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[118, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA_acgr"].ToString()));
			sprPLAccount_Sheet1.Cells[119, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[119, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA_Cash"].ToString()));
			sprPLAccount_Sheet1.Cells[120, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[120, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA_othgr"].ToString()));
			// Row 121 gets only PL_44ADA_gr from FinPLFirm, because the first loop never adds into
			// it.
			sprPLAccount_Sheet1.Cells[121, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[121, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA_gr"].ToString()));
			sprPLAccount_Sheet1.Cells[122, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[122, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA"].ToString()));
			sprPLAccount_Sheet1.Cells[126, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[126, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossReceiptsAcc"].ToString()));
			sprPLAccount_Sheet1.Cells[127, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[127, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossReceiptsOth"].ToString()));
			sprPLAccount_Sheet1.Cells[128, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[128, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossProfit"].ToString()));
			sprPLAccount_Sheet1.Cells[129, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[129, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossExpenses"].ToString()));
			sprPLAccount_Sheet1.Cells[133, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[133, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_profe_gr_ac"].ToString()));
			sprPLAccount_Sheet1.Cells[134, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[134, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossReceiptsProfession"].ToString()));
			sprPLAccount_Sheet1.Cells[135, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[135, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossProfitProfession"].ToString()));
			sprPLAccount_Sheet1.Cells[136, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[136, row].Value) + Conversion.Val(dataTable.Rows[0]["ExpencesPYProfession"].ToString()));
			// Rows 141 to 143 add the PL_spe_ sums onto whatever the cells already hold.
			sprPLAccount_Sheet1.Cells[141, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[141, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_spe_gr"].ToString()));
			sprPLAccount_Sheet1.Cells[142, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[142, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_spe_profit"].ToString()));
			sprPLAccount_Sheet1.Cells[143, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[143, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_spe_exp"].ToString()));
			// Manufacturing is recomputed first, then trading, which also updates row 0 of the P&L
			// and calls its handler, and finally the P&L itself once more.
			sprManu_Ac_Ind_Change(null, null);
			sprTrading_Change(null, null);
			sprPLAccount_Change(null, null);
		}
	}
    }
}
