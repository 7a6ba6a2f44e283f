using Application = System.Windows.Forms.Application;
using Interaction = Microsoft.VisualBasic.Interaction;
using BriteRex.API21;
using DataTable = System.Data.DataTable;
using ElvaTec;
using ElveTra.My;
using ElveTra;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Formatting = Newtonsoft.Json.Formatting;
using Microsoft.CSharp;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.ApplicationServices;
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
using System.Data.OleDb;
using System.Data.SqlClient;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Diagnostics.Eventing.Reader;
using System.Diagnostics;
using System.Drawing.Imaging;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime;
using System.Security.Cryptography;
using System.Security.Policy;
using System.Windows.Forms;
using System.Xml.Serialization;
using System.Xml;
using System;
using Word = Microsoft.Office.Interop.Word;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;
using static BriteRex.API21.ITR6_24MainJson;
using static BriteRex.API21.ITR7U_24MainJson;
using static BriteRex.API21.ITR7_25MainJson;
using static ElveTra.TPITRMod1;
using static Microsoft.VisualBasic.Conversion;

// Members that the files of frmITR5_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR5_24
    {

		/// <summary>
		/// Reads the Donation rows for the current assessee and year and sends each row, by its
		/// category text, to one of the four 80G grids. It then loads the Donation80GGA rows twice:
		/// once into spr80RA and once into spr80GGA. Each 80G grid has its own counter that starts
		/// at 0 and goes up by one for each row placed, which FillDonationRow relies on when it
		/// grows a grid. Grids are written from the top down. Rows already in a grid beyond the
		/// loaded count are not cleared here, so they keep their earlier contents.
		/// </summary>
		private void FillDonations()
		{
			// One table variable serves all three queries in this method. Each query's result
			// replaces the previous reference.
			DataTable dataTable = new DataTable();
			// Each grid keeps its own row counter, so rows fill from the top of each grid with no
			// gaps, whatever the source order.
			int rowGA = 0;
			int rowGB = 0;
			int rowGC = 0;
			int rowGD = 0;

			// The query text is kept in the shared TPITRMod1.strsql and is overwritten by the next
			// query in this method. intAssesseeNo goes in as bare number text, while strAY passes
			// through SqlText and sits between single quotes.
			TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			// Rows are read only by column name below, so the column order in the returned table
			// does not matter.
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				// Rows are visited in table order, so within one grid the rows keep the order in
				// which the query returned them.
				for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
				{
					DataRow row = dataTable.Rows[i];
					string donation = DonationText(row, "strDonation");
					// Categories not listed here are skipped silently and appear in no grid.
					switch (donation)
					{
						// Matching is exact and case-sensitive. A stored category that differs
						// from every label here by case, spacing or punctuation matches no case.
						// For example, "pm cares fund" in lowercase is not placed in any grid.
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
							// withArn is false, so the cash amount lands in column 6 of spr80GA.
							// rowGA is passed before it is incremented, so the first matching row
							// goes to index 0.
							FillDonationRow(spr80GA_Sheet1, rowGA, row, false);
							rowGA++;
							break;
						case "Prime Minister's Drought Relief Fund":
						case "Jawaharlal Nehru Memorial Fund":
						case "Indira Gandhi Memorial Trust":
						case "Rajiv Gandhi Foundation":
						case "Donations deductible 50% of without Qualifying amount":
							// Same layout as spr80GA: there is no ARN column and the amounts start
							// at column 6.
							FillDonationRow(spr80GB_Sheet1, rowGB, row, false);
							rowGB++;
							break;
						case "Donations deductible 100% of Qualifying amount":
							// The 100% with-qualifying-amount label comes here, also without the
							// ARN column.
							FillDonationRow(spr80GC_Sheet1, rowGC, row, false);
							rowGC++;
							break;
						case "Donations deductible 50% of Qualifying amount":
							// This is the only call that passes true. spr80GD rows therefore carry
							// ArnNbr in column 6, and their amounts run from column 7 to 12.
							FillDonationRow(spr80GD_Sheet1, rowGD, row, true);
							rowGD++;
							break;
					}
				}
			}
			// The change handlers are called with null arguments to recompute grid totals. They
			// run even when no donations were found.
			spr80GB_Change(null, null);
			// Each of the four handlers runs once, after all rows are placed, rather than once per
			// row. GB's handler runs before GA's here.
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);

			// Both later blocks query the Donation80GGA table with the same filter, so spr80RA and
			// spr80GGA receive the same rows.
			TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// With zero rows the loop body never runs, so only spr80RA_Change is called for this
			// table.
			for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
			{
				// The grid grows once the index reaches the second-last row, so one row is always
				// left below the loaded data.
				if (i >= spr80RA_Sheet1.RowCount - 1)
				{
					spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1;
				}
				DataRow row = dataTable.Rows[i];
				// Each field goes in through ToString on the raw value. A DBNull field therefore
				// shows as an empty cell, and amounts are stored as text, unlike FillDonationRow,
				// which writes amounts as numbers through Val.
				spr80RA_Sheet1.Cells[i, 0].Text = row["DonationFor"].ToString();
				spr80RA_Sheet1.Cells[i, 1].Text = row["Address1"].ToString();
				spr80RA_Sheet1.Cells[i, 2].Text = row["City"].ToString();
				spr80RA_Sheet1.Cells[i, 3].Text = row["State"].ToString();
				spr80RA_Sheet1.Cells[i, 4].Text = row["PinCode"].ToString();
				spr80RA_Sheet1.Cells[i, 5].Text = row["PAN"].ToString();
				// Cash, amount, total and eligible amount are copied as stored. This grid does not
				// derive a non-cash part the way FillDonationRow does.
				spr80RA_Sheet1.Cells[i, 6].Text = row["CashDonation"].ToString();
				spr80RA_Sheet1.Cells[i, 7].Text = row["DonationAmt"].ToString();
				spr80RA_Sheet1.Cells[i, 8].Text = row["DonationTotal"].ToString();
				spr80RA_Sheet1.Cells[i, 9].Text = row["DonationEligible"].ToString();
			}
			// Called once after the loop, so the totals cover all loaded rows together.
			spr80RA_Change(null, null);

			TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
			{
				// Same growth rule as spr80RA: the grid gains a row when the index reaches its
				// second-last row.
				if (i >= spr80GGA_Sheet1.RowCount - 1)
				{
					spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1;
				}
				DataRow row = dataTable.Rows[i];
				// spr80GGA has strDonation in column 0, so every field after it sits one column to
				// the right of its place in spr80RA. For example, PAN is in column 6 here and in
				// column 5 there.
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
        /// <summary>
        /// Fills three quantity grids from the Form3CDGoodsTraded, Form3CDRawMaterials and
        /// Form3CDFinishedProducts rows for the current assessee and year. The three blocks share
        /// dt, Ustr and the shared strsql, and run in a fixed order, each writing its grid from row
        /// 0 down. Rows already present below the loaded count are left as they were. Here strAY
        /// goes between the quotes as it stands, without the SqlText call that FillDonations uses.
        /// </summary>
        private void FillScheduleQD()
        {
            DataTable dt = new DataTable();
            TPITRMod1.strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            string Ustr;
            // The upper bound is taken once, before the loop, from the table just fetched.
            var loopTo = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo; j++)
            {
                // The grid grows only when j reaches RowCount, so it ends up exactly as long as
                // needed with no spare row. For example, with RowCount 3, rows 0 to 2 are reused
                // and j = 3 raises the count to 4.
                if (j > sprGoodsTraded_Sheet1.RowCount - 1)
                {
                    sprGoodsTraded_Sheet1.RowCount += 1;
                }

                // Reset for each row, so a row without a hyphenated unit does not inherit the
                // previous row's unit.
                Ustr = "";
                // With & both conditions are evaluated. ToString on a DBNull field gives an empty
                // string, which fails both tests and leaves the unit blank.
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    // Only the text between the first and second hyphen is kept, so "A-B" shows
                    // "B" and "A-B-C" also shows "B". A value with no hyphen leaves the unit
                    // blank.
                    Ustr = dt.Rows[j]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                // Interaction.IIf is an ordinary method, so both the empty string and the field
                // value are evaluated before it picks one. A DBNull field becomes an empty cell.
                sprGoodsTraded_Sheet1.Cells[j, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ItemName"]), "", dt.Rows[j]["ItemName"]));
                sprGoodsTraded_Sheet1.Cells[j, 1].Text = Ustr;
                sprGoodsTraded_Sheet1.Cells[j, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["OpeningStock"]), "", dt.Rows[j]["OpeningStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PurchasePreviousYr"]), "", dt.Rows[j]["PurchasePreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["SalesPreviousYr"]), "", dt.Rows[j]["SalesPreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ClosingStock"]), "", dt.Rows[j]["ClosingStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            // The raw-material grid has more columns than the goods-traded grid: consumption in
            // column 4, yield and percent yield in columns 7 and 8, and shortage or excess moved
            // to column 9.
            TPITRMod1.strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            // Clear empties the goods-traded result before dt is pointed at the new table.
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo1 = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo1; j++)
            {
                // Same exact-fit growth as the goods-traded grid.
                if (j > sprRawmaterial_Sheet1.RowCount - 1)
                {
                    sprRawmaterial_Sheet1.RowCount += 1;
                }

                Ustr = "";
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    // Same unit rule as for goods traded: the text after the first hyphen, up to
                    // the next one.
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
                // The stored yield is a whole percentage, but the cell shows a fraction. For
                // example, 85 is written back as 0.85. Zero, negative or blank values are left as
                // they were loaded.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) > 0d)
                {
                    sprRawmaterial_Sheet1.Cells[j, 8].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) / 100d);
                }

                // Shortage or excess is written after the yield conversion, as the last cell of
                // the row.
                sprRawmaterial_Sheet1.Cells[j, 9].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            // The finished-product grid has eight columns, with the manufactured quantity in
            // column 4 and no yield columns.
            TPITRMod1.strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo2 = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo2; j++)
            {
                // Same exact-fit growth as the other two grids.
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
                sprFinishedProduct_Sheet1.Cells[j, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["OpeningStock"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["PurchasePreviousYr"].ToString()));
                // QuanMfgPreviousYr is read only for this grid, among the three quantity tables.
                sprFinishedProduct_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["QuanMfgPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["SalesPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ClosingStock"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ShortageOrExcess"].ToString()));
            }
        }

        /// <summary>
        /// Reloads the form from saved computation data: it runs ClearForm, then FillFromDataBase,
        /// and then switches the label to "Filled From Computation" in blue. On an exception the
        /// label is not changed and keeps whatever it showed before the click.
        /// </summary>
        private void PicFillFrmComputation_Click(object sender, EventArgs e)
        {
            try
            {
                // The cursor is reset only on success. After an exception it stays as the wait
                // cursor.
                this.Cursor = Cursors.WaitCursor;
                // Cleared before refilling, so fields absent from the database do not keep old
                // values.
                ClearForm();
                FillFromDataBase();
                this.Cursor = Cursors.Default;
                lblFillFrom.Text = "Filled From Computation";
                lblFillFrom.ForeColor = Color.Blue;
            }
            catch (Exception ex)
            {
                // SetProjectError puts the exception into the Visual Basic error state while
                // LogError and ReportErrors run. ClearProjectError resets that state afterwards.
                ProjectData.SetProjectError(ex);
                Exception exception1 = ex;
                // This string labels the entry written by LogError for this handler.
                string strError = "frmITR5 - PicFillFrmComputation_Click";
                ClsError.LogError(ref strError);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Writes the acknowledgement for the updated return. It opens the Acknowledgement20U
        /// template under the Report folder, fills its bookmarks from the form, and saves the
        /// result in the ITRWord folder under a name built from the PAN and the first four
        /// characters of strAY. It then converts the file to PDF or opens it, depending on chkPDF.
        /// Nothing is written before the PAN check passes.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            try
            {
                // Every PAN and file-name step below depends on txtPAN. An empty PAN would give
                // blank PAN boxes and a file name with no PAN in it.
                if (string.Compare(txtPAN.Text, "") == 0)
                {
                    // MsgBoxStyle.OkOnly shows a single OK button. When this returns, neither the
                    // cursor nor any file has been changed.
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                    return;
                }
                // The catch block never restores the cursor, so after a failure the wait cursor
                // stays until something else resets it.
                Cursor = Cursors.WaitCursor;
                // Initialize the Document to be converted

                WordDocument doc = new WordDocument(Application.StartupPath + @"\Report\Acknowledgement20U", FormatType.Docx);
                // Each MoveToBookmark must name a bookmark that exists in the Acknowledgement20U
                // template. If a bookmark is renamed in the template, the fill fails and lands in
                // the catch block.
                BookmarksNavigator bName = new BookmarksNavigator(doc);

                // One bold 11-point Times New Roman format is shared by every inserted value.
                // FormNumber is the only insert that does not apply it.
                WCharacterFormat charFormatting = new WCharacterFormat(doc);

                // The three settings take effect together each time ApplyCharacterFormat is called
                // on an inserted range.
                charFormatting.Bold = true;
                charFormatting.FontSize = 11;
                charFormatting.FontName = "Times New Roman";
                //Move to Bookmark
                bName.MoveToBookmark("AY");
                //Insert Text in place of Bookmark
                bName.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(charFormatting);
                //Move to Bookmark
                bName.MoveToBookmark("FY");
                //Insert Text in place of Bookmark
                bName.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(charFormatting);
                //Move to Bookmark
                bName.MoveToBookmark("ReceivedWithanks");
     

                // ReceivedWithanks gets the organisation name trimmed, while LastName just below
                // gets the same name untrimmed. Leading or trailing spaces can therefore appear
                // only in LastName.
                bName.InsertText(Strings.Trim(txtOrgName.Text)).ApplyCharacterFormat(charFormatting);
                //Move to Bookmark
                bName.MoveToBookmark("LastName");

                bName.InsertText(txtOrgName.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("FormNumber");

                // The form number is fixed text and does not follow cboReturnType or any other
                // field on the form.
                bName.InsertText("ITR-5U");

                bName.MoveToBookmark("Status");

                // cboStatus.Text is the text the combo shows, so the displayed text is printed as
                // it stands.
                bName.InsertText(cboStatus.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("filed_us");

                // filed_us takes the return code exactly as the combo displays it.
                bName.InsertText(cboReturnCode.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("eAckNo");

                // txtITRUAck's TextChanged copies its text into txtReceiptNo. Once that handler
                // has run, the acknowledgement number printed here matches the receipt number on
                // the form.
                bName.InsertText(txtITRUAck.Text).ApplyCharacterFormat(charFormatting);
                // Move to first Boookmark
                bName.MoveToBookmark("PAN1");
                // Set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 1, 1)).ApplyCharacterFormat(charFormatting);
                //Move to second place holder
                bName.MoveToBookmark("PAN2");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 2, 1)).ApplyCharacterFormat(charFormatting);
                //Move to Next third place holder
                bName.MoveToBookmark("PAN3");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPAN.Text, 3, 1)).ApplyCharacterFormat(charFormatting);

                // The PAN is split one character per bookmark, PAN1 to PAN10, to fill the separate
                // boxes on the form. Strings.Mid returns an empty string past the end of a shorter
                // PAN instead of throwing.
                bName.MoveToBookmark("PAN4");
                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 4, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PAN5");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 5, 1)).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("PAN6");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPAN.Text, 6, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PAN7");
                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 7, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PAN8");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 8, 1)).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("PAN9");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPAN.Text, 9, 1)).ApplyCharacterFormat(charFormatting);


                // PAN10 gets the tenth character. Characters after the tenth are not printed
                // anywhere.
                bName.MoveToBookmark("PAN10");
                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 10, 1)).ApplyCharacterFormat(charFormatting);



                // The four address lines go to the four address bookmarks in order, each untrimmed
                // and as typed.
                bName.MoveToBookmark("FlatDoorBuilding");

                bName.InsertText(txtAddress1.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("NameOfPremises");

                bName.InsertText(txtAddress2.Text).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("RoadStreet");

                bName.InsertText(txtAddress3.Text).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("AreaLocality");

                bName.InsertText(txtAddress4.Text).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("TownCity");

                bName.InsertText(txtCity.Text).ApplyCharacterFormat(charFormatting);

                // State and Country come from the text the two combos show.
                bName.MoveToBookmark("State");
                bName.InsertText(cboState.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Country");
                bName.InsertText(cboCountry.Text).ApplyCharacterFormat(charFormatting);

                // Move to first Boookmark
                bName.MoveToBookmark("PIN1");
                // Set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPIN.Text, 1, 1)).ApplyCharacterFormat(charFormatting);
                //Move to second place holder
                bName.MoveToBookmark("PIN2");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPIN.Text, 2, 1)).ApplyCharacterFormat(charFormatting);
                //Move to Next third place holder
                bName.MoveToBookmark("PIN3");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPIN.Text, 3, 1)).ApplyCharacterFormat(charFormatting);

                // The PIN is split the same way across PIN1 to PIN6. Any characters beyond the
                // sixth are dropped.
                bName.MoveToBookmark("PIN4");
                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPIN.Text, 4, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PIN5");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPIN.Text, 5, 1)).ApplyCharacterFormat(charFormatting);
                // PIN6 gets the sixth character. For a PIN shorter than six characters, the
                // remaining boxes stay empty.
                bName.MoveToBookmark("PIN6");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPIN.Text, 6, 1)).ApplyCharacterFormat(charFormatting);

                string strIP = string.Empty;
                // This keeps the last IPv4 address the host lookup returns, so on a machine with
                // several adapters the printed address depends on list order. If there is no IPv4
                // address, the bookmark gets an empty string.
                foreach (System.Net.IPAddress dd in System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList)
                {
                    // Only InterNetwork, the IPv4 family, is kept. IPv6 and other address families
                    // are skipped.
                    if (dd.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                    {
                        strIP = dd.ToString();
                    }
                }

                // With the MaskedTextBox default TextMaskFormat, Text includes the mask's literal
                // characters, so separators print with the date.
                bName.MoveToBookmark("AckDate");
                bName.InsertText(mskFormDate.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("IPAddress");
                bName.InsertText(strIP).ApplyCharacterFormat(charFormatting);

                // AckPan comes from txtVerificationPAN, not txtPAN, so the verifier's PAN printed
                // here can differ from the assessee's PAN in PAN1 to PAN10.
                bName.MoveToBookmark("AckPan");
                bName.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("VerifiedPerson");
                // VerifiedPerson gets txtFullName exactly as typed.
                bName.InsertText(txtFullName.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1b");
                // Ack1b and Ack1b1 are copied as typed, with no numeric conversion, so a blank box
                // prints as blank.
                bName.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1b1");
                bName.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1e");
                // These amounts pass through Conversion.Val, so blank or non-numeric text prints
                // as 0. The other Ack figures are copied exactly as typed.
                bName.InsertText(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text).ToString()).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1f");
                // Ack1f is copied as typed. A blank additional-tax box prints as blank, while
                // Ack1e just above prints 0 for a blank box.
                bName.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1g");
                // txtITRUNetAmtPayable is normally set by txtITRUAddiTaxLia_TextChanged. Printing
                // it through Val gives 0 when it is blank.
                bName.InsertText(Conversion.Val(txtITRUNetAmtPayable.Text).ToString()).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1h");
                bName.InsertText(Conversion.Val(txtITRUTax140B.Text).ToString()).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1i");
                // Ack1i prints the tax due as the box holds it. After txtITRUTax140B_TextChanged
                // has run, that value is 0 or more.
                bName.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(charFormatting);



                //Save the document
                doc.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack20 AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                // Launching the Saved Document

                if (chkPDF.Checked)
                {
                    // The path is passed without the .docx extension, which means ConvertPDF is
                    // expected to work from the base name of the file saved just above. It must
                    // therefore run only after doc.Save has finished.
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack20 AY " + Strings.Left(TPITRMod1.strAY, 4).ToString());
                }
                else
                {
                    // The same path is built three times. If the save name changes, these two
                    // lines must change with it, or the file opened or converted will not be the
                    // one just written.
                    Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack20 AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                }


                // Reached only when every step above has succeeded.
                Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                // The procedure name is passed by reference because LogError takes a ref
                // parameter, which is why it needs a local variable.
                string strProcName = "frmITR5 - PicNonEReturnAckno_Click";
                // In every catch block here, ReportErrors is called after LogError.
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
            }
        }
        /// <summary>
        /// Backing fields for the form's controls follow, mostly in name order. They are only
        /// declared here, and each reference stays null until something assigns it.
        /// </summary>
        private System.Windows.Forms.CheckBox _CBBFLAEditFlag;

        private System.Windows.Forms.CheckBox _CBCYLAEditFlag;

        private ComboBox _ComboBox1;

        private System.Windows.Forms.ComboBox _ComboBox10;

        private System.Windows.Forms.ComboBox _ComboBox11;

        private System.Windows.Forms.ComboBox _ComboBox12;

        private System.Windows.Forms.ComboBox _ComboBox13;

        private System.Windows.Forms.ComboBox _ComboBox14;

        private System.Windows.Forms.ComboBox _ComboBox15;

        private System.Windows.Forms.ComboBox _ComboBox16;

        private FarPoint.Win.Spread.FpSpread _FpSpread10;

        private global::System.Windows.Forms.Label _Label1;

        private Label _Label10;

        private Label _Label100;

        private Label _Label101;

        private Label _Label102;

        private Label _Label104;

        private Label _Label106;

        private Label _Label107;

        private System.Windows.Forms.Label _Label108;

        private global::System.Windows.Forms.Label _Label109;

        private Label _Label11;

        private Label _Label110;

        private Label _Label111;

        private Label _Label112;

        private global::System.Windows.Forms.Label _Label113;

        private global::System.Windows.Forms.Label _Label114;

        private Label _Label12;

        private Label _Label124;

        private global::System.Windows.Forms.Label _Label125;

        private Label _Label126;

        private Label _Label127;

        private System.Windows.Forms.Label _Label128;

        private Label _Label13;

        private System.Windows.Forms.Label _Label130;

        private System.Windows.Forms.Label _Label132;

        private Label _Label133;

        private Label _Label134;

        private Label _Label135;

        private Label _Label138;

        private Label _Label139;

        private Label _Label14;

        private System.Windows.Forms.Label _Label140;

        private Label _Label141;

        private Label _Label142;

        private Label _Label144;

        private Label _Label145;

        private Label _Label146;

        private Label _Label147;

        private Label _Label148;

        private Label _Label149;

        private Label _Label15;

        private Label _Label150;

        private Label _Label151;

        private Label _Label152;

        private Label _Label153;

        private Label _Label154;

        private System.Windows.Forms.Label _Label155;

        private Label _Label156;

        private Label _Label157;

        private System.Windows.Forms.Label _Label158;

        private System.Windows.Forms.Label _Label159;

        private Label _Label16;

        private Label _Label162;

        private System.Windows.Forms.Label _Label164;

        private System.Windows.Forms.Label _Label165;

        private global::System.Windows.Forms.Label _Label166;

        private System.Windows.Forms.Label _Label169;

        private Label _Label17;

        private System.Windows.Forms.Label _Label170;

        private global::System.Windows.Forms.Label _Label172;

        private global::System.Windows.Forms.Label _Label173;

        private global::System.Windows.Forms.Label _Label174;

        private Label _Label175;

        private global::System.Windows.Forms.Label _Label177;

        private Label _Label178;

        private Label _Label18;

        private System.Windows.Forms.Label _Label180;

        private global::System.Windows.Forms.Label _Label181;

        private global::System.Windows.Forms.Label _Label182;

        private global::System.Windows.Forms.Label _Label183;

        private global::System.Windows.Forms.Label _Label184;

        private System.Windows.Forms.Label _Label186;

        private System.Windows.Forms.Label _Label187;

        private System.Windows.Forms.Label _Label189;

        private Label _Label19;

        private global::System.Windows.Forms.Label _Label190;

        private global::System.Windows.Forms.Label _Label191;

        private global::System.Windows.Forms.Label _Label192;

        private System.Windows.Forms.Label _Label193;

        private System.Windows.Forms.Label _Label194;

        private global::System.Windows.Forms.Label _Label196;

        private global::System.Windows.Forms.Label _Label197;

        private global::System.Windows.Forms.Label _Label198;

        private global::System.Windows.Forms.Label _Label199;

        private Label _Label20;

        private global::System.Windows.Forms.Label _Label200;

        private System.Windows.Forms.Label _Label201;

        private global::System.Windows.Forms.Label _Label203;

        private Label _Label204;

        private System.Windows.Forms.Label _Label208;

        private Label _Label209;

        private System.Windows.Forms.Label _Label21;

        private Label _Label210;

        private Label _Label212;

        private Label _Label213;

        private Label _Label214;

        private Label _Label215;

        private System.Windows.Forms.Label _Label216;

        private global::System.Windows.Forms.Label _Label218;

        private global::System.Windows.Forms.Label _Label219;

        private global::System.Windows.Forms.Label _Label22;

        private System.Windows.Forms.Label _Label220;

        private global::System.Windows.Forms.Label _Label221;

        private Label _Label222;

        private System.Windows.Forms.Label _Label223;

        private System.Windows.Forms.Label _Label224;

        private System.Windows.Forms.Label _Label225;

        private System.Windows.Forms.Label _Label226;

        private Label _Label227;

        private Label _Label228;

        private System.Windows.Forms.Label _Label229;

        private Label _Label230;

        private Label _Label231;

        private System.Windows.Forms.Label _Label232;

        private System.Windows.Forms.Label _Label233;

        private System.Windows.Forms.Label _Label234;

        private System.Windows.Forms.Label _Label235;

        private System.Windows.Forms.Label _Label236;

        private System.Windows.Forms.Label _Label237;

        private System.Windows.Forms.Label _Label239;

        private global::System.Windows.Forms.Label _Label24;

        private System.Windows.Forms.Label _Label241;

        private System.Windows.Forms.Label _Label242;

        private System.Windows.Forms.Label _Label243;

        private System.Windows.Forms.Label _Label244;

        private System.Windows.Forms.Label _Label245;

        private System.Windows.Forms.Label _Label246;

        private System.Windows.Forms.Label _Label247;

        private System.Windows.Forms.Label _Label248;

        private Label _Label249;

        private global::System.Windows.Forms.Label _Label25;

        private Label _Label250;

        private Label _Label251;

        private global::System.Windows.Forms.Label _Label252;

        private System.Windows.Forms.Label _Label253;

        private System.Windows.Forms.Label _Label254;

        private System.Windows.Forms.Label _Label256;

        private Label _Label258;

        private Label _Label259;

        private global::System.Windows.Forms.Label _Label26;

        private Label _Label260;

        private Label _Label261;

        private global::System.Windows.Forms.Label _Label265;

        private global::System.Windows.Forms.Label _Label267;

        private System.Windows.Forms.Label _Label269;

        private global::System.Windows.Forms.Label _Label27;

        private System.Windows.Forms.Label _Label270;

        private System.Windows.Forms.Label _Label271;

        private Label _Label272;

        private Label _Label273;

        private Label _Label274;

        private Label _Label275;

        private Label _Label276;

        private global::System.Windows.Forms.Label _Label277;

        private Label _Label278;

        private global::System.Windows.Forms.Label _Label279;

        private System.Windows.Forms.Label _Label28;

        private global::System.Windows.Forms.Label _Label281;

        private global::System.Windows.Forms.Label _Label282;

        private System.Windows.Forms.Label _Label285;

        private global::System.Windows.Forms.Label _Label286;

        private global::System.Windows.Forms.Label _Label287;

        private global::System.Windows.Forms.Label _Label288;

        private global::System.Windows.Forms.Label _Label289;

        private System.Windows.Forms.Label _Label29;

        private global::System.Windows.Forms.Label _Label291;

        private global::System.Windows.Forms.Label _Label292;

        private global::System.Windows.Forms.Label _Label293;

        private global::System.Windows.Forms.Label _Label294;

        private global::System.Windows.Forms.Label _Label295;

        private global::System.Windows.Forms.Label _Label296;

        private global::System.Windows.Forms.Label _Label297;

        private global::System.Windows.Forms.Label _Label298;

        private global::System.Windows.Forms.Label _Label299;

        private global::System.Windows.Forms.Label _Label3;

        private global::System.Windows.Forms.Label _Label300;

        private global::System.Windows.Forms.Label _Label301;

        private global::System.Windows.Forms.Label _Label302;

        private global::System.Windows.Forms.Label _Label303;

        private global::System.Windows.Forms.Label _Label304;

        private global::System.Windows.Forms.Label _Label305;

        private global::System.Windows.Forms.Label _Label306;

        private System.Windows.Forms.Label _Label307;

        private System.Windows.Forms.Label _Label308;

        private System.Windows.Forms.Label _Label309;

        private Label _Label31;

        private System.Windows.Forms.Label _Label310;

        private System.Windows.Forms.Label _Label311;

        private System.Windows.Forms.Label _Label312;

        private System.Windows.Forms.Label _Label313;

        private System.Windows.Forms.Label _Label314;

        private System.Windows.Forms.Label _Label315;

        private System.Windows.Forms.Label _Label316;

        private System.Windows.Forms.Label _Label317;

        private System.Windows.Forms.Label _Label318;

        private System.Windows.Forms.Label _Label319;

        private Label _Label32;

        private System.Windows.Forms.Label _Label320;

        private System.Windows.Forms.Label _Label321;

        private System.Windows.Forms.Label _Label322;

        private System.Windows.Forms.Label _Label323;

        private System.Windows.Forms.Label _Label324;

        private System.Windows.Forms.Label _Label325;

        private System.Windows.Forms.Label _Label326;

        private System.Windows.Forms.Label _Label327;

        private System.Windows.Forms.Label _Label328;

        private System.Windows.Forms.Label _Label329;

        private global::System.Windows.Forms.Label _Label33;

        private System.Windows.Forms.Label _Label330;

        private System.Windows.Forms.Label _Label331;

        private System.Windows.Forms.Label _Label332;

        private System.Windows.Forms.Label _Label333;

        private System.Windows.Forms.Label _Label334;

        private System.Windows.Forms.Label _Label335;

        private System.Windows.Forms.Label _Label336;

        private System.Windows.Forms.Label _Label337;

        private System.Windows.Forms.Label _Label338;

        private System.Windows.Forms.Label _Label339;

        private System.Windows.Forms.Label _Label34;

        private System.Windows.Forms.Label _Label340;

        private System.Windows.Forms.Label _Label341;

        private System.Windows.Forms.Label _Label342;

        private System.Windows.Forms.Label _Label343;

        private System.Windows.Forms.Label _Label344;

        private System.Windows.Forms.Label _Label345;

        private System.Windows.Forms.Label _Label346;

        private System.Windows.Forms.Label _Label347;

        private System.Windows.Forms.Label _Label348;

        private global::System.Windows.Forms.Label _Label349;

        private System.Windows.Forms.Label _Label35;

        private System.Windows.Forms.Label _Label350;

        private global::System.Windows.Forms.Label _Label351;

        private global::System.Windows.Forms.Label _Label353;

        private System.Windows.Forms.Label _Label359;

        private Label _Label36;

        private System.Windows.Forms.Label _Label365;

        private Label _Label37;

        private System.Windows.Forms.Label _Label379;

        private System.Windows.Forms.Label _Label38;

        private System.Windows.Forms.Label _Label380;

        private System.Windows.Forms.Label _Label381;

        private System.Windows.Forms.Label _Label382;

        private System.Windows.Forms.Label _Label383;

        private System.Windows.Forms.Label _Label386;

        private System.Windows.Forms.Label _Label39;

        private System.Windows.Forms.Label _Label391;

        private System.Windows.Forms.Label _Label392;

        private System.Windows.Forms.Label _Label395;

        private System.Windows.Forms.Label _Label396;

        private global::System.Windows.Forms.Label _Label4;

        private System.Windows.Forms.Label _Label40;

        private Label _Label401;

        private System.Windows.Forms.Label _Label402;

        private System.Windows.Forms.Label _Label403;

        private System.Windows.Forms.Label _Label404;

        private System.Windows.Forms.Label _Label405;

        private System.Windows.Forms.Label _Label406;

        private System.Windows.Forms.Label _Label407;

        private System.Windows.Forms.Label _Label408;

        private System.Windows.Forms.Label _Label409;

        private System.Windows.Forms.Label _Label41;

        private System.Windows.Forms.Label _Label415;

        private System.Windows.Forms.Label _Label416;

        private System.Windows.Forms.Label _Label417;

        private System.Windows.Forms.Label _Label418;

        private System.Windows.Forms.Label _Label419;

        private System.Windows.Forms.Label _Label42;

        private System.Windows.Forms.Label _Label420;

        private System.Windows.Forms.Label _Label421;

        private System.Windows.Forms.Label _Label422;

        private System.Windows.Forms.Label _Label423;

        private System.Windows.Forms.Label _Label424;

        private System.Windows.Forms.Label _Label425;

        private System.Windows.Forms.Label _Label426;

        private System.Windows.Forms.Label _Label427;

        private System.Windows.Forms.Label _Label429;

        private System.Windows.Forms.Label _Label43;

        private Label _Label44;

        private System.Windows.Forms.Label _Label446;

        private Label _Label45;

        private System.Windows.Forms.Label _Label459;

        private Label _Label46;

        private System.Windows.Forms.Label _Label460;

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

        private System.Windows.Forms.Label _Label482;

        private System.Windows.Forms.Label _Label483;

        private System.Windows.Forms.Label _Label484;

        private System.Windows.Forms.Label _Label485;

        private System.Windows.Forms.Label _Label486;

        private System.Windows.Forms.Label _Label487;

        private System.Windows.Forms.Label _Label488;

        private System.Windows.Forms.Label _Label489;

        private Label _Label49;

        private System.Windows.Forms.Label _Label490;

        private System.Windows.Forms.Label _Label491;

        private System.Windows.Forms.Label _Label492;

        private System.Windows.Forms.Label _Label493;

        private System.Windows.Forms.Label _Label494;

        private System.Windows.Forms.Label _Label495;

        private System.Windows.Forms.Label _Label496;

        private System.Windows.Forms.Label _Label497;

        private global::System.Windows.Forms.Label _Label5;

        private Label _Label50;

        private System.Windows.Forms.Label _Label500;

        private System.Windows.Forms.Label _Label501;

        private System.Windows.Forms.Label _Label502;

        private System.Windows.Forms.Label _Label503;

        private System.Windows.Forms.Label _Label504;

        private System.Windows.Forms.Label _Label505;

        private System.Windows.Forms.Label _Label51;

        private System.Windows.Forms.Label _Label52;

        private System.Windows.Forms.Label _Label53;

        private System.Windows.Forms.Label _Label54;

        private System.Windows.Forms.Label _Label55;

        private System.Windows.Forms.Label _Label56;

        private System.Windows.Forms.Label _Label57;

        private System.Windows.Forms.Label _Label58;

        private System.Windows.Forms.Label _Label59;

        private global::System.Windows.Forms.Label _Label6;

        private System.Windows.Forms.Label _Label60;

        private System.Windows.Forms.Label _Label61;

        private Label _Label62;

        private Label _Label63;

        private Label _Label64;

        private System.Windows.Forms.Label _Label65;

        private Label _Label67;

        private System.Windows.Forms.Label _Label68;

        private System.Windows.Forms.Label _Label69;

        private System.Windows.Forms.Label _Label7;

        private global::System.Windows.Forms.Label _Label70;

        private global::System.Windows.Forms.Label _Label71;

        private global::System.Windows.Forms.Label _Label72;

        private global::System.Windows.Forms.Label _Label73;

        private global::System.Windows.Forms.Label _Label74;

        private Label _Label76;

        private System.Windows.Forms.Label _Label78;

        private System.Windows.Forms.Label _Label79;

        private global::System.Windows.Forms.Label _Label8;

        private Label _Label80;

        private Label _Label81;

        private Label _Label82;

        private Label _Label83;

        private Label _Label84;

        private Label _Label85;

        private Label _Label86;

        private Label _Label87;

        private Label _Label88;

        private Label _Label89;

        private Label _Label9;

        private System.Windows.Forms.Label _Label90;

        private System.Windows.Forms.Label _Label91;

        private System.Windows.Forms.Label _Label92;

        private System.Windows.Forms.Label _Label93;

        private System.Windows.Forms.Label _Label94;

        private Label _Label95;

        private System.Windows.Forms.Label _Label96;

        private Label _Label97;

        private Label _Label98;

        private Label _Label99;

        private MaskedTextBox _MaskedTextBox1;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox2;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox3;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox4;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox5;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox6;

        private System.Windows.Forms.Panel _Panel1;

        private global::System.Windows.Forms.PictureBox _PicDSC;

        /// <summary>
        /// Click handlers named after these two picture boxes, PicFillFrmComputation_Click and
        /// PicNonEReturnAckno_Click, appear here; so do PicPreview_Click and PicPrint_Click for
        /// _PicPreview and _PicPrint.
        /// </summary>
        private System.Windows.Forms.PictureBox _PicFillFrmComputation;

        private System.Windows.Forms.PictureBox _PicGenerateJson;

        private System.Windows.Forms.PictureBox _PicImportJson;

        private PictureBox _PicNonEReturnAckno;

        private System.Windows.Forms.PictureBox _PicPreview;

        private System.Windows.Forms.PictureBox _PicPrint;

        private System.Windows.Forms.PictureBox _PicSave;

        private System.Windows.Forms.PictureBox _PicUploadReturn;

        private System.Windows.Forms.PictureBox _PicValidateData;

        private System.Windows.Forms.RadioButton _RadioButton3;

        private System.Windows.Forms.RadioButton _RadioButton4;

        private System.Windows.Forms.RadioButton _RadioButton5;

        private System.Windows.Forms.RadioButton _RadioButton6;

        private System.Windows.Forms.TabControl _TabControl1;

        private System.Windows.Forms.TabPage _TabPage1;

        private global::System.Windows.Forms.TabPage _TabPage10;

        private global::System.Windows.Forms.TabPage _TabPage11;

        private global::System.Windows.Forms.TabPage _TabPage12;

        private global::System.Windows.Forms.TabPage _TabPage13;

        private global::System.Windows.Forms.TabPage _TabPage14;

        private System.Windows.Forms.TabPage _TabPage15;

        private System.Windows.Forms.TabPage _TabPage16;

        private System.Windows.Forms.TabPage _TabPage17;

        private global::System.Windows.Forms.TabPage _TabPage18;

        private TabPage _TabPage19;

        private System.Windows.Forms.TabPage _TabPage2;

        private System.Windows.Forms.TabPage _TabPage20;

        private global::System.Windows.Forms.TabPage _TabPage21;

        private System.Windows.Forms.TabPage _TabPage22;

        private System.Windows.Forms.TabPage _TabPage23;

        private System.Windows.Forms.TabPage _TabPage24;

        private System.Windows.Forms.TabPage _TabPage25;

        private System.Windows.Forms.TabPage _TabPage26;

        private System.Windows.Forms.TabPage _TabPage27;

        private System.Windows.Forms.TabPage _TabPage3;

        private System.Windows.Forms.TabPage _TabPage4;

        private System.Windows.Forms.TabPage _TabPage5;

        private System.Windows.Forms.TabPage _TabPage7;

        private System.Windows.Forms.TabPage _TabPage8;

        private System.Windows.Forms.TabPage _TabPage9;

        private TextBox _TextBox3;

        private System.Windows.Forms.ToolTip _ToolTip2;

        private System.Windows.Forms.Button _btnITRDetails;

        private Button _btnNext;

        private Button _btnPrev;

        private Button _btnTenantDetails;

        private global::System.Windows.Forms.ComboBox _cbo92E;

        private System.Windows.Forms.ComboBox _cboAccountant;

        private System.Windows.Forms.ComboBox _cboAsseseeRepFlg;

        private System.Windows.Forms.ComboBox _cboBusinessTrustFlag;

        private global::System.Windows.Forms.ComboBox _cboCountry;

        private ComboBox _cboFPI;

        private global::System.Windows.Forms.ComboBox _cboForeignCompany;

        private System.Windows.Forms.ComboBox _cboForeignExchangeFlag;

        private global::System.Windows.Forms.ComboBox _cboIncFrmMemberOfAop;

        private System.Windows.Forms.ComboBox _cboInterMinisterialCertFlag;

        private global::System.Windows.Forms.ComboBox _cboMemberChange;

        private System.Windows.Forms.ComboBox _cboNRIPE;

        private System.Windows.Forms.ComboBox _cboNewTaxRegime;

        private System.Windows.Forms.ComboBox _cboNewtax115BAE;

        private System.Windows.Forms.ComboBox _cboRepCapacity;

        private global::System.Windows.Forms.ComboBox _cboResStatus;

        private global::System.Windows.Forms.ComboBox _cboReturnCode;

        private global::System.Windows.Forms.ComboBox _cboReturnType;

        private System.Windows.Forms.ComboBox _cboSec115UB;

        private global::System.Windows.Forms.ComboBox _cboSec44AAYesNo;

        private global::System.Windows.Forms.ComboBox _cboSec44ABabYesNo;

        private System.Windows.Forms.ComboBox _cboSection115BADAY;

        private System.Windows.Forms.ComboBox _cboStartUpDPIITFlag;

        private ComboBox _cboState;

        private global::System.Windows.Forms.ComboBox _cboStatus;

        private global::System.Windows.Forms.ComboBox _cboTR;

        private System.Windows.Forms.ComboBox _cboWhetherMSME;

        private ComboBox _cboYNOutsideIndia;

        private System.Windows.Forms.CheckBox _chkERI;

        private System.Windows.Forms.CheckBox _chksec160;

        private System.Windows.Forms.Button _cmdDetailsOfCoOwner;

        private System.Windows.Forms.GroupBox _grbITRDetails;

        private GroupBox _grbTenant;

        private Label _lblBS;

        private System.Windows.Forms.Label _lblDDTPayment;

        private System.Windows.Forms.Label _lblFillFrom;

        private System.Windows.Forms.Label _lblITR5;

        private Label _lblpl;

        private ToolStripMenuItem _mnuDeleteRow;

        private ToolStripMenuItem _mnuInsertRow;

        private ContextMenuStrip _mnuOption;

        private ToolStripMenuItem _mnuPreview;

        private ToolStripMenuItem _mnuPrint;

        private global::System.Windows.Forms.TextBox _mskAuditorPAN;

        private global::System.Windows.Forms.MaskedTextBox _mskDOB;

        private global::System.Windows.Forms.MaskedTextBox _mskDateofAuditReport1;

        private System.Windows.Forms.MaskedTextBox _mskForm10IEDate1;

        private System.Windows.Forms.MaskedTextBox _mskForm10IFADate;

        private global::System.Windows.Forms.MaskedTextBox _mskFurnishingDate;

        private global::System.Windows.Forms.MaskedTextBox _mskNoticeDate;

        private TextBox _mskReprPAN;

        private global::System.Windows.Forms.MaskedTextBox _mskRetDate;

        private global::System.Windows.Forms.MaskedTextBox _mskShareAOP;

        private System.Windows.Forms.PictureBox _picValidateJson;

        /// <summary>
        /// Each grid is declared as an FpSpread field followed by its SheetView field.
        /// FillDonations writes the four 80G sheets through their _Sheet1 names.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GA;

        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GB;

        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GC;

        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GD;

        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;

        private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprAuditSec;

        private global::FarPoint.Win.Spread.SheetView _sprAuditSec_Sheet1;

        private FpSpread _sprBalanceSheet;

        private SheetView _sprBalanceSheet_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBfCfLosses;

        private FarPoint.Win.Spread.SheetView _sprBfCfLosses_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprBusinessActivity;

        private global::FarPoint.Win.Spread.SheetView _sprBusinessActivity_Sheet1;

        private FpSpread _sprCGSetOffLOsses;

        private SheetView _sprCGSetOffLOsses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;

        private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprGST;

        private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;

        private FpSpread _sprHouseProperty;

        private SheetView _sprHouseProperty_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

        private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

        private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRDetails;

        private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

        private FpSpread _sprIncChargebleIT3;

        private SheetView _sprIncChargebleIT3_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprLTCG;

        private FpSpread _sprLTCGLand;

        private SheetView _sprLTCGLand_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprManagingCompany;

        private global::FarPoint.Win.Spread.SheetView _sprManagingCompany_Sheet1;

        private SheetView _sprManuAc_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprMemberInfo;

        private global::FarPoint.Win.Spread.SheetView _sprMemberInfo_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOS2;

        private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        private FpSpread _sprOSOther;

        private SheetView _sprOSOther_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSSI;

        private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprPTI;

        private global::FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

        private FpSpread _sprSTCGLand;

        private SheetView _sprSTCGLand_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSch10AA;

        private FarPoint.Win.Spread.SheetView _sprSch10AA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchAMTC;

        private FarPoint.Win.Spread.SheetView _sprSchAMTC_Sheet1;

        private FpSpread _sprSchBA;

        private SheetView _sprSchBA_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprSchICDS;

        private global::FarPoint.Win.Spread.SheetView _sprSchICDS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;

        private FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchUD;

        private FarPoint.Win.Spread.SheetView _sprSchUD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSetoffBfLosses;

        private FarPoint.Win.Spread.SheetView _sprSetoffBfLosses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTCS;

        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDS16A;

        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

        private FpSpread _sprTDS26QB;

        private SheetView _sprTDS26QB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTPSAPaymentDetails;

        private FarPoint.Win.Spread.SheetView _sprTPSAPaymentDetails_Sheet1;

        private FpSpread _sprTenantDetails;

        private SheetView _sprTenantDetails_Sheet1;

        private FpSpread _sprUnlisted;

        private SheetView _sprUnlisted_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprVDA;

        private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;

        private FpSpread _sprValidation;

        private SheetView _sprValidation_Sheet1;

        private System.Windows.Forms.TextBox _txTownedPropertyValue;

        private System.Windows.Forms.TextBox _txtAMTTotal;

        private System.Windows.Forms.TextBox _txtAcquisitionCost115AD;

        private System.Windows.Forms.TextBox _txtAdditionalIncTax18PercAbove;

        private TextBox _txtAddress1;

        private TextBox _txtAddress2;

        private TextBox _txtAddress3;

        private TextBox _txtAddress4;

        private System.Windows.Forms.TextBox _txtAdjustAccTax115BADAmt;

        private System.Windows.Forms.TextBox _txtAdjustedUnderSec115JC;

        private TextBox _txtAdvTaxPaid;

        private System.Windows.Forms.TextBox _txtAggregateIncome;

        private TextBox _txtAggregateLiability;

        private System.Windows.Forms.TextBox _txtAgriIncome;

        private System.Windows.Forms.TextBox _txtAmtPrimaryAdjUs92CE_2A;

        private System.Windows.Forms.TextBox _txtAudFrmAadhaar;

        private global::System.Windows.Forms.TextBox _txtAuditorMembershipNo;

        private System.Windows.Forms.ComboBox _txtAuditorName;

        private global::System.Windows.Forms.TextBox _txtAuditorNameProprietorshipFirm;

        private System.Windows.Forms.TextBox _txtBalanceAftSetOff;

        private System.Windows.Forms.TextBox _txtBalanceRaceHorseIncome;

        private System.Windows.Forms.TextBox _txtBalanceTotalIncome;

        private System.Windows.Forms.TextBox _txtBfLossesSetOff;

        private TextBox _txtBusinessIncome;

        private System.Windows.Forms.TextBox _txtCGC2;

        private System.Windows.Forms.TextBox _txtCGC3;

        private TextBox _txtCGIncome;

        private System.Windows.Forms.TextBox _txtCapitalBalance;

        private System.Windows.Forms.TextBox _txtCertificationNumber;

        private TextBox _txtCity;

        private System.Windows.Forms.TextBox _txtDTAA;

        private System.Windows.Forms.TextBox _txtDeductClaimSec10AA;

        private System.Windows.Forms.TextBox _txtDeductClaimSec35AD;

        private System.Windows.Forms.TextBox _txtDeductClaimSec6A;

        private System.Windows.Forms.TextBox _txtDeductVIAI;

        private System.Windows.Forms.TextBox _txtDeductVIAII;

        private System.Windows.Forms.TextBox _txtDeduction10A;

        private System.Windows.Forms.TextBox _txtDeductionChapVIA;

        private System.Windows.Forms.TextBox _txtDeductionSec57RaceHorse;

        private System.Windows.Forms.TextBox _txtDeductions115AD;

        private System.Windows.Forms.TextBox _txtDeemedSurcharge;

        private System.Windows.Forms.TextBox _txtDeemedTot115JC;

        private System.Windows.Forms.TextBox _txtDepreciationSec57;

        private TextBox _txtDividendsIncome;

        private TextBox _txtEduCess;

        private TextBox _txtEmail1;

        private global::System.Windows.Forms.TextBox _txtEmail2;

        private System.Windows.Forms.TextBox _txtExpExclCnctTransfer115AD;

        private System.Windows.Forms.TextBox _txtExpensesSec57;

        private System.Windows.Forms.TextBox _txtFMV115AD;

        private System.Windows.Forms.TextBox _txtFairMktValueCapAst115AD;

        private System.Windows.Forms.TextBox _txtForm10IEAAckNo;

        private System.Windows.Forms.TextBox _txtForm10IEAckNo1;

        private System.Windows.Forms.TextBox _txtForm10IFAAckNo;

        private System.Windows.Forms.TextBox _txtFormPlace;

        private TextBox _txtGrossTaxLiability;

        private System.Windows.Forms.TextBox _txtGrossTaxPayable;

        private System.Windows.Forms.TextBox _txtGrossTotalIncome;

        private TextBox _txtHPArrears;

        private TextBox _txtHPIncome;

        private System.Windows.Forms.TextBox _txtHealthEducationCess;

        private System.Windows.Forms.TextBox _txtINDSRTL_ARUNPRADESH;

        private System.Windows.Forms.TextBox _txtINDSRTL_ASSAM;

        private System.Windows.Forms.TextBox _txtINDSRTL_HP;

        private System.Windows.Forms.TextBox _txtINDSRTL_MANIPUR;

        private System.Windows.Forms.TextBox _txtINDSRTL_MEGHALAYA;

        private System.Windows.Forms.TextBox _txtINDSRTL_MIZORAM;

        private System.Windows.Forms.TextBox _txtINDSRTL_NAGALND;

        private System.Windows.Forms.TextBox _txtINDSRTL_TRIPURA;

        private System.Windows.Forms.TextBox _txtINDSRTL_UTTARANCHAL;

        private System.Windows.Forms.TextBox _txtINDSTRL_SIKKIM;

        private System.Windows.Forms.TextBox _txtITRDetails;

        private System.Windows.Forms.TextBox _txtIncBusTrustRefrd;

        private System.Windows.Forms.TextBox _txtIncChrgAtSpecialRate;

        private System.Windows.Forms.TextBox _txtIncInvstmntFundRefrd;

        private System.Windows.Forms.TextBox _txtIncNtFrmngPartOfTotalInc;

        private System.Windows.Forms.TextBox _txtIncSplRate;

        private System.Windows.Forms.TextBox _txtIncomeFrmOthSrc;

        private TextBox _txtInt234A;

        private TextBox _txtInt234B;

        private TextBox _txtInt234C;

        private System.Windows.Forms.TextBox _txtIntemediaryName;

        private TextBox _txtInterestIncome;

        private System.Windows.Forms.TextBox _txtIntermediaryCity;

        private global::System.Windows.Forms.TextBox _txtLLPIN;

        private TextBox _txtLTCG;

        private TextBox _txtLTCG15Per;

        private TextBox _txtLTCG20Per;

        private System.Windows.Forms.TextBox _txtLTCGBeforelowerB1B2115AD;

        private System.Windows.Forms.TextBox _txtLossesOfCrYear;

        private System.Windows.Forms.TextBox _txtLossesOfCurrentYear;

        private System.Windows.Forms.TextBox _txtMSMERegNo;

        private TextBox _txtMobileNo1;

        private global::System.Windows.Forms.TextBox _txtMobileNo2;

        private TextBox _txtNetTaxLiability;

        private System.Windows.Forms.TextBox _txtNetTaxPayable;

        private System.Windows.Forms.TextBox _txtNetTotalFromBP;

        private TextBox _txtNormalRateTax;

        private TextBox _txtNoticeNo;

        private System.Windows.Forms.TextBox _txtNumberOfFirms;

        private TextBox _txtOS68;

        private System.Windows.Forms.TextBox _txtOS69;

        private System.Windows.Forms.TextBox _txtOS69A;

        private System.Windows.Forms.TextBox _txtOS69B;

        private System.Windows.Forms.TextBox _txtOS69C;

        private TextBox _txtOS69D;

        private System.Windows.Forms.TextBox _txtOSDed58;

        private System.Windows.Forms.TextBox _txtOSDed58RaceHor;

        private System.Windows.Forms.TextBox _txtOSDed59;

        private System.Windows.Forms.TextBox _txtOSDed59RaceHor;

        private TextBox _txtOSOthers;

        private TextBox _txtOSPassInc;

        private TextBox _txtOSTaxRefund;

        private TextBox _txtOSTermDeposit;

        private System.Windows.Forms.TextBox _txtOSTot115BBE;

        private TextBox _txtOSTotSI;

        private TextBox _txtOS_SI_PassIncome;

        private TextBox _txtOSaggrtvaluewithoutcons562x;

        private TextBox _txtOSbnksaving;

        private TextBox _txtOSotherinterest;

        private global::System.Windows.Forms.TextBox _txtOldName;

        private global::System.Windows.Forms.TextBox _txtOrgName;

        private TextBox _txtOtherGrossIncome;

        private System.Windows.Forms.TextBox _txtOtherIncome;

        private System.Windows.Forms.TextBox _txtOtherIncomeOthSource;

        private System.Windows.Forms.TextBox _txtOtherSourceIncome;

        /// <summary>
        /// Backs the PAN box. PicNonEReturnAckno_Click and PicPrint_Click both stop with a message
        /// when it is empty.
        /// </summary>
        private TextBox _txtPAN;

        private TextBox _txtPFFromSpecifiedBusiness;

        private TextBox _txtPFFromSpeculativeBusiness;

        private TextBox _txtPGFromBusiness;

        private TextBox _txtPIN;

        private TextBox _txtPhoneNo;

        private System.Windows.Forms.TextBox _txtRaceHorseIncome;

        private TextBox _txtRebate;

        private global::System.Windows.Forms.TextBox _txtReceiptNo;

        private System.Windows.Forms.TextBox _txtReceiptRaceHorse;

        private System.Windows.Forms.TextBox _txtRecgnNumAllottedByDPIIT;

        private TextBox _txtRefund;

        private TextBox _txtRelief90;

        private TextBox _txtRelief91;

        private System.Windows.Forms.TextBox _txtRentUnrealised;

        private TextBox _txtRentalIncome;

        private System.Windows.Forms.TextBox _txtReprAadhar;

        private TextBox _txtReprAddress;

        private TextBox _txtReprName;

        private TextBox _txtSATaxPaid;

        private TextBox _txtSEBIRegNo;

        private TextBox _txtSITAXTotal;

        private TextBox _txtSTCG15Per;

        private TextBox _txtSTCG30Per;

        private TextBox _txtSTDCode;

        private TextBox _txtSTGCAppRate;

        private System.Windows.Forms.TextBox _txtSaleValue115AD;

        private global::System.Windows.Forms.TextBox _txtSchPTIIncome;

        private global::System.Windows.Forms.TextBox _txtSchPTITDS;

        private System.Windows.Forms.TextBox _txtSchSITotalIncome;

        private TextBox _txtSchdSITotal;

        private System.Windows.Forms.TextBox _txtSplIncome;

        private TextBox _txtSplRateTax;

        private TextBox _txtSurcharge;

        private System.Windows.Forms.TextBox _txtSurcharge12Perc;

        private TextBox _txtTCSPaid;

        private TextBox _txtTDSPaid;

        private TextBox _txtTRPAmount;

        private TextBox _txtTRPIDNo;

        private TextBox _txtTRPName;

        private System.Windows.Forms.TextBox _txtTaxPaid115JD;

        private TextBox _txtTaxPayable;

        private System.Windows.Forms.TextBox _txtTaxPayable115JD;

        private TextBox _txtTaxPayableOnTotalIncome;

        private System.Windows.Forms.TextBox _txtTaxPayableUnderSec115JC;

        private global::System.Windows.Forms.TextBox _txtTaxReliefAY;

        private System.Windows.Forms.TextBox _txtTaxesPaid;

        private System.Windows.Forms.TextBox _txtTaxesPaidToLA;

        private TextBox _txtTot562x;

        private System.Windows.Forms.TextBox _txtTotDeductInNorthEast;

        private global::System.Windows.Forms.TextBox _txtTotIncDTAAppl;

        private global::System.Windows.Forms.TextBox _txtTotIncDTANotAppl;

        private System.Windows.Forms.TextBox _txtTotSchedule80_IC;

        private global::System.Windows.Forms.TextBox _txtTotTaxOnFSI;

        private System.Windows.Forms.TextBox _txtTotal;

        private global::System.Windows.Forms.TextBox _txtTotal10AA;

        private System.Windows.Forms.TextBox _txtTotal30Perct;

        private System.Windows.Forms.TextBox _txtTotalAdditionalTax;

        private global::System.Windows.Forms.TextBox _txtTotalAdvanceTax;

        private System.Windows.Forms.TextBox _txtTotalAmtOfShare;

        private System.Windows.Forms.TextBox _txtTotalAnnualLetableValue;

        private System.Windows.Forms.TextBox _txtTotalBPlusC;

        private System.Windows.Forms.TextBox _txtTotalBalance;

        private System.Windows.Forms.TextBox _txtTotalCG;

        private System.Windows.Forms.TextBox _txtTotalCGTI;

        private System.Windows.Forms.TextBox _txtTotalHPIncome;

        private System.Windows.Forms.TextBox _txtTotalHousePropIncome;

        private System.Windows.Forms.TextBox _txtTotalIncItem13;

        private TextBox _txtTotalInterest;

        private System.Windows.Forms.TextBox _txtTotalInterestPayable;

        private System.Windows.Forms.TextBox _txtTotalOtherSourceIncome;

        private TextBox _txtTotalRelief;

        private global::System.Windows.Forms.TextBox _txtTotalRenumeration;

        private System.Windows.Forms.TextBox _txtTotalRenumeration2;

        private TextBox _txtTotalSTCG;

        private System.Windows.Forms.TextBox _txtTotalSec57;

        private global::System.Windows.Forms.TextBox _txtTotalTCS;

        private global::System.Windows.Forms.TextBox _txtTotalTaxRefund;

        private TextBox _txtTotalTaxesPaid;

        private System.Windows.Forms.TextBox _txtTotalVDABP;

        private System.Windows.Forms.TextBox _txtTotalVDACG;

        private global::System.Windows.Forms.TextBox _txtTxReliefUS90A;

        private global::System.Windows.Forms.TextBox _txtUD1;

        private System.Windows.Forms.TextBox _txtUD2;

        private System.Windows.Forms.TextBox _txtUD3;

        private System.Windows.Forms.TextBox _txtUD4;

        private System.Windows.Forms.TextBox _txtUD5;

        private System.Windows.Forms.TextBox _txtUD6;

        private System.Windows.Forms.TextBox _txtVDACG;

        private System.Windows.Forms.TextBox _txtWinningFromLotteries;

        private TextBox _txtanyotherpropinadeqcons562x;

        private TextBox _txtanyotherpropwithoutcons562x;

        private System.Windows.Forms.TextBox _txtdeemedEducation;

        private System.Windows.Forms.TextBox _txtdeemedIncome;

        private System.Windows.Forms.TextBox _txtdeemedTax;

        private TextBox _txtimmovpropinadeqcons562x;

        private TextBox _txtimmovpropwithoutcons562x;

        /// <summary>
        /// FillScheduleQD declares its own loop variable j, which hides this field inside that
        /// method.
        /// </summary>
        private int j;


		/// <summary>
		/// Returns a column's value as text and turns DBNull into an empty string. A column name
		/// that is not in the table makes the DataRow indexer throw ArgumentException.
		/// </summary>
		private static string DonationText(DataRow row, string column)
		{
			object value = row[column];
			// DBNull becomes an empty string, so cells and the category switch never see a DBNull
			// value.
			return Information.IsDBNull(value) ? "" : Conversions.ToString(value);
		}

		/// <summary>
		/// Writes one donation row at rowIndex. Columns 0 to 5 hold the payee text. After an
		/// optional ARN column come the cash, other, total and deductible amounts, the transaction
		/// reference and the IFSC code: columns 7 to 12 when withArn is true, 6 to 11 when it is
		/// false.
		/// </summary>
		private void FillDonationRow(SheetView sheet, int rowIndex, DataRow row, bool withArn)
		{
			// The grid grows one row at a time. This works because callers pass consecutive
			// indexes starting at 0.
			if (rowIndex >= sheet.RowCount)
			{
				// At most one row is added. An index two or more past the end would still be out
				// of range, so callers must keep the index no greater than RowCount.
				sheet.RowCount = sheet.RowCount + 1;
			}
			sheet.Cells[rowIndex, 0].Text = DonationText(row, "DonationFor");
			sheet.Cells[rowIndex, 1].Text = DonationText(row, "Address1");
			sheet.Cells[rowIndex, 2].Text = DonationText(row, "City");
			sheet.Cells[rowIndex, 3].Text = DonationText(row, "State");
			sheet.Cells[rowIndex, 4].Text = DonationText(row, "PinCode");
			sheet.Cells[rowIndex, 5].Text = DonationText(row, "PAN");
			// Marks where the amount block starts; every later column is an offset from this
			// value.
			int amountCol = 6;
			// Only the 50% with-limit grid has an ARN column. It shifts every later column right
			// by one, so amounts start at column 7 instead of 6.
			if (withArn)
			{
				sheet.Cells[rowIndex, 6].Text = DonationText(row, "ArnNbr");
				amountCol = 7;
			}
			// Value is set, not Text, so the cell holds a number such as 2000 rather than the
			// string "2000".
			sheet.Cells[rowIndex, amountCol].Value = Conversion.Val(row["CashDonation"].ToString());
			// The non-cash part is derived from the stored total minus the cash part. For example,
			// DonationAmt 5000 and CashDonation 2000 give 2000 cash, 3000 other and 5000 total.
			// Conversion.Val reads non-numeric text as 0.
			sheet.Cells[rowIndex, amountCol + 1].Value = Conversion.Val(row["DonationAmt"].ToString()) - Conversion.Val(row["CashDonation"].ToString());
			// The total is re-read from the two cells just written, so it always equals cash plus
			// other, even if the stored DonationAmt held text.
			sheet.Cells[rowIndex, amountCol + 2].Value = Conversion.Val(sheet.Cells[rowIndex, amountCol].Value) + Conversion.Val(sheet.Cells[rowIndex, amountCol + 1].Value);
			// The deductible amount is taken as stored and is not derived here from the total.
			sheet.Cells[rowIndex, amountCol + 3].Value = Conversion.Val(row["DonationDeductibleAmt"].ToString());
			// Reference and IFSC go in through ToString, so DBNull shows as empty, the same result
			// DonationText gives.
			sheet.Cells[rowIndex, amountCol + 4].Text = row["TransactionRefr"].ToString();
			sheet.Cells[rowIndex, amountCol + 5].Text = row["IFSCCode"].ToString();
		}

        /// <summary>
        /// The setter moves txtITRUAck_TextChanged from the old control to the new one, so
        /// replacing the control never leaves the handler attached to both.
        /// MethodImplOptions.Synchronized makes the setter lock on the form instance while it runs.
        /// </summary>
        internal virtual TextBox txtITRUAck
        {
            get { return _txtITRUAck; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates built from the same method on the same instance compare equal, so the
                // -= on the old control removes the handler that an earlier set added.
                EventHandler handler = txtITRUAck_TextChanged;
                if (_txtITRUAck != null)
                    _txtITRUAck.TextChanged -= handler;
                _txtITRUAck = value;
                if (_txtITRUAck != null)
                    _txtITRUAck.TextChanged += handler;
            }
        }

        /// <summary>
        /// Attaches txtITRUAddiTaxLia_TextChanged, so any change to this box's text, including
        /// writes by txtAggTaxLiaRefundNotIssue_TextChanged, recomputes the net amount payable.
        /// </summary>
        internal virtual TextBox txtITRUAddiTaxLia
        {
            get { return _txtITRUAddiTaxLia; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAddiTaxLia_TextChanged;
                if (_txtITRUAddiTaxLia != null)
                    _txtITRUAddiTaxLia.TextChanged -= handler;
                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                    _txtITRUAddiTaxLia.TextChanged += handler;
            }
        }

        /// <summary>
        /// This box starts the chain: its TextChanged runs txtAggTaxLiaRefundNotIssue_TextChanged,
        /// which recomputes the additional tax, the net payable and the tax due.
        /// </summary>
        internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get { return _txtITRUAggTaxLiaRefundNotIssue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAggTaxLiaRefundNotIssue_TextChanged;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= handler;
                _txtITRUAggTaxLiaRefundNotIssue = value;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += handler;
            }
        }

        /// <summary>
        /// No handler is attached, so setting this box's text does not recompute tax due by itself.
        /// The chain calls txtITRUTax140B_TextChanged directly for that.
        /// </summary>
        internal virtual TextBox txtITRUNetAmtPayable
        {
            get { return _txtITRUNetAmtPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUNetAmtPayable = value; }
        }

        /// <summary>
        /// Its TextChanged recomputes txtITRUTaxDue as the net payable minus this amount.
        /// </summary>
        internal virtual TextBox txtITRUTax140B
        {
            get { return _txtITRUTax140B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUTax140B_TextChanged;
                if (_txtITRUTax140B != null)
                    _txtITRUTax140B.TextChanged -= handler;
                _txtITRUTax140B = value;
                if (_txtITRUTax140B != null)
                    _txtITRUTax140B.TextChanged += handler;
            }
        }

        /// <summary>
        /// No handler is attached. Tax due is written by txtITRUTax140B_TextChanged and printed
        /// into Ack1i by the acknowledgement.
        /// </summary>
        internal virtual TextBox txtITRUTaxDue
        {
            get { return _txtITRUTaxDue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUTaxDue = value; }
        }
		/// <summary>
		/// No handler is attached. The acknowledgement prints this box into Ack1b.
		/// </summary>
		internal virtual TextBox txtITRUTotIncPartBTI
		{
			get
			{
				return _txtITRUTotIncPartBTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtITRUTotIncPartBTI = value;
			}
		}

        /// <summary>
        /// The acknowledgement prints this box into Ack1b1. No handler is attached.
        /// </summary>
        internal virtual TextBox txtITRUtotInconLastValidRet
        {
            get { return _txtITRUtotInconLastValidRet; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUtotInconLastValidRet = value; }
        }

        /// <summary>
        /// Backing fields for the updated-return boxes above. Each property's getter returns its
        /// field directly.
        /// </summary>
        private TextBox _txtITRUAck;

        private TextBox _txtITRUAddiTaxLia;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUNetAmtPayable;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;


		/// <summary>
		/// Computes the additional tax on the updated return and pushes the result down the chain.
		/// The base is the not-issued plus the issued liability minus the 234F amount. The rate
		/// depends on cboITRUTaxReturn.SelectedIndex and on whether txtDINNo holds text, with the
		/// higher rate when it does: index 0 gives 25% or 35%, 1 gives 50% or 60%, 2 gives 60% or
		/// 70%, and any other index, including -1 for no selection, gives 70% or 80%. For example,
		/// 8000 + 2000 − 1000 = 9000 at index 0 with no DIN gives 2250.
		/// </summary>
		private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
		{
			// Both boxes are zeroed before the calculation. Writing them can fire their own
			// TextChanged handlers, and txtITRUAddiTaxLia's handler recomputes the net payable
			// along the way.
			txtITRUAddiTaxLia.Text = Conversions.ToString(0);
			txtITRUNetAmtPayable.Text = Conversions.ToString(0);
			// Val reads blank or non-numeric boxes as 0. The 234F amount lowers the base here but
			// is not part of the net payable sum computed later.
			var AggAmt = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
			// A base of 0 or less, for example when the 234F amount exceeds the two liabilities
			// together, gives no additional tax.
			if (AggAmt > 0d)
			{
				if (cboITRUTaxReturn.SelectedIndex == 0)
				{
					// Math.Round on a double rounds halves to the nearest even number. A base of
					// 10 at 25% gives 2.5, which becomes 2; a base of 14 at 25% gives 3.5, which
					// becomes 4.
					txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.25));
					// Because of Trim, a DIN made only of spaces counts as blank. Any other text
					// switches to 35%, overwriting the 25% figure just written, so the box's text
					// can change twice.
					if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.35));
					}
				}
				else if (cboITRUTaxReturn.SelectedIndex == 1)
				{
					// From index 1 on, a single blank-DIN test chooses between the two rates, so
					// the box is written once.
					if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) == 0)
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.5));
					}
					else
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.6));
					}
				}
				else if (cboITRUTaxReturn.SelectedIndex == 2)
				{
					if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) == 0)
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.6));
					}
					else
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.7));
					}
				}
				else if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) == 0)
				{
					txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.7));
				}
				else
				{
					txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.8));
				}
			}
			else
			{
				txtITRUAddiTaxLia.Text = Conversions.ToString(0);
			}
			// Called directly because TextChanged fires only when the text actually changes. If
			// the new additional tax equals the old one, the net payable would otherwise not be
			// refreshed. It must run before the next call, which reads the net payable.
			txtITRUAddiTaxLia_TextChanged(null, null);
			// Tax due is computed from the net payable set just above.
			txtITRUTax140B_TextChanged(null, null);
		}

		/// <summary>
		/// Copies the acknowledgement number into txtReceiptNo and the updated-return date into
		/// mskRetDate. txtITRUAck and mskITRUDate both attach this handler, so a change to either
		/// one copies both values.
		/// </summary>
		private void txtITRUAck_TextChanged(object sender, EventArgs e)
		{
			txtReceiptNo.Text = txtITRUAck.Text;
			mskRetDate.Text = mskITRUDate.Text;
		}

		/// <summary>
		/// The net payable is the not-issued liability plus the issued liability plus the
		/// additional tax. Continuing the example above, 8000 + 2000 + 2250 gives 12250.
		/// </summary>
		private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
		{
			txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
		}

		/// <summary>
		/// Tax due is the net payable minus the 140B amount. With 12250 payable and 15000 paid, the
		/// result −2750 is first written and then replaced by 0.
		/// </summary>
		private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
		{
			txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
			if (Conversion.Val(txtITRUTaxDue.Text) < 0d)
			{
				txtITRUTaxDue.Text = Conversions.ToString(0);
			}
		}


        /// <summary>
        /// No handler is attached, so a new selection takes effect the next time an amount box or
        /// txtDINNo changes.
        /// </summary>
        internal virtual ComboBox cboITRUTaxReturn
        {
            get { return _cboITRUTaxReturn; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRUTaxReturn = value; }
        }

        /// <summary>
        /// The date box shares txtITRUAck_TextChanged with the acknowledgement number box.
        /// </summary>
        internal virtual MaskedTextBox mskITRUDate
        {
            get { return _mskITRUDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAck_TextChanged;
                if (_mskITRUDate != null)
                    _mskITRUDate.TextChanged -= handler;
                _mskITRUDate = value;
                if (_mskITRUDate != null)
                    _mskITRUDate.TextChanged += handler;
            }
        }
		/// <summary>
		/// Same detach-then-attach pattern, written with a local copy of the field. Its handler
		/// reruns the additional-tax calculation, so a change in the DIN switches the rate at once.
		/// </summary>
		internal virtual TextBox txtDINNo
		{
			get
			{
				return _txtDINNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtDINNo_TextChanged;
				var withEventsField_txtDINNo = _txtDINNo;
				if (withEventsField_txtDINNo != null)
				{
					withEventsField_txtDINNo.TextChanged -= obj;
				}
				_txtDINNo = value;
				withEventsField_txtDINNo = _txtDINNo;
				if (withEventsField_txtDINNo != null)
				{
					withEventsField_txtDINNo.TextChanged += obj;
				}
			}
		}

        /// <summary>
        /// The 234F amount is part of the additional-tax base, so this box attaches the chain's
        /// first handler.
        /// </summary>
        internal virtual TextBox txtITRU234F
        {
            get { return _txtITRU234F; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAggTaxLiaRefundNotIssue_TextChanged;
                if (_txtITRU234F != null)
                    _txtITRU234F.TextChanged -= handler;
                _txtITRU234F = value;
                if (_txtITRU234F != null)
                    _txtITRU234F.TextChanged += handler;
            }
        }

        /// <summary>
        /// The issued-liability box also starts the chain.
        /// </summary>
        internal virtual TextBox txtITRUAggTaxLiaRefundIssue
        {
            get { return _txtITRUAggTaxLiaRefundIssue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAggTaxLiaRefundNotIssue_TextChanged;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= handler;
                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += handler;
            }
        }

        private ComboBox _cboITRUTaxReturn;

        private MaskedTextBox _mskITRUDate;

        private TextBox _txtDINNo;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAggTaxLiaRefundIssue;


		/// <summary>
		/// Entering or clearing a DIN changes the rate, so the whole chain is run again.
		/// </summary>
		private void txtDINNo_TextChanged(object sender, EventArgs e)
		{
			txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
		}

        /// <summary>
        /// Fills the preview through WordPopulation and then sets the default cursor. This handler
        /// does not set the wait cursor first.
        /// </summary>
        private void PicPreview_Click(object sender, EventArgs e)
        {
            // Clears any Visual Basic error state left by earlier code before WordPopulation runs.
            ProjectData.ClearProjectError();
            try
            {
                WordPopulation();
                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                // This string labels the log entry for this handler.
                string functionName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref functionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Requires a PAN before it calls WordITRV_Preview. There is no try block, so an exception
        /// from WordITRV_Preview skips the cursor reset and leaves this handler with the wait
        /// cursor still showing.
        /// </summary>
        private void PicPrint_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                // MsgBox without a style argument shows only an OK button.
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                return;
            }

            this.Cursor = Cursors.WaitCursor;
            WordITRV_Preview();
            this.Cursor = Cursors.Default;
        }
        /// <summary>
        /// Each advance to the next cell appends one row to the FAB sheet, whichever row is
        /// current.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAB_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Splits a "code - name" value typed into column 0 at its hyphens. Part 0 stays in column
        /// 0 and part 1 goes to column 1, both trimmed. For example, "A - Alpha" gives "A" and
        /// "Alpha"; any text after a second hyphen is dropped.
        /// </summary>
        private void sprITR2SchFAB_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            // InStr is 1-based and returns 0 when there is no hyphen, so a result above 0 means a
            // hyphen appears somewhere in the text.
            if (Strings.InStr(sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                // Both splits work on the saved copy, so overwriting column 0 first does not
                // affect the part written to column 1.
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        /// <summary>
        /// Places the parts the other way round: part 1 goes to column 0 and part 0 to column 1, so
        /// "A - Alpha" becomes "Alpha" and "A". Once KeyDown has split the text, column 0 holds no
        /// hyphen and this handler does nothing for that key.
        /// </summary>
        private void sprITR2SchFAB_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        /// <summary>
        /// Records this grid in the shared TPITRMod1.activeSpread. Each MouseDown overwrites the
        /// previous value, so the field holds the grid pressed last.
        /// </summary>
        private void sprITR2SchFAB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }

        /// <summary>
        /// Same growth rule as the FAB sheet, applied to FAC.
        /// </summary>
        private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAC_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Same split as the FAB KeyDown handler, applied to the FAC sheet's active row.
        /// </summary>
        private void sprITR2SchFAC_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        /// <summary>
        /// Reversed placement, as in the FAB KeyUp handler.
        /// </summary>
        private void sprITR2SchFAC_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchFAC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAD_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Same split as the FAB KeyDown handler, applied to the FAD sheet's active row.
        /// </summary>
        private void sprITR2SchFAD_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        /// <summary>
        /// Reversed placement, as in the FAB KeyUp handler, for FAD.
        /// </summary>
        private void sprITR2SchFAD_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }

        private void sprITR2SchFAD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAD;
        }


        /// <summary>
        /// FAE appends rows on advance in the same way. No KeyDown or KeyUp split for FAE appears
        /// here.
        /// </summary>
        private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAE_Sheet1.RowCount += 1;

            }
        }
        private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAF_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Same split as the FAB KeyDown handler, for the FAF sheet.
        /// </summary>
        private void sprITR2SchFAF_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        /// <summary>
        /// Mirrors the KeyDown handler below, but writes the first part to column 1 and the second
        /// part back into column 0. "A - Alpha" ends up as "Alpha" in column 0 and "A" in column 1.
        /// </summary>
        private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
        {
            string val = "";
            // Fires on every key release. Once column 0 holds text without a hyphen, the split no
            // longer runs, so the cells are not swapped again on later keys.
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                // Split with limit -1 breaks on every hyphen and only parts 0 and 1 are kept. "A -
                // Alpha - B" loses " B". Text such as "A-" gives an empty part 1.
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// FAG grows on advance. No split handlers for it appear here.
        /// </summary>
        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;

            }
        }
        /// <summary>
        /// Recomputes four totals from the TR sheet. Column 3 is summed into txtTotTaxOnFSI and
        /// column 4 into txtTxReliefUS90A. Column 4 is also split by the section in column 5: "90"
        /// or "90A" goes to txtTotIncDTAAppl and "91" to txtTotIncDTANotAppl. For example, rows
        /// (100, 80, "90") and (200, 150, "91") give 300, 230, 80 and 150.
        /// </summary>
        public void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // All four boxes are set to 0 first because the loop adds onto their current text.
            txtTotTaxOnFSI.Text = Conversions.ToString(0d);
            txtTxReliefUS90A.Text = Conversions.ToString(0d);
            txtTotIncDTAAppl.Text = Conversions.ToString(0d);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0d);
            // The loop reads rows 0 to NonEmptyRowCount minus 1. With no rows holding data, count
            // is −1 and the boxes stay at 0.
            int count = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= count; i++)
            {
                // Operators.AddObject adds the raw cell Value to the Val of the running total,
                // using Visual Basic late-bound addition.
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                // The section test is exact and case-sensitive, so "90a" or " 90" counts in
                // neither DTAA box. The | operator evaluates both comparisons.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
                {
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
                else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
                {
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
            }
        }
        /// <summary>
        /// Acts on e.Row, the row whose combo closed, rather than the active row, and splits column
        /// 0 the same way as the KeyDown handler.
        /// </summary>
        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        /// <summary>
        /// Same split as the FAB KeyDown handler, for the TR sheet's active row.
        /// </summary>
        private void sprITR2SchdTR_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        /// <summary>
        /// Reversed placement, as in the FAB KeyUp handler, for the TR sheet.
        /// </summary>
        private void sprITR2SchdTR_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchdTR_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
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
        /// After any split, SetActiveCell moves to column 2 of the same row, past the code and name
        /// cells. The move happens even when no hyphen was found.
        /// </summary>
        private void sprSchITR2FA2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }

		/// <summary>
		/// The checked block makes RowCount++ throw OverflowException instead of wrapping if
		/// RowCount were at int.MaxValue. Otherwise it behaves like the += 1 in the other Advance
		/// handlers.
		/// </summary>
		private void sprSchITR2FA3_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					// sheetView refers to the same SheetView object, so incrementing its RowCount
					// changes the grid itself.
					SheetView sheetView = sprSchITR2FA3_Sheet1;
					sheetView.RowCount++;
				}
			}
		}

        /// <summary>
        /// Same split and move to column 2 as the FA2 handler, for FA3.
        /// </summary>
        private void sprSchITR2FA3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }

		private void sprSchITR2FA4_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					SheetView sheetView = sprSchITR2FA4_Sheet1;
					sheetView.RowCount++;
				}
			}
		}

        /// <summary>
        /// Same split and move to column 2 as the FA2 handler, for FA4.
        /// </summary>
        private void sprSchITR2FA4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchITR2FAA_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Same split and move to column 2 as the FA2 handler, for FAA.
        /// </summary>
        private void sprSchITR2FAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Unlike the FAA ComboCloseUp handler, this handler does not move the active cell after
        /// splitting.
        /// </summary>
        private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Same reversed placement as the KeyUp handler on the other grid: part 1 goes to column 0
        /// and part 0 goes to column 1.
        /// </summary>
        private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }
        /// <summary>
        /// Works on sprITR2SchFAB_Sheet1, the sheet used by the sprITR2SchFAB handlers above, and
        /// then moves to column 2 of e.Row.
        /// </summary>
        private void sprSchITR2FAB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
        }
        /// <summary>
        /// Same split and move as above, on sprITR2SchFAC_Sheet1.
        /// </summary>
        private void sprSchITR2FAC_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Same split and move as above, on sprITR2SchFAD_Sheet1.
        /// </summary>
        private void sprSchITR2FAD_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
        }
        /// <summary>
        /// Same split and move as above, on sprITR2SchFAF_Sheet1.
        /// </summary>
        private void sprSchITR2FAF_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Recomputes the trading account totals in column 6 and passes the result on to the profit
        /// and loss sheet. Conversion.Val reads empty or non-numeric cells as 0 and reads only the
        /// leading number of text, so "12abc" counts as 12.
        /// </summary>
        private void sprTrading_Change(object sender, ChangeEventArgs e)
        {
            // Row 5 is the sum of rows 2 to 4. For example, 100, 50 and 25 give 175. It must be
            // set before row 17, which reads it.
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[2, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[3, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 6].Value)));
            // Row 16 is the sum of rows 8 to 15. It must also be ready before row 17.
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[8, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[9, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[10, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[11, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[12, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[13, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[14, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[15, 6].Value)));
            // Row 17 = row 5 + row 6 + row 16. It reads the totals written just above, so the
            // order of these lines matters.
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString((Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[5, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[6, 6].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[16, 6].Value)));
            // Row 19 = row 17 + row 18.
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[17, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[18, 6].Value)));
            // Row 26 is the sum of rows 23 to 25, and row 39 is the sum of rows 28 to 38. Both are
            // needed by row 41.
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString((Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[23, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[24, 6].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 6].Value)));
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[28, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[29, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[30, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[31, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[32, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[33, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[34, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[35, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[36, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[37, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[38, 6].Value)));
            // Row 41 = row 19 minus rows 20, 21, 26, 39 and 40. For example, 1000 − 100 − 50 − 200
            // − 300 − 0 gives 350. This line must run after every total above.
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[19, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[20, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[21, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[26, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[39, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[40, 6].Value)));
            // The first profit and loss cell gets row 41 + row 43 from this sheet. The handler is
            // then called directly, so the profit and loss totals follow without an edit on that
            // sheet.
            sprPLAccount_Sheet1.Cells[0, 6].Value = (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[41, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[43, 6].Value)));
            sprPLAccount_Change(null, null);
        }

        /// <summary>
        /// Dividend income is the sum of the two dividend boxes. For example, 1200 and 300 give
        /// 1500, and a blank box counts as 0.
        /// </summary>
        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }

		/// <summary>
		/// Adds the five 562x boxes, reading each one again on every run, so the result does not
		/// depend on which box changed. For example, 1000, 0, 500, 0 and 250 give 1750.
		/// </summary>
		private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
		{
			txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
		}

    /// <summary>
    /// Adds txtOSbnksaving, txtOSTermDeposit, txtOSTaxRefund, txtOSotherinterest and txtOSPassInc
    /// through Val. For example, 400, 600 and three blanks give 1000.
    /// </summary>
    private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
    {
        txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text));
    }
    }
}
