/*
 * Lays out the details grid sprITRDetails_Sheet1 inside group box grbITRDetails according to the
 * string in ITRDetailsTag, then hands off to ITRDetailsLoad. A single switch on the tag sets the
 * box caption, the column count, and each column's header, width and cell type. Some tags also
 * pre-fill fixed row captions or swap in a larger box. ITRDetailsTag must be set before the call,
 * and ITRDetailsLoad runs only after the grid and box are fully configured, so it sees the final
 * layout.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Graphics;
using Path = System.IO.Path;

namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Applies defaults first: two columns, a 540x196 box at (391, 221), shown. The matching
		/// case then overrides only what it needs. Anything a case does not touch keeps the state
		/// left by an earlier call, such as row count, cell contents and the width or cell type of
		/// a column that case skips.
		/// </summary>
		void ITRDetailsSheet()
		{
			// Stays null unless the LTCG deduction block assigns it; that block is its only
			// reader.
			string[] arrSection = null;
			// One text cell type and one number cell type are shared by every column that needs
			// them in this call.
			var txtCell = new TextCellType();
			// Zero decimal places, so every amount column built from this cell type holds whole
			// numbers.
			var numCell = new NumberCellType()
			{
				DecimalPlaces = 0
			};
			// Baseline column count. Cases that index Columns[2] or higher raise it before
			// touching those columns, because indexing past the current count would fail.
			sprITRDetails_Sheet1.Columns.Count = 2;
			grbITRDetails.Size = new Size(540, 196);
			grbITRDetails.Location = new Point(391, 221);
			grbITRDetails.Visible = true;
			// A null tag becomes "", which matches no case. The grid then keeps the two-column
			// default plus whatever labels it already had.
			switch (ITRDetailsTag ?? "")
			{
				// Like the other two-column cases that set no cell type, column 1 keeps whatever
				// cell type it already had.
				case "ER_Expenses":
					{
						grbITRDetails.Text = "Other Expenses";
						sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
						sprITRDetails_Sheet1.Columns[0].Width = 250f;
						sprITRDetails_Sheet1.Columns[1].Label = "Amount";
						sprITRDetails_Sheet1.Columns[1].Width = 150f;
						break;
					}
				case "ER_OthInc":
					{
						grbITRDetails.Text = "Other Income";
						// Widened to three columns. Revenue and Capital share the zero-decimal
						// number cell.
						sprITRDetails_Sheet1.Columns.Count = 3;
						sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
						sprITRDetails_Sheet1.Columns[0].Width = 100f;
						sprITRDetails_Sheet1.Columns[1].Label = "Revenue";
						sprITRDetails_Sheet1.Columns[1].CellType = numCell;
						sprITRDetails_Sheet1.Columns[1].Width = 100f;
						sprITRDetails_Sheet1.Columns[2].Label = "Capital";
						sprITRDetails_Sheet1.Columns[2].CellType = numCell;
						sprITRDetails_Sheet1.Columns[2].Width = 100f;
						break;
					}
				case "EC_CapitalExp":
					{
						grbITRDetails.Text = "Other capital expenses";
						sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
						sprITRDetails_Sheet1.Columns[0].Width = 250f;
						sprITRDetails_Sheet1.Columns[1].Label = "Amount";
						sprITRDetails_Sheet1.Columns[1].Width = 150f;

						break;
					}
				case "EC_OthInc":
					{
						grbITRDetails.Text = "Any Other";
						sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
						sprITRDetails_Sheet1.Columns[0].Width = 250f;
						sprITRDetails_Sheet1.Columns[1].Label = "Amount";
						sprITRDetails_Sheet1.Columns[1].Width = 150f;
						break;
					}
				// Both tags fall into the same block and get an identical two-column layout and
				// caption.
				case "AI_OthInc":
				case "BS_OthRes":
					{
						grbITRDetails.Text = "Any Other";
						sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
						sprITRDetails_Sheet1.Columns[0].Width = 250f;
						sprITRDetails_Sheet1.Columns[1].Label = "Amount";
						sprITRDetails_Sheet1.Columns[1].Width = 150f;
						break;
					}
				case "BP_Exempt":
					{
						grbITRDetails.Text = "Business Exempt";
						sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
						sprITRDetails_Sheet1.Columns[0].Width = 250f;
						sprITRDetails_Sheet1.Columns[1].Label = "Amount";
						sprITRDetails_Sheet1.Columns[1].Width = 150f;

						break;
					}
				case "BP_IncCredited":
					{
						grbITRDetails.Text = "Income Credited";
						sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
						sprITRDetails_Sheet1.Columns[0].Width = 250f;
						// Row count is set before the captions are written so that rows 0 to 5
						// exist. Column 0 carries the six fixed captions, and the amounts go
						// beside them in column 1.
						sprITRDetails_Sheet1.RowCount = 6;
						sprITRDetails_Sheet1.Cells[0, 0].Text = "House Property";
						sprITRDetails_Sheet1.Cells[1, 0].Text = "Capital Gains";
						sprITRDetails_Sheet1.Cells[2, 0].Text = "Other Sources";
						sprITRDetails_Sheet1.Cells[3, 0].Text = "Dividend";
						sprITRDetails_Sheet1.Cells[4, 0].Text = "OtherThan Dividend";
						sprITRDetails_Sheet1.Cells[5, 0].Text = "US 115BBH net of  Cost of Acquisition";
						sprITRDetails_Sheet1.Columns[1].Label = "Amount";
						sprITRDetails_Sheet1.Columns[1].Width = 150f;
						break;
					}
				case "BP_Expendebited":
					{
						grbITRDetails.Text = "Income Debited";
						sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
						sprITRDetails_Sheet1.Columns[0].Width = 250f;
						// Same pattern as the income-credited case, but with four fixed captions.
						sprITRDetails_Sheet1.RowCount = 4;
						sprITRDetails_Sheet1.Cells[0, 0].Text = "House Property";
						sprITRDetails_Sheet1.Cells[1, 0].Text = "Capital Gains";
						sprITRDetails_Sheet1.Cells[2, 0].Text = "Other Sources";
						sprITRDetails_Sheet1.Cells[3, 0].Text = "US 115BBH other than Cost of Acquisition";
						sprITRDetails_Sheet1.Columns[1].Label = "Amount";
						sprITRDetails_Sheet1.Columns[1].Width = 150f;
						break;
					}
				case "STCG_DeemedCG":
					{
						// Five columns. Columns 0 and 2 are free text and 3 and 4 are whole
						// numbers, with a section combo between them.
						sprITRDetails_Sheet1.Columns.Count = 5;
						grbITRDetails.Text = "STCG Deemed Income Details";
						sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
						sprITRDetails_Sheet1.Columns[0].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[0].Width = 120f;
						sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
						// The combo offers exactly these four section codes for column 1.
						string[] cmb = new string[4] { "54B", "54D", "54G", "54GA" };
						var CmbItem = new ComboBoxCellType();
						CmbItem.Items = cmb;
						sprITRDetails_Sheet1.Columns[1].CellType = CmbItem;
						sprITRDetails_Sheet1.Columns[1].Width = 150f;
						sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
						sprITRDetails_Sheet1.Columns[2].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[2].Width = 150f;
						sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
						sprITRDetails_Sheet1.Columns[3].CellType = numCell;
						sprITRDetails_Sheet1.Columns[3].Width = 190f;
						sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
						sprITRDetails_Sheet1.Columns[4].CellType = numCell;
						sprITRDetails_Sheet1.Columns[4].Width = 170f;
						// Overrides the default box with 840x250, the only case here that changes
						// the height. The header row is set to 40 units for the long labels.
						grbITRDetails.Size = new Size(840, 250);
						grbITRDetails.Location = new Point(391, 221);
						sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
						break;
					}
				case "STCG_6FDed":
					{
						grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
						sprITRDetails_Sheet1.Columns[0].Label = "Section";
						// Column 0 becomes a section combo limited to three codes, and column 1
						// holds the amount.
						string[] CmbK = new string[3] { "54D", "54G", "54GA" };
						var CmbK1 = new ComboBoxCellType();
						CmbK1.Items = CmbK;
						sprITRDetails_Sheet1.Columns[0].CellType = CmbK1;
						sprITRDetails_Sheet1.Columns[0].Width = 100f;
						sprITRDetails_Sheet1.Columns[1].Label = "Amount";
						sprITRDetails_Sheet1.Columns[1].CellType = numCell;
						sprITRDetails_Sheet1.Columns[1].Width = 100f;
						grbITRDetails.Size = new Size(540, 196);
						grbITRDetails.Location = new Point(391, 221);
						break;
					}
				case "STCG_LandDed":
					{
						// Three columns: a numeric property number, a section combo and an amount.
						// Column 0 gets no width here, so it keeps its prior width. Column 1's
						// width is set twice, and the later 100 wins.
						sprITRDetails_Sheet1.Columns.Count = 3;
						grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
						sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
						sprITRDetails_Sheet1.Columns[0].CellType = numCell;
						sprITRDetails_Sheet1.Columns[1].Width = 50f;
						sprITRDetails_Sheet1.Columns[1].Label = "Section";
						string[] CmbH = new string[3] { "54D", "54G", "54GA" };
						var CmbH1 = new ComboBoxCellType();
						CmbH1.Items = CmbH;
						sprITRDetails_Sheet1.Columns[1].CellType = CmbH1;
						sprITRDetails_Sheet1.Columns[1].Width = 100f;
						sprITRDetails_Sheet1.Columns[2].Label = "Amount";
						sprITRDetails_Sheet1.Columns[2].CellType = numCell;
						sprITRDetails_Sheet1.Columns[2].Width = 100f;
						grbITRDetails.Size = new Size(540, 196);
						grbITRDetails.Location = new Point(391, 221);
						break;
					}
				case "STCG_Land":
					{
						// The state choices come from TPITRMod1.arrStateList. The combo is
						// editable and shows up to ten entries when dropped down.
						string[] Rno5 = TPITRMod1.arrStateList;
						var Rno51 = new ComboBoxCellType();
						Rno51.Items = Rno5;
						Rno51.MaxDrop = 10;
						Rno51.ListOffset = 0;
						Rno51.ListWidth = 0;
						Rno51.Editable = true;
						// Nine columns for buyer and property details. Only Percentage share and
						// Amount are numeric. PinCode is a text column, so leading zeros stay as
						// typed.
						sprITRDetails_Sheet1.Columns.Count = 9;
						grbITRDetails.Text = "STCG Immovable property Details";
						sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
						sprITRDetails_Sheet1.Columns[0].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[0].Width = 100f;
						sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
						sprITRDetails_Sheet1.Columns[1].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[1].Width = 100f;
						sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
						sprITRDetails_Sheet1.Columns[2].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[2].Width = 100f;
						sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
						sprITRDetails_Sheet1.Columns[3].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[3].Width = 100f;
						sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
						sprITRDetails_Sheet1.Columns[4].CellType = numCell;
						sprITRDetails_Sheet1.Columns[4].Width = 100f;
						sprITRDetails_Sheet1.Columns[5].Label = "Amount";
						sprITRDetails_Sheet1.Columns[5].CellType = numCell;
						sprITRDetails_Sheet1.Columns[5].Width = 100f;
						sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
						sprITRDetails_Sheet1.Columns[6].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[6].Width = 150f;
						sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
						sprITRDetails_Sheet1.Columns[7].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[7].Width = 100f;
						sprITRDetails_Sheet1.Columns[8].Label = "State";
						sprITRDetails_Sheet1.Columns[8].CellType = Rno51;
						sprITRDetails_Sheet1.Columns[8].Width = 100f;
						// The box widens to 840 so that the nine 100- to 150-unit columns have
						// room.
						grbITRDetails.Size = new Size(840, 196);
						grbITRDetails.Location = new Point(391, 221);
						break;
					}
				case "LTCG_Improve":
					{
						// The mask accepts four digits, a hyphen and two digits, for example a
						// year typed as 2019-20.
						var mskCell = new MaskCellType();
						mskCell.Mask = "####-##";
						grbITRDetails.Text = "LTCG Improvement Details";
						// Four columns. Only column 3 gets an explicit width, and column 0 keeps
						// its existing cell type.
						sprITRDetails_Sheet1.Columns.Count = 4;
						sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
						sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
						sprITRDetails_Sheet1.Columns[1].CellType = numCell;
						sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
						sprITRDetails_Sheet1.Columns[2].CellType = mskCell;
						sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
						sprITRDetails_Sheet1.Columns[3].CellType = numCell;
						sprITRDetails_Sheet1.Columns[3].Width = 100f;
						grbITRDetails.Size = new Size(540, 196);
						grbITRDetails.Location = new Point(391, 221);
						break;
					}
				// Eight tags share this block. The nested switch below chooses only the combo's
				// section list and the caption, and everything else is common. For example,
				// LTCG_2dDed offers 54EC, 54EE and 54F, while LTCG_10dDed offers 54D, 54G and
				// 54GA.
				case "LTCG_2dDed":
				case "LTCG_3dDed":
				case "LTCG_4dDed":
				case "LTCG_5eDed":
				case "LTCG_6bDed":
				case "LTCG_7dDed":
				case "LTCG_8eDed":
				case "LTCG_10dDed":
					{
						sprITRDetails_Sheet1.Columns.Count = 2;
						sprITRDetails_Sheet1.Columns[0].Label = "Section";
						// This tests the same tag again. Only these eight values can reach this
						// point, and each has a case, so arrSection is always assigned before the
						// combo is built.
						switch (ITRDetailsTag ?? "")
						{
							case "LTCG_2dDed":
								{
									arrSection = new string[3] { "54EC", "54EE", "54F" };
									grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
									break;
								}
							case "LTCG_3dDed":
								{
									arrSection = new string[2] { "54EE", "54F" };
									grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
									break;
								}
							case "LTCG_4dDed":
								{
									arrSection = new string[2] { "54EE", "54F" };
									grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
									break;
								}
							case "LTCG_5eDed":
								{
									arrSection = new string[2] { "54EE", "54F" };
									grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
									break;
								}
							case "LTCG_6bDed":
								{
									arrSection = new string[2] { "54EE", "54F" };
									grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
									break;
								}
							case "LTCG_7dDed":
								{
									arrSection = new string[2] { "54EE", "54F" };
									grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
									break;
								}
							case "LTCG_8eDed":
								{
									arrSection = new string[2] { "54EE", "54F" };
									grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
									break;
								}
							case "LTCG_10dDed":
								{
									arrSection = new string[3] { "54D", "54G", "54GA" };
									grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
									break;
								}
						}
						// A fresh combo is built on each call from whichever section list was
						// chosen above.
						var CmbK = new ComboBoxCellType();
						CmbK.Items = arrSection;
						sprITRDetails_Sheet1.Columns[0].CellType = CmbK;
						sprITRDetails_Sheet1.Columns[0].Width = 100f;
						sprITRDetails_Sheet1.Columns[1].Label = "Amount";
						sprITRDetails_Sheet1.Columns[1].CellType = numCell;
						sprITRDetails_Sheet1.Columns[1].Width = 100f;
						grbITRDetails.Size = new Size(540, 196);
						grbITRDetails.Location = new Point(391, 221);
						break;
					}
				case "LTCG_DeemedInc":
					{
						// Six columns. Columns 0, 1, 2 and 5 are combos with fixed lists, and 3
						// and 4 are whole-number amounts.
						sprITRDetails_Sheet1.Columns.Count = 6;
						grbITRDetails.Text = "LTCG Deemed Income";
						sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
						// The transfer-year choices are limited to these two entries, and the
						// acquisition-year combo below offers three.
						string[] CmbK = new string[2] { "2017-18", "2018-19" };
						var CmbK1 = new ComboBoxCellType();
						CmbK1.Items = CmbK;
						sprITRDetails_Sheet1.Columns[0].CellType = CmbK1;
						sprITRDetails_Sheet1.Columns[0].Width = 120f;
						sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
						string[] CmbK0 = new string[6] { "54", "54B", "54D", "54F", "54G", "54GA" };
						var CmbK10 = new ComboBoxCellType();
						CmbK10.Items = CmbK0;
						sprITRDetails_Sheet1.Columns[1].CellType = CmbK10;
						sprITRDetails_Sheet1.Columns[1].Width = 150f;
						string[] CmbK2 = new string[3] { "2018-19", "2019-20", "2020-21" };
						var CmbK11 = new ComboBoxCellType();
						CmbK11.Items = CmbK2;
						sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
						sprITRDetails_Sheet1.Columns[2].CellType = CmbK11;
						sprITRDetails_Sheet1.Columns[2].Width = 150f;
						sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
						sprITRDetails_Sheet1.Columns[3].CellType = numCell;
						sprITRDetails_Sheet1.Columns[3].Width = 190f;
						sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
						sprITRDetails_Sheet1.Columns[4].CellType = numCell;
						sprITRDetails_Sheet1.Columns[4].Width = 170f;

						sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
						// Column 5 takes only Yes or No.
						string[] CmbK12 = new string[2] { "Yes", "No" };
						var CmbK13 = new ComboBoxCellType();
						CmbK13.Items = CmbK12;
						sprITRDetails_Sheet1.Columns[5].CellType = CmbK13;
						sprITRDetails_Sheet1.Columns[5].Width = 170f;

						// Uses the 840 width but keeps the default height of 196. The header row
						// is set to 40 units, as in the STCG deemed case.
						grbITRDetails.Size = new Size(840, 196);
						grbITRDetails.Location = new Point(391, 221);
						sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
						break;
					}
				case "STCG_2a":
				case "LTCG_2a":
					{
						// One row holding two fair-market-value figures. No location is set here,
						// so the default position from the top of the method applies, with a
						// narrower 440-wide box.
						sprITRDetails_Sheet1.ColumnCount = 2;
						sprITRDetails_Sheet1.RowCount = 1;
						grbITRDetails.Text = "From slump sale";
						sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
						sprITRDetails_Sheet1.Columns[0].CellType = numCell;
						sprITRDetails_Sheet1.Columns[0].Width = 120f;
						sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
						sprITRDetails_Sheet1.Columns[1].CellType = numCell;
						sprITRDetails_Sheet1.Columns[1].Width = 120f;
						grbITRDetails.Size = new Size(440, 196);
						sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
						break;
					}
				case "LTCG_Land":
					{
						// Same nine-column layout and editable state combo as STCG_Land. Only the
						// caption differs, and the box is 940 wide instead of 840.
						string[] Rno5 = TPITRMod1.arrStateList;
						var Rno51 = new ComboBoxCellType();
						Rno51.Items = Rno5;
						Rno51.MaxDrop = 10;
						Rno51.ListOffset = 0;
						Rno51.ListWidth = 0;
						Rno51.Editable = true;
						sprITRDetails_Sheet1.Columns.Count = 9;
						grbITRDetails.Text = "LTCG Immovable property Details";
						sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
						sprITRDetails_Sheet1.Columns[0].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[0].Width = 100f;
						sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
						sprITRDetails_Sheet1.Columns[1].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[1].Width = 100f;
						sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
						sprITRDetails_Sheet1.Columns[2].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[2].Width = 100f;
						sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
						sprITRDetails_Sheet1.Columns[3].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[3].Width = 100f;
						sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
						sprITRDetails_Sheet1.Columns[4].CellType = numCell;
						sprITRDetails_Sheet1.Columns[4].Width = 100f;
						sprITRDetails_Sheet1.Columns[5].Label = "Amount";
						sprITRDetails_Sheet1.Columns[5].CellType = numCell;
						sprITRDetails_Sheet1.Columns[5].Width = 100f;
						sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
						sprITRDetails_Sheet1.Columns[6].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[6].Width = 150f;
						sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
						sprITRDetails_Sheet1.Columns[7].CellType = txtCell;
						sprITRDetails_Sheet1.Columns[7].Width = 100f;
						sprITRDetails_Sheet1.Columns[8].Label = "State";
						sprITRDetails_Sheet1.Columns[8].CellType = Rno51;
						sprITRDetails_Sheet1.Columns[8].Width = 100f;
						grbITRDetails.Size = new Size(940, 196);
						grbITRDetails.Location = new Point(391, 221);
						break;
					}
				case "LTCG_LandDed":
					{
						// Same three-column shape as STCG_LandDed. Its section list also includes
						// 54EC, and its caption is generic.
						sprITRDetails_Sheet1.Columns.Count = 3;
						grbITRDetails.Text = "Deduction Details";
						sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
						sprITRDetails_Sheet1.Columns[0].CellType = numCell;
						sprITRDetails_Sheet1.Columns[1].Width = 50f;
						sprITRDetails_Sheet1.Columns[1].Label = "Section";
						string[] CmbK = new string[4] { "54D", "54EC", "54G", "54GA" };
						var CmbK1 = new ComboBoxCellType();
						CmbK1.Items = CmbK;
						sprITRDetails_Sheet1.Columns[1].CellType = CmbK1;
						sprITRDetails_Sheet1.Columns[1].Width = 100f;
						sprITRDetails_Sheet1.Columns[2].Label = "Amount";
						sprITRDetails_Sheet1.Columns[2].CellType = numCell;
						sprITRDetails_Sheet1.Columns[2].Width = 100f;
						grbITRDetails.Size = new Size(540, 196);
						grbITRDetails.Location = new Point(391, 221);
						break;
					}
			}
			// Runs after the switch so the grid tracks whichever box size the case chose. For
			// example, an 840-wide box gives an 830-wide grid, and the 540 default gives 530.
			sprITRDetails.Width = grbITRDetails.Width - 10;

			// Called last, once every column, row and size is in place, so anything it fills in
			// lands on the final layout.
			ITRDetailsLoad();
		}

	}
}
