/*
 * Rebuilds one FarPoint Spread grid and its surrounding group box into one of many data-entry
 * layouts, chosen by the string in ITRDetailsTag. Each switch case sets the sheet's column count,
 * header labels, cell types and widths, plus the group box caption, size and usually its location.
 * Every case draws on the same shared text and number cell types. Dropdown columns get either a
 * fixed list of codes or the state and country lists held in TPITRMod1. After the layout is set,
 * the grid is sized from the group box and ITRDetailsLoad is called, so loading always happens
 * against the finished column setup.
 */
using FarPoint.Win.Spread.CellType;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_24 : Form
	{
        /// <summary>
        /// Configures sprITRDetails_Sheet1 and grbITRDetails for the current ITRDetailsTag, then
        /// triggers ITRDetailsLoad; callers set the tag first, because this method reads it and
        /// nothing else.
        /// </summary>
        private void ITRDetailsSheet()
		{
			// A single text cell type and a single number cell type are shared by every column
			// that uses them, so any change to their settings affects all such columns in every
			// layout.
			TextCellType textCellType = new TextCellType();
			NumberCellType numberCellType = new NumberCellType();
			string[] section;
			// Numeric cells accept whole numbers from -999,999,999,999 to 999,999,999,999 (twelve
			// digits); with zero decimal places an entry such as 12.5 is not kept as a fraction.
			numberCellType.MaximumValue = Conversions.ToDouble("999999999999");
			numberCellType.MinimumValue = Conversions.ToDouble("-999999999999");
			numberCellType.DecimalPlaces = 0;
			// Two columns is the default layout. Cases that never set a count (STCG_6FDed,
			// BS_OthReserve, the PL_/PLIAS_ nature-and-amount cases, BP_Exempt, BP_IncCredited,
			// OL_Sale, OL_Payment) depend on this line. A tag that matches no case gets only this
			// count and the final width adjustment.
			sprITRDetails_Sheet1.Columns.Count = 2;
			// C# string switches compare ordinally, so tags must match exactly, including case;
			// for example "ltcg_2dded" falls through to no case.
			switch (ITRDetailsTag)
			{
				// These eight deduction tags share one layout: a Section dropdown and an Amount
				// column. They differ only in the dropdown items and the caption, which are picked
				// by the if/else chain below.
				case "LTCG_2dDed":
				case "LTCG_3dDed":
				case "LTCG_4dDed":
				case "LTCG_5eDed":
				case "LTCG_6bDed":
				case "LTCG_7dDed":
				case "LTCG_8eDed":
				case "LTCG_9dDed":

					sprITRDetails_Sheet1.Columns.Count = 2;
					sprITRDetails_Sheet1.Columns[0].Label = "Section";
					// With the last argument false, CompareString does a binary, case-sensitive
					// comparison and returns 0 on equality. Because the case labels already limit
					// the tag to eight values, the final else is reached only by LTCG_9dDed.
					if (Operators.CompareString(ITRDetailsTag, "LTCG_2dDed", false) == 0)
					{
						// LTCG_2dDed is the only tag in this group whose list offers 54EC.
						section = new string[]
						{
							"54EC",
							"54EE"
						};
						grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
					}
					else if (Operators.CompareString(ITRDetailsTag, "LTCG_3dDed", false) == 0)
					{
						// The tags 3d through 8e all get the same two-item list, 54EE and 54F.
						section = new string[]
						{
							"54EE",
							"54F"
						};
						grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
					}
					else if (Operators.CompareString(ITRDetailsTag, "LTCG_4dDed", false) == 0)
					{
						section = new string[]
						{
							"54EE",
							"54F"
						};
						grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
					}
					else if (Operators.CompareString(ITRDetailsTag, "LTCG_5eDed", false) == 0)
					{
						section = new string[]
						{
							"54EE",
							"54F"
						};
						grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
					}
					else if (Operators.CompareString(ITRDetailsTag, "LTCG_6bDed", false) == 0)
					{
						section = new string[]
						{
							"54EE",
							"54F"
						};
						grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
					}
					else if (Operators.CompareString(ITRDetailsTag, "LTCG_7dDed", false) == 0)
					{
						section = new string[]
						{
							"54EE",
							"54F"
						};
						grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
					}
					else if (Operators.CompareString(ITRDetailsTag, "LTCG_8eDed", false) == 0)
					{
						section = new string[]
						{
							"54EE",
							"54F"
						};
						grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
					}
					else
					{
						// This branch applies only to LTCG_9dDed. It is the only list in this
						// group with four entries, and it replaces 54F with 54D, 54G and 54GA.
						section = new string[]
						{
							"54D",
							"54EE",
							"54G",
							"54GA"
						};
						grbITRDetails.Text = "Deduction Details of LTCG Sr No.9d";
					}
					// A new combo cell type is created on each call, so the items chosen above
					// apply only to this column and are not shared with other layouts.
					ComboBoxCellType comboBoxCellType2 = new ComboBoxCellType();
					comboBoxCellType2.Items = section;
					sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType2;
					sprITRDetails_Sheet1.Columns[0].Width = 100f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[1].Width = 100f;
					// 540 by 196 at (391, 221) is the standard placement used by most cases. Wider
					// layouts use 840 or 912 instead.
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "LTCG_Improve":

					// The mask takes four digits, a hyphen and two digits, so an entry like
					// 2019-20 fits the Improvement F.Y. column.
					MaskCellType cellType = new MaskCellType();
					cellType.Mask = "####-##";

					grbITRDetails.Text = "LTCG Improvement Details";
					// This layout has four columns. Column 0, Property No., gets a label but no
					// cell type in this case.
					sprITRDetails_Sheet1.Columns.Count = 4;
					sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
					sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
					sprITRDetails_Sheet1.Columns[2].CellType = cellType;
					sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
					sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[3].Width = 100f;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "LTCG_10dDed":

					// This layout matches the LTCG deduction group, except that the section list
					// here offers 54F in place of 54EE.
					sprITRDetails_Sheet1.Columns.Count = 2;
					grbITRDetails.Text = "Deduction Details";
					sprITRDetails_Sheet1.Columns[0].Label = "Section of LTCG Sr No.10d";
					string[] section2 = new string[]
					{
						"54D",
						"54F",
						"54G",
						"54GA"
					};
					ComboBoxCellType comboBoxCellType3 = new ComboBoxCellType();
					comboBoxCellType3.Items = section2;
					sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType3;
					sprITRDetails_Sheet1.Columns[0].Width = 100f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[1].Width = 100f;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "LTCG_DeemedInc":

					// Five columns with long header labels. The header row is raised to 40 later
					// in the case so that the text has room.
					sprITRDetails_Sheet1.Columns.Count = 5;
					grbITRDetails.Text = "STCG Immovable property Details";
					sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 120f;
					sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
					// This is the only section list that includes plain "54", ahead of 54D, 54F,
					// 54G and 54GA.
					string[] section3 = new string[]
					{
						"54",
						"54D",
						"54F",
						"54G",
						"54GA"
					};
					ComboBoxCellType comboBoxCellType4 = new ComboBoxCellType();
					comboBoxCellType4.Items = section3;
					sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType4;
					sprITRDetails_Sheet1.Columns[1].Width = 150f;
					sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
					sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[2].Width = 150f;
					sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
					sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[3].Width = 190f;
					sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
					sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[4].Width = 170f;
					// At 840 the box is wide enough for the five columns, whose widths add up to
					// 780.
					grbITRDetails.Size = new Size(840, 196);
					grbITRDetails.Location = new Point(391, 221);
					sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
					break;
				case "STCG_2a":
				case "LTCG_2a":

					// This case uses ColumnCount and RowCount rather than Columns.Count. It is one
					// of only two cases that set the row count, here fixing the grid at a single
					// row for the two fair-market values.
					sprITRDetails_Sheet1.ColumnCount = 2;
					sprITRDetails_Sheet1.RowCount = 1;
					grbITRDetails.Text = "From slump sale";
					sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
					sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 120f;
					sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[1].Width = 120f;
					// Unlike most cases, this one sets no Location, so the group box stays
					// wherever an earlier call or the designer placed it.
					grbITRDetails.Size = new Size(440, 196);
					sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
					break;
				case "LTCG_Land":

					// The State column takes its items from TPITRMod1.arrStateList. MaxDrop of 10
					// limits the visible dropdown rows to ten, and Editable lets the user type a
					// value rather than only pick one.
					ComboBoxCellType comboBoxCellType5 = new ComboBoxCellType();
					comboBoxCellType5.Items = TPITRMod1.arrStateList;
					comboBoxCellType5.MaxDrop = 10;
					comboBoxCellType5.ListOffset = 0;
					comboBoxCellType5.ListWidth = 0;
					comboBoxCellType5.Editable = true;
					// Nine columns describe one property sale each: property number, buyer
					// identity (name, PAN, Aadhaar), share, amount, address, PIN code and state.
					sprITRDetails_Sheet1.Columns.Count = 9;
					grbITRDetails.Text = "LTCG Immovable property Details";
					sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 100f;
					sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
					sprITRDetails_Sheet1.Columns[1].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[1].Width = 100f;
					sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
					sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[2].Width = 100f;
					sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
					sprITRDetails_Sheet1.Columns[3].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[3].Width = 100f;
					sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
					sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[4].Width = 100f;
					sprITRDetails_Sheet1.Columns[5].Label = "Amount";
					sprITRDetails_Sheet1.Columns[5].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[5].Width = 100f;
					sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
					sprITRDetails_Sheet1.Columns[6].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[6].Width = 150f;
					sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
					sprITRDetails_Sheet1.Columns[7].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[7].Width = 100f;
					sprITRDetails_Sheet1.Columns[8].Label = "State";
					sprITRDetails_Sheet1.Columns[8].CellType = comboBoxCellType5;
					sprITRDetails_Sheet1.Columns[8].Width = 100f;
					grbITRDetails.Size = new Size(840, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "LTCG_LandDed":

					// Three columns: a numeric property number, a section dropdown and an amount.
					// Column 1 is first given width 50, but the later assignment of 100 is the one
					// that stays in effect.
					sprITRDetails_Sheet1.Columns.Count = 3;
					grbITRDetails.Text = "Deduction Details";
					sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
					sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[1].Width = 50f;
					sprITRDetails_Sheet1.Columns[1].Label = "Section";
					// Unlike the STCG version below, this list includes 54EC.
					string[] section4 = new string[]
					{
						"54D",
						"54EC",
						"54G",
						"54GA"
					};
					ComboBoxCellType comboBoxCellType6 = new ComboBoxCellType();
					comboBoxCellType6.Items = section4;
					sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType6;
					sprITRDetails_Sheet1.Columns[1].Width = 100f;
					sprITRDetails_Sheet1.Columns[2].Label = "Amount";
					sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[2].Width = 100f;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				// Same five-column structure, widths and header height as LTCG_DeemedInc. The only
				// difference is a shorter section list without 54 and 54F.
				case "STCG_DeemedCG":

					sprITRDetails_Sheet1.Columns.Count = 5;
					grbITRDetails.Text = "STCG Immovable property Details";
					sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 120f;
					sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
					string[] section5 = new string[]
					{
						"54D",
						"54G",
						"54GA"
					};
					ComboBoxCellType comboBoxCellType7 = new ComboBoxCellType();
					comboBoxCellType7.Items = section5;
					sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType7;
					sprITRDetails_Sheet1.Columns[1].Width = 150f;
					sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
					sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[2].Width = 150f;
					sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
					sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[3].Width = 190f;
					sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
					sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[4].Width = 170f;
					grbITRDetails.Size = new Size(840, 196);
					grbITRDetails.Location = new Point(391, 221);
					sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
					break;
				case "STCG_6FDed":

					// No column count is set here, so this layout depends on the two columns set
					// before the switch.
					grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
					sprITRDetails_Sheet1.Columns[0].Label = "Section";
					string[] section6 = new string[]
					{
						"54D",
						"54G",
						"54GA"
					};
					ComboBoxCellType comboBoxCellType8 = new ComboBoxCellType();
					comboBoxCellType8.Items = section6;
					sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType8;
					sprITRDetails_Sheet1.Columns[0].Width = 100f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[1].Width = 100f;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "STCG_LandDed":

					// This mirrors LTCG_LandDed, including the overwritten width on column 1, but
					// its section list offers only 54D, 54G and 54GA.
					sprITRDetails_Sheet1.Columns.Count = 3;
					grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
					sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
					sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[1].Width = 50f;
					sprITRDetails_Sheet1.Columns[1].Label = "Section";
					string[] section7 = new string[]
					{
						"54D",
						"54G",
						"54GA"
					};
					ComboBoxCellType comboBoxCellType9 = new ComboBoxCellType();
					comboBoxCellType9.Items = section7;
					sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType9;
					sprITRDetails_Sheet1.Columns[1].Width = 100f;
					sprITRDetails_Sheet1.Columns[2].Label = "Amount";
					sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[2].Width = 100f;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "STCG_Land":

					// Same nine-column property layout as LTCG_Land, with its own editable state
					// dropdown; only the caption differs.
					ComboBoxCellType comboBoxCellType10 = new ComboBoxCellType();
					comboBoxCellType10.Items = TPITRMod1.arrStateList;
					comboBoxCellType10.MaxDrop = 10;
					comboBoxCellType10.ListOffset = 0;
					comboBoxCellType10.ListWidth = 0;
					comboBoxCellType10.Editable = true;
					sprITRDetails_Sheet1.Columns.Count = 9;
					grbITRDetails.Text = "STCG Immovable property Details";
					sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 100f;
					sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
					sprITRDetails_Sheet1.Columns[1].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[1].Width = 100f;
					sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
					sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[2].Width = 100f;
					sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
					sprITRDetails_Sheet1.Columns[3].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[3].Width = 100f;
					sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
					sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[4].Width = 100f;
					sprITRDetails_Sheet1.Columns[5].Label = "Amount";
					sprITRDetails_Sheet1.Columns[5].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[5].Width = 100f;
					sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
					sprITRDetails_Sheet1.Columns[6].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[6].Width = 150f;
					sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
					sprITRDetails_Sheet1.Columns[7].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[7].Width = 100f;
					sprITRDetails_Sheet1.Columns[8].Label = "State";
					sprITRDetails_Sheet1.Columns[8].CellType = comboBoxCellType10;
					sprITRDetails_Sheet1.Columns[8].Width = 100f;
					grbITRDetails.Size = new Size(840, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				// This is the first of several two-column nature-and-amount layouts that differ
				// only in caption. They widen the Nature column to 200 and leave the Amount column
				// at its existing width.
				case "BS_OthReserve":

					grbITRDetails.Text = "Other revenues (specify nature and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				// The PL_ and PLIAS_ variants of each tag share one layout. The same pairing is
				// used for the other PL cases below.
				case "PL_TR_OOR":
				case "PLIAS_TR_OOR":

					grbITRDetails.Text = "Other operating revenues (specify nature and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "PL_TR_ODE":
				case "PLIAS_TR_ODE":

					grbITRDetails.Text = "Other direct expenses (specify nature and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "PL_AOI":
				case "PLIAS_AOI":

					grbITRDetails.Text = "Any Other Income (specify nature and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "PL_OthEx":
				case "PLIAS_OthEx":

					grbITRDetails.Text = "Other Expenses (specify nature and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				// Both reclassification tags share the generic Other caption.
				case "PLIAS_ItemsRecls":
				case "PLIAS_ItemsNotRecls":

					grbITRDetails.Text = "Other (specify nature and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				// Here column 0 holds a PAN as free text instead of a nature description; it is
				// checked no further than any text cell.
				case "PL_BadD":
				case "PLIAS_BadD":

					grbITRDetails.Text = "Bad Debts (specify PAN and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "PAN";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "PL_OthBadD":
				case "PLIAS_OthBadD":

					// Ten columns cover a name, a full postal address and the amount, for debtors
					// entered without a PAN.
					sprITRDetails_Sheet1.Columns.Count = 10;
					grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";
					sprITRDetails_Sheet1.Columns[0].Label = "Name";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 100f;
					sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
					sprITRDetails_Sheet1.Columns[1].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[1].Width = 150f;
					sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
					sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[2].Width = 150f;
					sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
					sprITRDetails_Sheet1.Columns[3].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[3].Width = 100f;
					sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
					sprITRDetails_Sheet1.Columns[4].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[4].Width = 100f;
					sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
					sprITRDetails_Sheet1.Columns[5].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[5].Width = 100f;
					sprITRDetails_Sheet1.Columns[6].Label = "State";
					// State and Country get separate editable combo types, filled from
					// TPITRMod1.arrStateList and TPITRMod1.arrCountryList, each showing up to ten
					// rows in the drop list.
					ComboBoxCellType comboBoxCellType11 = new ComboBoxCellType();
					comboBoxCellType11.Items = TPITRMod1.arrStateList;
					comboBoxCellType11.MaxDrop = 10;
					comboBoxCellType11.ListOffset = 0;
					comboBoxCellType11.ListWidth = 0;
					comboBoxCellType11.Editable = true;
					sprITRDetails_Sheet1.Columns[6].CellType = comboBoxCellType11;
					sprITRDetails_Sheet1.Columns[6].Width = 100f;
					sprITRDetails_Sheet1.Columns[7].Label = "Country";
					ComboBoxCellType comboBoxCellType12 = new ComboBoxCellType();
					comboBoxCellType12.Items = TPITRMod1.arrCountryList;
					comboBoxCellType12.MaxDrop = 10;
					comboBoxCellType12.ListOffset = 0;
					comboBoxCellType12.ListWidth = 0;
					comboBoxCellType12.Editable = true;
					sprITRDetails_Sheet1.Columns[7].CellType = comboBoxCellType12;
					sprITRDetails_Sheet1.Columns[7].Width = 100f;
					sprITRDetails_Sheet1.Columns[8].Label = "PIN";
					sprITRDetails_Sheet1.Columns[8].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[8].Width = 50f;
					sprITRDetails_Sheet1.Columns[9].Label = "Amount";
					sprITRDetails_Sheet1.Columns[9].CellType = numberCellType;
					// The height here is 193 rather than the usual 196. The 912 width matches the
					// 44AE layout.
					grbITRDetails.Size = new Size(912, 193);
					grbITRDetails.Location = new Point(391, 221);
					sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
					break;
				case "PL_44AE":
				case "PLIAS_44AE":

					// Five columns for goods carriages: registration, ownership type, tonnage,
					// months held and presumptive income.
					sprITRDetails_Sheet1.Columns.Count = 5;
					grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
					sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 100f;
					sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
					// The ownership dropdown stores one of the literal strings OWN, LEASE or
					// HIRED.
					string[] section8 = new string[]
					{
						"OWN",
						"LEASE",
						"HIRED"
					};
					ComboBoxCellType comboBoxCellType13 = new ComboBoxCellType();
					comboBoxCellType13.Items = section8;
					sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType13;
					sprITRDetails_Sheet1.Columns[1].Width = 100f;
					sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
					sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[2].Width = 110f;
					sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
					sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[3].Width = 180f;
					sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
					sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
					// Column 4 is given width 370 and the header row height 60, the tallest of any
					// layout, because its label is the longest.
					sprITRDetails_Sheet1.Columns[4].Width = 370f;
					grbITRDetails.Size = new Size(912, 193);
					grbITRDetails.Location = new Point(391, 221);
					sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 60f;
					break;
				case "BP_Exempt":

					grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "BP_IncCredited":

					// Column 0 gets no cell type in this case. It is locked and pre-filled below,
					// so the user enters only the amounts.
					grbITRDetails.Text = "Income Creadited to Other Sources";
					// Two rows, one for each fixed nature label written into column 0.
					sprITRDetails_Sheet1.RowCount = 2;
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].Locked = true;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					// These labels are written after the row count is set. Setting the count first
					// means both cells exist before they are filled.
					sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
					sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "OL_Sale":

					grbITRDetails.Text = "Sale of Asset (specify nature and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "OL_RecOth":

					grbITRDetails.Text = "Other Receipts (specify nature and amount)";
					// A third column is added for classifying each receipt.
					sprITRDetails_Sheet1.Columns.Count = 3;
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[2].Label = "Whether R:Revenue/C:Capital";
					// The classifier stores a single letter, R for revenue or C for capital, as
					// named in the header.
					string[] section9 = new string[]
					{
						"R",
						"C"
					};
					ComboBoxCellType comboBoxCellType14 = new ComboBoxCellType();
					comboBoxCellType14.Items = section9;
					sprITRDetails_Sheet1.Columns[2].CellType = comboBoxCellType14;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
				case "OL_Payment":

					grbITRDetails.Text = "Other Payments (specify nature and amount)";
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
					sprITRDetails_Sheet1.Columns[0].Width = 200f;
					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					grbITRDetails.Size = new Size(540, 196);
					grbITRDetails.Location = new Point(391, 221);
					break;
			}
			((Control)sprITRDetails).Width = checked(grbITRDetails.Width - 10);
			// Called once every layout step, including the width adjustment, is complete. It runs
			// for every tag, including one that matched no case.
			ITRDetailsLoad();
		}
    }
}
