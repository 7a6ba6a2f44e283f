/*
 * Rebuilds the single details grid on the form for whichever schedule the string in ITRDetailsTag
 * names. It sets the column count, headers, widths and cell editors, then resizes the grid's group
 * box. A few tags also fix the row count, pre-fill cells or show the extra 44AE salary controls.
 * The order is fixed: first defaults are applied, then the matching case overrides them, then the
 * grid is fitted to the group box. ITRDetailsLoad is called only after all of that, so it always
 * sees the final column layout.
 */
using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// Lays out sprITRDetails_Sheet1 for the current ITRDetailsTag and then hands over to
        /// ITRDetailsLoad. It reads only ITRDetailsTag and writes only layout properties of the
        /// sheet, the group box and the 44AE controls. Properties a case does not set are not reset
        /// here, so they keep whatever value they had before this call.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // local cell type objects
            TextCellType cell_text_string = new TextCellType();
            // One numeric editor instance is shared by every amount-like column in every case. Its
            // limits and decimal setting are therefore configured once, before the switch, and
            // apply to all columns that receive it.
            NumberCellType cell_numC10_Integer = new NumberCellType();
            
            // The bounds are twelve nines either way, so the range is -999,999,999,999 to
            // 999,999,999,999. A double holds integers of this size exactly, so converting from
            // the string loses nothing.
            cell_numC10_Integer.MaximumValue = Conversions.ToDouble("999999999999");
            cell_numC10_Integer.MinimumValue = Conversions.ToDouble("-999999999999");
            // Zero decimal places makes the editor work in whole numbers, so amounts, tonnage,
            // months and percentage shares are all entered as integers.
            cell_numC10_Integer.DecimalPlaces = 0;
            
            // for the user to enter only the integer part
            cell_numC10_Integer.DecimalPlaces = 0;

            // Two columns is the baseline layout. Cases that never set a count (STCG_6FDed, every
            // PL_ case except PL_OthBadD and PL_44AE, and both BP_ cases) depend on this line
            // leaving exactly columns 0 and 1.
            sprITRDetails_Sheet1.Columns.Count = 2;
            // The 44AE salary label and text box are hidden before the switch. Only the PL_44AE
            // case turns them back on, so moving from that schedule to any other hides them again.
            lbl44AESal.Visible = false;
            txtSalRemrtnToPartnerFirm.Visible = false;

            // A null tag is turned into an empty string, so the switch never fails on null. An
            // empty or unknown tag matches no case, and the grid keeps just the two-column
            // default, then is still resized and loaded below.
            switch (ITRDetailsTag ?? "")
            {
                // Deduction grid of section and amount for the 9d LTCG line, with the section
                // chosen from a fixed list.
                case "LTCG_9dDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 2;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section of LTCG Sr No.9d";

                        // These three section codes are the only choices offered in the combo. The
                        // same three appear in every deduction case except LTCG_LandDed, which
                        // adds a fourth.
                        string[] objItems = new string[] { "54D", "54G", "54GA" };

                        // to set combobox type
                        ComboBoxCellType objCellType = new ComboBoxCellType();
                        objCellType.Items = objItems;
                        // The combo is attached to the whole column, so every row of column 0 gets
                        // the same drop-down.
                        sprITRDetails_Sheet1.Columns[0].CellType = objCellType;

                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        // 540 by 196 is the group box size shared by the narrow grids with two to
                        // four columns. The grid is later fitted to 530 pixels wide inside it.
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Improvement grid with four columns: property number, cost, financial year and
                // cost-of-improvement index.
                case "LTCG_Improve":
                    {
                        MaskCellType cell_dtMonthYear = new MaskCellType();
                        // Each # accepts one digit and the hyphen is literal, so a year is typed
                        // as four digits, a hyphen and two digits, for example 2019-20.
                        cell_dtMonthYear.Mask = "####-##";

                        grbITRDetails.Text = "LTCG Improvement Details";
                        // Raising the count from the default two to four creates columns 2 and 3,
                        // which are then configured below.
                        sprITRDetails_Sheet1.Columns.Count = 4;
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                        // Column 0 is given a width but no cell type in this case, and columns 1
                        // and 2 get a cell type but no width. Those unset properties keep their
                        // existing values.
                        sprITRDetails_Sheet1.Columns[0].Width = 50f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                        sprITRDetails_Sheet1.Columns[2].CellType = cell_dtMonthYear;
                        sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                        sprITRDetails_Sheet1.Columns[3].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Five-column grid for deemed capital gains: year of transfer, section, year of
                // new asset, amount used and amount unused. STCG_DeemedCG builds an identical
                // layout.
                case "LTCG_DeemedInc":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        // Column 1 uses the same three-section list as the other deduction grids,
                        // held in a combo of its own.
                        string[] objItems = new string[] { "54D", "54G", "54GA" };

                        // to set combobox type
                        ComboBoxCellType cell_C1_String = new ComboBoxCellType();
                        cell_C1_String.Items = objItems;
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_C1_String;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        // 840 pixels is the wide box used for the five- and nine-column grids. The
                        // grid then becomes 830 wide.
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        // The long headers in this layout need the header row raised to 40 so that
                        // their text has room.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }
                // Nine-column grid for immovable property sold: property number, buyer name, PAN,
                // Aadhaar, share, amount, address, PIN code and state.
                case "LTCG_Land":
                    {
                        ComboBoxCellType cell_State = new ComboBoxCellType();
                        // The state choices come from the shared list in TPITRMod1. MaxDrop 10
                        // limits how many entries the open drop-down shows at once; longer lists
                        // scroll.
                        cell_State.Items = TPITRMod1.arrStateList;
                        cell_State.MaxDrop = 10;
                        cell_State.ListOffset = 0;
                        cell_State.ListWidth = 0;
                        // An editable combo also lets the user type a value, so a state does not
                        // have to be picked from the list.
                        cell_State.Editable = true;

                        // Nine columns, indexed 0 to 8, match the nine column setups that follow.
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "LTCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        // The percentage share uses the shared whole-number editor, so a share is
                        // entered as an integer, for example 50 and not 50.5.
                        sprITRDetails_Sheet1.Columns[4].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = cell_State;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Deduction grid keyed by property number: property number, section and amount.
                case "LTCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_numC10_Integer;
                        // Column 1's width is set twice in this case. The later assignment to 100
                        // wins, and column 0 gets no width here.
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section";


                        // Unlike the other deduction lists, this one offers four sections, with
                        // 54EC added between 54D and 54G.
                        string[] objItems = new string[] { "54D", "54EC", "54G", "54GA" };

                        ComboBoxCellType cell_C1_String = new ComboBoxCellType();
                        cell_C1_String.Items = objItems;
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_C1_String;

                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Slump-sale grid: exactly one row with two fair-market-value columns. ColumnCount
                // here has the same effect as Columns.Count in the other cases.
                case "STCG_2a":
                    {
                        // From slump sale
                        sprITRDetails_Sheet1.ColumnCount = 2;
                        // Only this case, LTCG_2a and BP_IncCredited set the row count. Every
                        // other case leaves the row count as it was.
                        sprITRDetails_Sheet1.RowCount = 1;

                        grbITRDetails.Text = "From slump sale";
                        sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[1].Width = 120f;
                        // The narrowest box, 440 pixels, fits the two 120-pixel columns. The grid
                        // becomes 430 wide. Location is not set in this case, so the box stays
                        // wherever it already is.
                        grbITRDetails.Size = new Size(440, 196);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }
                // Same one-row, two-column slump-sale layout as STCG_2a, including the header
                // height and no change of location.
                case "LTCG_2a":
                    {
                        // From slump sale
                        sprITRDetails_Sheet1.ColumnCount = 2;
                        sprITRDetails_Sheet1.RowCount = 1;

                        grbITRDetails.Text = "From slump sale";
                        sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[1].Width = 120f;
                        grbITRDetails.Size = new Size(440, 196);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }
                // Line-for-line the same five-column layout as LTCG_DeemedInc, including its
                // title, widths, box size and header height.
                case "STCG_DeemedCG":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        string[] objItems = new string[] { "54D", "54G", "54GA" };

                        // to set combobox type
                        ComboBoxCellType cell_C1_String = new ComboBoxCellType();
                        cell_C1_String.Items = objItems;
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_C1_String;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }
                // The count is not set here, so this two-column grid relies on the default set
                // before the switch.
                case "STCG_6FDed":
                    {
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section";
                        string[] objItems = new string[] { "54D", "54G", "54GA" };

                        // to set combobox type
                        ComboBoxCellType cell_C1_String = new ComboBoxCellType();
                        cell_C1_String.Items = objItems;
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_C1_String;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Same three-column property, section and amount layout as LTCG_LandDed, but with
                // a different title and only three section choices.
                case "STCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section";

                        // This list has no 54EC, so the STCG deduction combo offers three items
                        // where the LTCG one offers four.
                        string[] objItems = new string[] { "54D", "54G", "54GA" };

                        // to set combobox type
                        ComboBoxCellType cell_C1_String = new ComboBoxCellType();
                        cell_C1_String.Items = objItems;
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_C1_String;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Same nine-column buyer and property layout as LTCG_Land, differing only in the
                // group box title.
                case "STCG_Land":
                    {
                        // combobox : State
                        ComboBoxCellType cell_State = new ComboBoxCellType();
                        cell_State.Items = TPITRMod1.arrStateList;
                        cell_State.MaxDrop = 10;
                        cell_State.ListOffset = 0;
                        cell_State.ListWidth = 0;
                        cell_State.Editable = true;

                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = cell_State;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;

                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // The first of several two-column grids pairing a free-text nature with an amount.
                // Column 1 gets the numeric editor but no width here.
                case "PL_TR_OOR":
                    {
                        grbITRDetails.Text = "Other operating revenues (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Same nature-and-amount layout as PL_TR_OOR, with only the title changed.
                case "PL_TR_ODE":
                    {
                        grbITRDetails.Text = "Other direct expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Same nature-and-amount layout again, for any other income.
                case "PL_AOI":
                    {
                        grbITRDetails.Text = "Any Other Income (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Same nature-and-amount layout, for other expenses.
                case "PL_OthEx":
                    {
                        grbITRDetails.Text = "Other Expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Column 0 holds a PAN as plain text instead of a nature, and the rest matches the
                // nature-and-amount grids.
                case "PL_BadD":
                    {
                        grbITRDetails.Text = "Bad Debts (specify PAN and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "PAN";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Ten-column grid for bad-debt parties with no PAN: name, five address parts,
                // state, country, PIN and amount.
                case "PL_OthBadD":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 10;
                        grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";
                        sprITRDetails_Sheet1.Columns[0].Label = "Name";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
                        sprITRDetails_Sheet1.Columns[2].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
                        sprITRDetails_Sheet1.Columns[3].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
                        sprITRDetails_Sheet1.Columns[4].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
                        sprITRDetails_Sheet1.Columns[5].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;
                        sprITRDetails_Sheet1.Columns[6].Label = "State";

                        // A state combo set up the same way as in the land cases, built here as
                        // its own instance for column 6.
                        ComboBoxCellType cell_State = new ComboBoxCellType();
                        cell_State.Items = TPITRMod1.arrStateList;
                        cell_State.MaxDrop = 10;
                        cell_State.ListOffset = 0;
                        cell_State.ListWidth = 0;
                        cell_State.Editable = true;
                        sprITRDetails_Sheet1.Columns[6].CellType = cell_State;
                        sprITRDetails_Sheet1.Columns[6].Width = 100f;
                        sprITRDetails_Sheet1.Columns[7].Label = "Country";

                        // The country combo follows the state combo's settings but takes its items
                        // from TPITRMod1.arrCountryList.
                        ComboBoxCellType cell_Country = new ComboBoxCellType();
                        cell_Country.Items = TPITRMod1.arrCountryList;
                        cell_Country.MaxDrop = 10;
                        cell_Country.ListOffset = 0;
                        cell_Country.ListWidth = 0;
                        cell_Country.Editable = true;
                        sprITRDetails_Sheet1.Columns[7].CellType = cell_Country;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "PIN";
                        sprITRDetails_Sheet1.Columns[8].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[8].Width = 50f;
                        sprITRDetails_Sheet1.Columns[9].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[9].CellType = cell_numC10_Integer;

                        // 912 by 193 gives room for ten columns. The grid becomes 902 wide. Column
                        // 9 has no width set here.
                        grbITRDetails.Size = new Size(912, 193);
                        grbITRDetails.Location = new Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }
                // Presumptive-income grid for goods carriages. It is the only case that shows the
                // salary label and text box hidden before the switch.
                case "PL_44AE":
                    {
                        // Showing these two controls undoes the hiding done before the switch, for
                        // this tag only.
                        lbl44AESal.Visible = true;
                        txtSalRemrtnToPartnerFirm.Visible = true;
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                        sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";

                        // Column 1 limits the ownership status to OWN, LEASE or HIRED.
                        string[] struOLH = new string[] { "OWN", "LEASE", "HIRED" };
                        ComboBoxCellType objcmbOLH = new ComboBoxCellType();
                        objcmbOLH.Items = struOLH;
                        sprITRDetails_Sheet1.Columns[1].CellType = objcmbOLH;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                        sprITRDetails_Sheet1.Columns[2].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[2].Width = 110f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                        sprITRDetails_Sheet1.Columns[3].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[3].Width = 180f;
                        // This header only describes the 44AE rule. The column itself is a plain
                        // whole-number editor and nothing here computes the value. For example, 15
                        // MT for 12 months at 1000 per ton per month would be 180000, and that
                        // figure has to be typed in.
                        sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
                        sprITRDetails_Sheet1.Columns[4].CellType = cell_numC10_Integer;
                        sprITRDetails_Sheet1.Columns[4].Width = 370f;
                        // A 210-pixel height, the tallest box here, allows for the taller header
                        // set below.
                        grbITRDetails.Size = new Size(912, 210);
                        grbITRDetails.Location = new Point(391, 221);
                        // A 60-pixel header row gives the very long labels of columns 3 and 4 room
                        // to wrap.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60f;
                        break;
                    }
                // Same two-column nature-and-amount layout as the PL_ cases, for exempt income.
                case "BP_Exempt":
                    {
                        grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = cell_text_string;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Fixed two-row grid. Column 0 carries preset labels that cannot be edited, and
                // only the amounts in column 1 are entered.
                case "BP_IncCredited":
                    {
                        grbITRDetails.Text = "Income Creadited to Other Sources";
                        // Exactly two rows, one for each preset label written below.
                        sprITRDetails_Sheet1.RowCount = 2;
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        // Locking column 0 keeps the preset nature texts from being edited. Its
                        // cell type is not set in this case.
                        sprITRDetails_Sheet1.Columns[0].Locked = true;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = cell_numC10_Integer;
                        // Row 0 is dividend income and row 1 is everything else, so the amount in
                        // row 0, column 1 is the dividend figure.
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
            }

            // The grid is always made 10 pixels narrower than its group box, after any case has
            // resized it. A 540-wide box gives a 530-wide grid. This runs for unknown tags too.
            sprITRDetails.Width = (int)(grbITRDetails.Width - 10);
            // Loading comes last, so it works against the final column count, cell types and row
            // count set above.
            ITRDetailsLoad();
        }
    }
}
