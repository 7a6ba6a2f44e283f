/*
 * Loads an assessee's donation and stock-quantity records for the current year into FarPoint
 * grids, and keeps the form's grids and text boxes in step while the user edits them. The fill
 * methods put each query in the shared TPITRMod1.strsql, built from TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY. They write rows from the top of each grid and then call that grid's Change
 * handler to refresh its totals. Schedule-grid handlers split a picked "code - name" entry across
 * the first two columns, add rows as the user advances, and record the clicked grid in
 * TPITRMod1.activeSpread.
 */
using Interaction = Microsoft.VisualBasic.Interaction;
using BriteRex.API21;
using ElveTra.My;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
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
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms.VisualStyles;
using System.Windows.Forms;
using System;
using Word = Microsoft.Office.Interop.Word;
using global::FarPoint.Win.Spread;
using global::FarPoint.Win;
using global::Microsoft.VisualBasic.CompilerServices;
using global::Microsoft.VisualBasic;
using global::System.Collections.Generic;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson;

// Members that the files of frmITR5U_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR5U_25
    {

		/// <summary>
		/// Fills the four section 80G grids from the Donation table and two more grids from the
		/// Donation80GGA table, for the assessee and year held in TPITRMod1. Cells are written from
		/// row 0 downwards and nothing is cleared first, so rows below the last loaded one keep
		/// whatever they held. Each grid's Change handler runs after its rows are written, so its
		/// totals reflect the newly loaded values.
		/// </summary>
		private void FillDonations()
		{
			DataTable dataTable = new DataTable();
			// Each grid keeps its own row counter, so rows fill from the top of each grid with no
			// gaps, whatever the source order.
			int rowGA = 0;
			int rowGB = 0;
			int rowGC = 0;
			int rowGD = 0;

			// The year text passes through SqlText, so a quote inside it cannot end the literal.
			// The assessee number is an integer and goes in as its ToString. The query is stored
			// in the shared TPITRMod1.strsql before Connect.GetTable runs it.
			TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				// Rows are visited in the order the query returns them. Within each grid that
				// order becomes the row order, because each counter only moves forward.
				for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
				{
					DataRow row = dataTable.Rows[i];
					// The category is read through DonationText, so a DBNull category reaches the
					// switch as an empty string and is never passed as DBNull.
					string donation = DonationText(row, "strDonation");
					// Categories not listed here are skipped silently and appear in no grid.
					switch (donation)
					{
						// Matching is exact and case-sensitive, because a C# string switch
						// compares ordinally. "Clean Ganga Fund" goes to the 100% without-limit
						// grid, but "clean ganga fund", or the same name with a trailing space,
						// matches no case and is dropped.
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
							// The counter moves only after a row is written. Three 100% donations
							// therefore land in rows 0, 1 and 2 of this grid, even if rows of
							// other categories sit between them in the source.
							FillDonationRow(spr80GA_Sheet1, rowGA, row, false);
							rowGA++;
							break;
						// These named funds and the generic 50% without-limit text all go to the
						// 80GB grid, which uses the same column layout as 80GA.
						case "Prime Minister's Drought Relief Fund":
						case "Jawaharlal Nehru Memorial Fund":
						case "Indira Gandhi Memorial Trust":
						case "Rajiv Gandhi Foundation":
						case "Donations deductible 50% of without Qualifying amount":
							FillDonationRow(spr80GB_Sheet1, rowGB, row, false);
							rowGB++;
							break;
						// Only this exact text reaches the 100% with-limit grid; no named fund
						// maps here.
						case "Donations deductible 100% of Qualifying amount":
							FillDonationRow(spr80GC_Sheet1, rowGC, row, false);
							rowGC++;
							break;
						case "Donations deductible 50% of Qualifying amount":
							// This is the one call that passes true. Only the 80GD grid therefore
							// gets the ARN column, and its amounts start one column later.
							FillDonationRow(spr80GD_Sheet1, rowGD, row, true);
							rowGD++;
							break;
					}
				}
			}
			// The change handlers are called with null arguments to recompute grid totals. They
			// run even when no donations were found.
			spr80GB_Change(null, null);
			// Each handler is called once here with null sender and arguments. Their order is GB,
			// GA, GC, GD, after all four grids have been filled.
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);

			// The 80RA grid is filled from the Donation80GGA table. Its first column is
			// DonationFor, with no category column.
			TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= dataTable.Rows.Count - 1; i++)
			{
				// The grid grows once the index reaches the second-last row, so one row is always
				// left below the loaded data.
				if (i >= spr80RA_Sheet1.RowCount - 1)
				{
					// For example, with RowCount 3, indexes 0 and 1 fit. Index 2 reaches RowCount
					// - 1, so the grid grows to 4 and row 3 stays blank below the data.
					spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1;
				}
				DataRow row = dataTable.Rows[i];
				// Values are copied as raw ToString text with no Val conversion, so amounts appear
				// exactly as stored. DBNull.ToString gives an empty string, so null fields show as
				// blank cells.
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
			// The handler runs after all rows are written, so it computes totals once over the
			// complete data.
			spr80RA_Change(null, null);

			// The same Donation80GGA rows are fetched a second time for the 80GGA grid. This loop
			// grows and fills its own grid independently of the 80RA grid.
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
				// Here column 0 holds the strDonation category, which shifts every other field one
				// column to the right compared with the 80RA grid. For example, DonationEligible
				// lands in column 10 instead of 9.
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
			// Refreshes the 80GGA totals after the load, in the same way as the call that follows
			// the 80RA grid.
			spr80GGA_Change(null, null);
		}
        /// <summary>
        /// Fills the goods-traded, raw-material and finished-product grids from the three Form3CD
        /// quantity tables for the current assessee and year, one table after another. No Change
        /// handler is called afterwards, and rows beyond the loaded count are left as they were.
        /// </summary>
        private void FillScheduleQD()
        {
            DataTable dt = new DataTable();
            TPITRMod1.strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            string Ustr;
            // The upper bound is taken once, before the loop starts. The loop runs zero times on
            // an empty result.
            var loopTo = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo; j++)
            {
                // Unlike the donation grids, this grid grows only when the index is past the last
                // row, so no spare row is added. For example, with RowCount 2, rows 0 and 1 are
                // overwritten and index 2 grows the grid to 3.
                if (j > sprGoodsTraded_Sheet1.RowCount - 1)
                {
                    sprGoodsTraded_Sheet1.RowCount += 1;
                }

                // Reset for every row, so a row without a hyphenated unit does not inherit the
                // previous row's unit.
                Ustr = "";
                // The & operator evaluates both tests. A DBNull unit reads as an empty string,
                // which has no hyphen, so the unit cell stays blank.
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    // Only the text between the first and second hyphen is kept, so "A-B" shows
                    // "B" and "A-B-C" also shows "B". A value with no hyphen leaves the unit
                    // blank.
                    Ustr = dt.Rows[j]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                // IIf evaluates both branches before choosing. A DBNull field becomes an empty
                // string here instead of reaching the cell as DBNull.
                sprGoodsTraded_Sheet1.Cells[j, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ItemName"]), "", dt.Rows[j]["ItemName"]));
                sprGoodsTraded_Sheet1.Cells[j, 1].Text = Ustr;
                sprGoodsTraded_Sheet1.Cells[j, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["OpeningStock"]), "", dt.Rows[j]["OpeningStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PurchasePreviousYr"]), "", dt.Rows[j]["PurchasePreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["SalesPreviousYr"]), "", dt.Rows[j]["SalesPreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ClosingStock"]), "", dt.Rows[j]["ClosingStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            TPITRMod1.strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            // Clear empties the previous table's rows, and then dt is pointed at the new table
            // that Connect.GetTable returns.
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo1 = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo1; j++)
            {
                // This uses the same grow-only-when-needed rule as the goods-traded grid, so the
                // raw-material grid ends with no spare row either.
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
                // The raw percentage is written first, so the next step can read it back from the
                // cell.
                sprRawmaterial_Sheet1.Cells[j, 8].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PercentYield"]), "", dt.Rows[j]["PercentYield"]));
                // The stored yield is a whole percentage, but the cell shows a fraction. For
                // example, 85 is written back as 0.85. Zero, negative or blank values are left as
                // they were loaded.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) > 0d)
                {
                    // The value is read back from the cell, not from the database field, and
                    // divided by 100. For example, 12.5 becomes 0.125.
                    sprRawmaterial_Sheet1.Cells[j, 8].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) / 100d);
                }

                // Shortage or excess goes in column 9, after the two yield columns, so this sheet
                // is three columns wider than the goods-traded sheet.
                sprRawmaterial_Sheet1.Cells[j, 9].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            // Finished products use a third layout. It has a manufactured-quantity column in place
            // of consumption and the two yield columns.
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
                sprFinishedProduct_Sheet1.Cells[j, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["OpeningStock"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["PurchasePreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["QuanMfgPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["SalesPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ClosingStock"].ToString()));
                // Val reads a leading number and stops at the first character it cannot parse. For
                // example, "12.5 kg" would show 12.5.
                sprFinishedProduct_Sheet1.Cells[j, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ShortageOrExcess"].ToString()));
            }
        }
        /// <summary>
        /// These controls are plain fields with no event wiring here, so assigning a new control to
        /// one attaches no handler.
        /// </summary>
        internal System.Windows.Forms.TabPage TabPage29;
        internal System.Windows.Forms.TabPage TabPage30;
        internal System.Windows.Forms.ComboBox cboAgrOFAllAmtsRcvd;
        internal System.Windows.Forms.ComboBox cboAgrOFAllPayMade;
        internal System.Windows.Forms.ComboBox cboCapacity;
        internal System.Windows.Forms.ComboBox cboIncDclrdUs;
        internal System.Windows.Forms.ComboBox cboTotalSalesExcOneCr;
        internal System.Windows.Forms.CheckBox chkAccountAuditFlag;
        internal System.Windows.Forms.Label lbl44AESal;

		/// <summary>
		/// The setter moves the four handlers from the old grid to the new one. It detaches them
		/// before the backing field is replaced, then attaches them to the new value. Reassigning
		/// the same grid therefore leaves each handler attached once, and assigning null only
		/// detaches. Synchronized locks the form instance while the setter runs.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
		{
			get { return _sprCG112A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_sprCG112A != null)
				{
					_sprCG112A.Advance -= sprCG112A_Advance;
					_sprCG112A.Change -= sprCG112A_Change;
					_sprCG112A.EditChange -= sprCG112A_EditChange;
					((System.Windows.Forms.Control)_sprCG112A).MouseDown -= sprCG112A_MouseDown;
				}
				_sprCG112A = value;
				if (_sprCG112A != null)
				{
					_sprCG112A.Advance += sprCG112A_Advance;
					_sprCG112A.Change += sprCG112A_Change;
					_sprCG112A.EditChange += sprCG112A_EditChange;
					((System.Windows.Forms.Control)_sprCG112A).MouseDown += sprCG112A_MouseDown;
				}
			}
		}
        /// <summary>
        /// This is the sheet view that the handlers and fill code read and write. It is a separate
        /// field that the grid property's setter does not touch, so replacing the grid leaves this
        /// reference unchanged.
        /// </summary>
        internal FarPoint.Win.Spread.SheetView sprCG112A_Sheet1;

		/// <summary>
		/// Uses the same handler-moving setter as the 112A grid, wired to the 115AD handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
		{
			get { return _sprCG115AD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_sprCG115AD != null)
				{
					_sprCG115AD.Change -= sprCG115AD_Change;
					_sprCG115AD.EditChange -= sprCG115AD_EditChange;
					_sprCG115AD.Advance -= sprCG115AD_Advance;
					((System.Windows.Forms.Control)_sprCG115AD).MouseDown -= sprCG115AD_MouseDown;
				}
				_sprCG115AD = value;
				if (_sprCG115AD != null)
				{
					_sprCG115AD.Change += sprCG115AD_Change;
					_sprCG115AD.EditChange += sprCG115AD_EditChange;
					_sprCG115AD.Advance += sprCG115AD_Advance;
					((System.Windows.Forms.Control)_sprCG115AD).MouseDown += sprCG115AD_MouseDown;
				}
			}
		}
        internal FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1;
        /// <summary>
        /// The 112A boxes are plain fields. Several 115AD boxes are properties that only store
        /// their backing field under a lock and attach no handlers.
        /// </summary>
        internal System.Windows.Forms.TextBox txtAcquisitionCost112A;
        /// <summary>
        /// Setting this property stores the new box and nothing else; no TextChanged handler is
        /// moved.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD { get => _txtAcquisitionCost115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtAcquisitionCost115AD = value; }
        internal System.Windows.Forms.TextBox txtBalance112A;
        internal System.Windows.Forms.TextBox txtBalance115AD;
        internal System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A;
        internal System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD;
        internal System.Windows.Forms.TextBox txtDeductions112A;

        internal virtual System.Windows.Forms.TextBox txtDeductions115AD { get => _txtDeductions115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtDeductions115AD = value; }
        internal System.Windows.Forms.TextBox txtExpExclCnctTransfer112A;

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD { get => _txtExpExclCnctTransfer115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtExpExclCnctTransfer115AD = value; }
        internal System.Windows.Forms.TextBox txtFMV112A;

        internal virtual System.Windows.Forms.TextBox txtFMV115AD { get => _txtFMV115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtFMV115AD = value; }
        internal System.Windows.Forms.TextBox txtFairMktValueCapAst112A;

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD { get => _txtFairMktValueCapAst115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtFairMktValueCapAst115AD = value; }
        internal System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A;

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD { get => _txtLTCGBeforelowerB1B2115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtLTCGBeforelowerB1B2115AD = value; }

		/// <summary>
		/// Every text change in this box runs txtExpenditureIncome_TextChanged, a handler whose
		/// name refers to a different box. The setter detaches it from the old box before attaching
		/// it to the new one.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtNetAgriIncRelateToRule7
		{
			get { return _txtNetAgriIncRelateToRule7; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtNetAgriIncRelateToRule7 != null)
				{
					_txtNetAgriIncRelateToRule7.TextChanged -= txtExpenditureIncome_TextChanged;
				}
				_txtNetAgriIncRelateToRule7 = value;
				if (_txtNetAgriIncRelateToRule7 != null)
				{
					_txtNetAgriIncRelateToRule7.TextChanged += txtExpenditureIncome_TextChanged;
				}
			}
		}
        internal System.Windows.Forms.TextBox txtSalRemrtnToPartnerFirm;
        internal System.Windows.Forms.TextBox txtSaleValue112A;

        internal virtual System.Windows.Forms.TextBox txtSaleValue115AD { get => _txtSaleValue115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtSaleValue115AD = value; }

        /// <summary>
        /// Uses the same handler-moving pattern, written with a local copy of the backing field.
        /// The old box loses txtTotalIncItem13_TextChanged and the new box gains it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalIncItem13
        {
            get => _txtTotalIncItem13;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtTotalIncItem13 = _txtTotalIncItem13;
                if (withEventsField_txtTotalIncItem13 != null)
                {
                    withEventsField_txtTotalIncItem13.TextChanged -= txtTotalIncItem13_TextChanged;
                }

                _txtTotalIncItem13 = value;
                // The local is reloaded from the field after assignment, so the attach acts on the
                // new box rather than the old one.
                withEventsField_txtTotalIncItem13 = _txtTotalIncItem13;
                if (withEventsField_txtTotalIncItem13 != null)
                {
                    withEventsField_txtTotalIncItem13.TextChanged += txtTotalIncItem13_TextChanged;
                }
            }
        }


		/// <summary>
		/// Used for the donation cells and the category switch. Reading a column that the table
		/// lacks throws from the DataRow indexer, so every column named by a caller must exist in
		/// the query result.
		/// </summary>
		private static string DonationText(DataRow row, string column)
		{
			object value = row[column];
			// DBNull becomes an empty string, so cells and the category switch never see a DBNull
			// value.
			return Information.IsDBNull(value) ? "" : Conversions.ToString(value);
		}

		/// <summary>
		/// Writes one donation record into the given sheet at the given row. Without ARN, columns 0
		/// to 5 hold text, then cash is 6, other 7, total 8, deductible 9, reference 10 and IFSC
		/// 11. With ARN, column 6 holds the ARN and every later field moves one column right,
		/// ending with IFSC in 12.
		/// </summary>
		private void FillDonationRow(SheetView sheet, int rowIndex, DataRow row, bool withArn)
		{
			// The grid grows one row at a time. This works because callers pass consecutive
			// indexes starting at 0.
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
			// Only the 50% with-limit grid has an ARN column. It shifts every later column right
			// by one, so amounts start at column 7 instead of 6.
			if (withArn)
			{
				sheet.Cells[rowIndex, 6].Text = DonationText(row, "ArnNbr");
				amountCol = 7;
			}
			// Amounts go into Value as doubles from Val, so a blank cash field becomes 0 rather
			// than an empty cell.
			sheet.Cells[rowIndex, amountCol].Value = Conversion.Val(row["CashDonation"].ToString());
			// The non-cash part is derived from the stored total minus the cash part. For example,
			// DonationAmt 5000 and CashDonation 2000 give 2000 cash, 3000 other and 5000 total.
			// Conversion.Val reads non-numeric text as 0.
			sheet.Cells[rowIndex, amountCol + 1].Value = Conversion.Val(row["DonationAmt"].ToString()) - Conversion.Val(row["CashDonation"].ToString());
			// The total is re-read from the two cells just written, so it always equals cash plus
			// other, even if the stored DonationAmt held text.
			sheet.Cells[rowIndex, amountCol + 2].Value = Conversion.Val(sheet.Cells[rowIndex, amountCol].Value) + Conversion.Val(sheet.Cells[rowIndex, amountCol + 1].Value);
			// The deductible amount is taken as stored; it is not recomputed from the category's
			// percentage here.
			sheet.Cells[rowIndex, amountCol + 3].Value = Conversion.Val(row["DonationDeductibleAmt"].ToString());
			// Reference and IFSC are copied as plain text through ToString, so a DBNull field
			// shows as an empty cell.
			sheet.Cells[rowIndex, amountCol + 4].Text = row["TransactionRefr"].ToString();
			sheet.Cells[rowIndex, amountCol + 5].Text = row["IFSCCode"].ToString();
		}

        /// <summary>
        /// Makes a value fit inside a single-quoted MySQL literal by doubling backslashes and
        /// single quotes. Null becomes an empty literal.
        /// </summary>
        private static string SqlText(string value)
        {
            // For example, it's becomes it''s, and a\b becomes a\\b. The caller still supplies the
            // surrounding quotes.
            return value == null ? "" : value.Replace("\\", "\\\\").Replace("'", "''");
        }
		/// <summary>
		/// Runs the Word preview through WordPopulation and then restores the default cursor. Any
		/// exception is recorded with ProjectData.SetProjectError, logged and reported through
		/// ClsError under a fixed function name, and then the VB error state is cleared. On that
		/// path the cursor line is skipped.
		/// </summary>
		private void PicPreview_Click(object sender, EventArgs e)
		{
			ProjectData.ClearProjectError();
			try
			{
				this.WordPopulation();
				this.Cursor = Cursors.Default;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				// The name is held in a local because LogError takes it by reference.
				string StrFunName = "frmITR3 - PicPreview_Click";
				ClsError.LogError(ref StrFunName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
        /// <summary>
        /// Stops with a message when the PAN box is empty. The comparison is an exact match against
        /// "", so a PAN made only of spaces passes. The preview then runs with the wait cursor
        /// shown.
        /// </summary>
        private void PicPrint_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }
            Cursor = Cursors.WaitCursor;
            WordITRV_Preview();
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// Each forward advance appends one row to the FAB sheet, whichever row is current.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAB_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// On key down, a hyphenated entry in column 0 of the active row is split. The text before
        /// the first hyphen stays in column 0 and the next part goes to column 1. For example, "X1
        /// - Sample" leaves "X1" and "Sample".
        /// </summary>
        private void sprITR2SchFAB_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string strCountry = "";
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                strCountry = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }

        /// <summary>
        /// The key-up split writes the parts the other way round: text before the hyphen goes to
        /// column 1 and text after it to column 0. After a key-down split, column 0 holds only the
        /// part before the first hyphen. For that same keystroke this handler finds no hyphen and
        /// changes nothing.
        /// </summary>
        private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Records the FAB grid as the shared TPITRMod1.activeSpread on any mouse press.
        /// </summary>
        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }

        /// <summary>
        /// Applies the same one-row-per-forward-advance rule to the FAC sheet.
        /// </summary>
        private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAC_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Splits the FAC entry in the same way on key down: the code goes to column 0 and the part
        /// after the hyphen to column 1.
        /// </summary>
        private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Uses the reversed order, as in the FAB key-up handler: before-hyphen text goes to column
        /// 1 and after-hyphen text to column 0.
        /// </summary>
        private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Makes the FAC grid the shared active spread.
        /// </summary>
        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        /// <summary>
        /// Appends a FAD row on each forward advance.
        /// </summary>
        private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAD_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Splits the FAD entry into code and name on key down, using the active row because key
        /// events carry no row.
        /// </summary>
        private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Runs the reversed FAD split on key up. It acts only if column 0 still holds a hyphen.
        /// </summary>
        private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

		/// <summary>
		/// Makes the FAD grid the shared active spread.
		/// </summary>
		private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAD;
		}

        /// <summary>
        /// Appends one FAE row on each forward advance.
        /// </summary>
        private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAE_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Appends one FAF row on each forward advance.
        /// </summary>
        private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAF_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Splits the FAF entry into code and name on key down.
        /// </summary>
        private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Runs the reversed FAF split on key up: the part before the hyphen goes to column 1.
        /// </summary>
        private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Appends one FAG row on each forward advance.
        /// </summary>
        private void sprITR2SchFAG_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Totals the foreign tax columns and splits the relief in column 4 by the section code in
        /// column 5.
        /// </summary>
        public void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // All four totals restart at 0 on every call, so repeated Change events do not add the
            // same rows twice.
            txtTotTaxOnFSI.Text = Conversions.ToString(0);
            txtTxReliefUS90A.Text = Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0);
            // With an empty sheet, lastRow is -1 and the loop body never runs, which leaves all
            // four totals at 0. Checked makes an overflow throw rather than wrap.
            int lastRow = checked(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
            int row = 0;
            while (true)
            {
                if (row > lastRow)
                {
                    break;
                }

                // AddObject adds the raw cell value to the running number, unlike the Val
                // conversion used elsewhere.
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[row, checked((short)(3))].Value));
                // Column 4 is summed for every row into the relief total, and again below into one
                // of the two treaty totals. For example, 500 coded "90" and 200 coded "91" give
                // relief 700, applicable 500 and not applicable 200.
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[row, checked((short)(4))].Value));
                // Only "90" and "90A" count as treaty-applicable and only "91" as not applicable.
                // Rows with any other code, or none, fall into neither total.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(5))].Text, "90", TextCompare: false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(5))].Text, "90A", TextCompare: false) == 0)
                {
                    // Here the cell goes through Val, so blank or non-numeric text adds 0.
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(4))].Value)));
                }
                else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(5))].Text, "91", TextCompare: false) == 0)
                {
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(4))].Value)));
                }
                checked
                {
                    ++row;
                }
            }
        }

        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strCountry = "";
            // A chosen entry of the form "code - name" is split into the code in column 0 and the
            // name in column 1. The hyphen check guarantees that index 1 exists. Text after a
            // second hyphen is dropped. Once split, column 0 has no hyphen left, so later events
            // leave the row alone.
            if (sprITR2SchdTR_Sheet1.Cells[e.Row, checked((short)(0))].Text.Contains("-"))
            {
                strCountry = sprITR2SchdTR_Sheet1.Cells[e.Row, checked((short)(0))].Text;
                sprITR2SchdTR_Sheet1.Cells[e.Row, checked((short)(0))].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[e.Row, checked((short)(1))].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }

        /// <summary>
        /// Splits the entry the same way on key down, using the active row instead of an event row.
        /// </summary>
        private void sprITR2SchdTR_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string strCountry;
            strCountry = "";
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text.Contains("-"))
            {
                strCountry = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(1))].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }

        /// <summary>
        /// The key-up split here is also reversed: the code goes to column 1 and the name to column
        /// 0.
        /// </summary>
        private void sprITR2SchdTR_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string strCountry;
            strCountry = "";
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text.Contains("-"))
            {
                strCountry = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(1))].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }

        /// <summary>
        /// Records this grid as the shared active spread, so code elsewhere that uses
        /// TPITRMod1.activeSpread acts on it.
        /// </summary>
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
        /// Splits a picked hyphenated FA2 entry into columns 0 and 1, then places the cursor in
        /// column 2 of the same row whether or not a split happened.
        /// </summary>
        private void sprSchITR2FA2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            string strVal = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
                strVal = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);

                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]); ;
            }
            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }

		/// <summary>
		/// Appends one FA3 row on each forward advance.
		/// </summary>
		private void sprSchITR2FA3_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchITR2FA3_Sheet1.RowCount += 1;
			}
		}

        /// <summary>
        /// Splits a picked FA3 entry into code and name, then places the cursor in column 2 of that
        /// row.
        /// </summary>
        private void sprSchITR2FA3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            string strVal = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
                strVal = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);

                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]); ;
            }
            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }

		/// <summary>
		/// Appends one FA4 row on each forward advance.
		/// </summary>
		private void sprSchITR2FA4_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchITR2FA4_Sheet1.RowCount += 1;
			}
		}

        /// <summary>
        /// Splits a picked FA4 entry into code and name, then places the cursor in column 2 of that
        /// row.
        /// </summary>
        private void sprSchITR2FA4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            string strVal = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
                strVal = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);

                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]); ;
            }
            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Returns at once for a backward advance. Both locals name the same sheet, so exactly one
        /// row is added.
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
        /// Splits the picked entry the same way, then always moves focus to column 2, even when
        /// nothing was split.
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
            // SetActiveCell runs outside the "-" check, so closing the list without a valid pick
            // still moves focus to column 2.
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Splits the FAA entry into code and name on key down, using the active row.
        /// </summary>
        private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Runs the reversed FAA split on key up; it acts only while column 0 still has a hyphen.
        /// </summary>
        private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Makes the FAA grid the shared active spread.
        /// </summary>
        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

        /// <summary>
        /// Acts on the sprITR2SchFAB sheet: it splits the picked hyphenated entry into the code in
        /// column 0 and the name in column 1.
        /// </summary>
        private void sprSchITR2FAB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strCountry = "";
            if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                strCountry = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
            // Focus moves to column 2 after a selection, skipping the name column that was just
            // filled.
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Splits a picked FAC entry into code and name, then places the cursor in column 2 of that
        /// row.
        /// </summary>
        private void sprSchITR2FAC_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Splits a picked FAD entry into code and name, then places the cursor in column 2 of that
        /// row.
        /// </summary>
        private void sprSchITR2FAD_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Splits a picked FAF entry into code and name, then places the cursor in column 2 of that
        /// row.
        /// </summary>
        private void sprSchITR2FAF_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Recomputes the subtotals in column 6 of the trading sheet from its input rows and passes
        /// the result on to the profit and loss sheet. Each total cell is overwritten on every
        /// call, so a value typed into one is replaced at the next change.
        /// </summary>
        private void sprTrading_Change(object sender, ChangeEventArgs e)
        {
            // The totals are built in order: row 5 first, then row 16, then row 17 from 5, 6 and
            // 16, then row 19 from 17 and 18. Any reordering would read a subtotal that has not
            // yet been refreshed. Conversion.Val turns blank or non-numeric cells into 0.
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            // Row 16 sums rows 8 to 15.
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            // Row 17 adds rows 5, 6 and 16. For example, 300 + 50 + 150 gives 500.
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));
            // Row 19 adds row 18 to the subtotal in row 17.
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            // Row 26 sums rows 23 to 25. It is one of the amounts that row 41 subtracts.
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));
            // Row 39 sums the eleven rows 28 to 38, and it is also subtracted in row 41.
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

        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            // The dividend total is rebuilt from both boxes whenever this one changes. Val reads a
            // leading number, so "12abc" counts as 12 and a blank box as 0.
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }

        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
        {
            // Sums the five 562x boxes into txtTot562x whenever this box changes. The other four
            // boxes are read as they currently stand.
            txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
        }

        private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
        {
            // Interest income is rebuilt as the sum of the five txtOS boxes named here, each read
            // through Val, whenever this box changes.
            txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text));
        }
    }
}
