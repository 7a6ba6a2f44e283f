/*
 * Rebuilds one reusable details grid and its group box to match the schedule named by the
 * ITRDetailsTag string, then hands control to ITRDetailsLoad. It first resets the grid to two
 * columns and the box to a default size and position. A switch on the tag then sets the caption,
 * column count, labels, widths and cell types, and for a few tags a row count and fixed row
 * captions. Since one grid and box serve every tag, each call overwrites the earlier layout, so
 * ITRDetailsTag must be set before calling. The grid width is synced to the box only after the
 * switch.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR7_25 : Form
{
    /// <summary>
    /// Chooses a layout from ITRDetailsTag, a string held on the form. A tag matching no case still
    /// gets the reset done before the switch: two columns and a visible 540 by 196 box at 391,221.
    /// This method then leaves the caption, labels and widths unchanged. On every path it ends by
    /// sizing the grid and calling ITRDetailsLoad.
    /// </summary>
    private void ITRDetailsSheet()
    {
        // Holds the dropdown choices for the LTCG deduction tags only. It stays null on every
        // other path and is filled by the inner switch before the combo cell type reads it.
        string[] text = null;
        // One plain text cell type, shared by every column set to free text below, such as year,
        // name, PAN and address columns.
        FarPoint.Win.Spread.CellType.TextCellType cellType = new FarPoint.Win.Spread.CellType.TextCellType();
        // One whole-number cell type with DecimalPlaces 0, shared by every amount, share, property
        // number and index column below, so those cells show no fraction digits.
        FarPoint.Win.Spread.CellType.NumberCellType cellType2 = new FarPoint.Win.Spread.CellType.NumberCellType
        {
            DecimalPlaces = 0
        };
        // Resetting to two columns first trims extra columns left by a wider layout from an
        // earlier call. Branches that need three, four, five, six or nine columns raise the count
        // again after this. The simpler cases rely on this value without setting it themselves.
        sprITRDetails_Sheet1.Columns.Count = 2;
        // Default box size and position. Wide layouts override the size inside their case, and the
        // slump sale case narrows it to 440 while relying on this line for the position.
        grbITRDetails.Size = new Size(540, 196);
        grbITRDetails.Location = new Point(391, 221);
        // The box is shown before any layout is chosen, so even an unmatched tag leaves it
        // visible.
        grbITRDetails.Visible = true;
        // Each case names a detail schedule. Several cases build identical two-column layouts and
        // differ only in the box caption.
        switch (ITRDetailsTag)
        {
            // Two columns: a 250-wide description column and a 150-wide amount column. No cell
            // types are assigned in this case, so this method sets no input format for these
            // columns.
            case "ER_Expenses":
                grbITRDetails.Text = "Other Expenses";
                sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                sprITRDetails_Sheet1.Columns[0].Width = 250f;
                sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                sprITRDetails_Sheet1.Columns[1].Width = 150f;
                break;
            // Three columns, all 100 wide. The revenue and capital amounts both take whole numbers
            // through the shared number cell type.
            case "ER_OthInc":
                grbITRDetails.Text = "Other Income";
                // Raises the count after the reset to two, so column index 2 exists before it is
                // labelled below.
                sprITRDetails_Sheet1.Columns.Count = 3;
                sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                sprITRDetails_Sheet1.Columns[0].Width = 100f;
                sprITRDetails_Sheet1.Columns[1].Label = "Revenue";
                sprITRDetails_Sheet1.Columns[1].CellType = cellType2;
                sprITRDetails_Sheet1.Columns[1].Width = 100f;
                sprITRDetails_Sheet1.Columns[2].Label = "Capital";
                sprITRDetails_Sheet1.Columns[2].CellType = cellType2;
                sprITRDetails_Sheet1.Columns[2].Width = 100f;
                break;
            // Same two-column description and amount shape as the expense case, with its own
            // caption.
            case "EC_CapitalExp":
                grbITRDetails.Text = "Other capital expenses";
                sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                sprITRDetails_Sheet1.Columns[0].Width = 250f;
                sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                sprITRDetails_Sheet1.Columns[1].Width = 150f;
                break;
            // Same two-column layout again, captioned Any Other, like the two tags in the next
            // case.
            case "EC_OthInc":
                grbITRDetails.Text = "Any Other";
                sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                sprITRDetails_Sheet1.Columns[0].Width = 250f;
                sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                sprITRDetails_Sheet1.Columns[1].Width = 150f;
                break;
            // Both tags fall through to one layout, so they produce the same caption and columns.
            case "AI_OthInc":
            case "BS_OthRes":
                grbITRDetails.Text = "Any Other";
                sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                sprITRDetails_Sheet1.Columns[0].Width = 250f;
                sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                sprITRDetails_Sheet1.Columns[1].Width = 150f;
                break;
            // Another description and amount layout that differs from the others only in its
            // caption.
            case "BP_Exempt":
                grbITRDetails.Text = "Business Exempt";
                sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                sprITRDetails_Sheet1.Columns[0].Width = 250f;
                sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                sprITRDetails_Sheet1.Columns[1].Width = 150f;
                break;
            // Six rows are created and column 0 is prefilled with fixed captions. Amounts are then
            // entered in column 1 against rows 0 to 5, rather than in rows the user adds.
            case "BP_IncCredited":
                grbITRDetails.Text = "Income Credited";
                sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                sprITRDetails_Sheet1.Columns[0].Width = 250f;
                // RowCount is set only here, in the matching debited case and in the slump sale
                // case. All other branches leave the row count unchanged in this method.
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
            // Same pattern as the credited case, but with four rows: captions in rows 0 to 3 and
            // amounts in column 1.
            case "BP_Expendebited":
                grbITRDetails.Text = "Income Debited";
                sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                sprITRDetails_Sheet1.Columns[0].Width = 250f;
                sprITRDetails_Sheet1.RowCount = 4;
                sprITRDetails_Sheet1.Cells[0, 0].Text = "House Property";
                sprITRDetails_Sheet1.Cells[1, 0].Text = "Capital Gains";
                sprITRDetails_Sheet1.Cells[2, 0].Text = "Other Sources";
                sprITRDetails_Sheet1.Cells[3, 0].Text = "US 115BBH other than Cost of Acquisition";
                sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                sprITRDetails_Sheet1.Columns[1].Width = 150f;
                break;
            case "STCG_DeemedCG":
                {
                    // Five columns with long header labels. The header row is therefore raised to
                    // 40, and the box is widened to 840 by 250 below.
                    sprITRDetails_Sheet1.Columns.Count = 5;
                    grbITRDetails.Text = "STCG Deemed Income Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    sprITRDetails_Sheet1.Columns[0].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[0].Width = 120f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    // The section column is a dropdown limited to these four codes. A new combo
                    // cell type is built here, so its item list is separate from those of the
                    // other cases.
                    string[] items = new string[4] { "54B", "54D", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType.Items = items;
                    sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType;
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[2].Width = 150f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[3].Width = 190f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[4].Width = 170f;
                    // Wider and taller than the default 540 by 196 to hold five columns. The grid
                    // width later becomes 830 from this.
                    grbITRDetails.Size = new Size(840, 250);
                    grbITRDetails.Location = new Point(391, 221);
                    // Gives the long labels of this layout a 40-high header row. Other branches do
                    // not change this height in this method.
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                    break;
                }
            // Two columns: a section dropdown offering three codes and a whole-number amount.
            case "STCG_6FDed":
                {
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                    sprITRDetails_Sheet1.Columns[0].Label = "Section";
                    string[] items = new string[3] { "54D", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType.Items = items;
                    sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    // Re-applies the default size and position already set before the switch, so
                    // this layout ends at 540 by 196.
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                }
            // Three columns: a whole-number property number, a section dropdown of three codes and
            // a whole-number amount.
            case "STCG_LandDed":
                {
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                    sprITRDetails_Sheet1.Columns[0].CellType = cellType2;
                    // Column 1 receives a width here and again further down, and the later value
                    // of 100 is the one in effect. This case sets no width for column 0.
                    sprITRDetails_Sheet1.Columns[1].Width = 50f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section";
                    string[] items = new string[3] { "54D", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType.Items = items;
                    sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                }
            // Nine columns per property row. The buyer name, PAN and Aadhar, the address and the
            // pin code are free text. The percentage share and the amount are whole numbers, and
            // the state is a dropdown.
            case "STCG_Land":
                {
                    // The state dropdown takes its items from TPITRMod1.arrStateList and shows up
                    // to ten entries when dropped. It is editable, so a value can also be typed
                    // into the cell.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType.Items = TPITRMod1.arrStateList;
                    comboBoxCellType.MaxDrop = 10;
                    comboBoxCellType.ListOffset = 0;
                    comboBoxCellType.ListWidth = 0;
                    comboBoxCellType.Editable = true;
                    // Raised to nine after the reset so that indexes 0 to 8 exist before they are
                    // labelled.
                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "STCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    sprITRDetails_Sheet1.Columns[0].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    // The percentage share uses the whole-number type, so a share such as 50 is
                    // shown with no decimal places.
                    sprITRDetails_Sheet1.Columns[4].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[4].Width = 100f;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[5].Width = 100f;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[6].Width = 150f;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    sprITRDetails_Sheet1.Columns[7].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[7].Width = 100f;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    sprITRDetails_Sheet1.Columns[8].CellType = comboBoxCellType;
                    sprITRDetails_Sheet1.Columns[8].Width = 100f;
                    // Widened to 840 for the nine columns, which gives the grid a width of 830
                    // after the switch.
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                }
            // Four columns: property number, a whole-number improvement cost, the improvement year
            // through a masked cell, and a whole-number cost index.
            case "LTCG_Improve":
                {
                    // The mask fixes input to four digits, a dash and two digits, so a year pair
                    // such as 2019-20 fits the pattern.
                    FarPoint.Win.Spread.CellType.MaskCellType maskCellType = new FarPoint.Win.Spread.CellType.MaskCellType();
                    maskCellType.Mask = "####-##";
                    grbITRDetails.Text = "LTCG Improvement Details";
                    sprITRDetails_Sheet1.Columns.Count = 4;
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                    sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                    sprITRDetails_Sheet1.Columns[1].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                    sprITRDetails_Sheet1.Columns[2].CellType = maskCellType;
                    sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                    sprITRDetails_Sheet1.Columns[3].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                }
            // Eight deduction tags share one two-column layout of a section dropdown and a
            // whole-number amount. Only the dropdown items and the caption differ, and the inner
            // switch picks them.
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
                    // Re-reads the same tag to pick the items and caption. The outer case admits
                    // exactly eight tags and seven are matched explicitly, so only LTCG_10dDed
                    // reaches the default.
                    switch (ITRDetailsTag)
                    {
                        // Offers three section codes, where each of the next six tags offers two.
                        case "LTCG_2dDed":
                            text = new string[3] { "54EC", "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                            break;
                        case "LTCG_3dDed":
                            text = new string[2] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                            break;
                        case "LTCG_4dDed":
                            text = new string[2] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                            break;
                        case "LTCG_5eDed":
                            text = new string[2] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                            break;
                        case "LTCG_6bDed":
                            text = new string[2] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                            break;
                        case "LTCG_7dDed":
                            text = new string[2] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                            break;
                        case "LTCG_8eDed":
                            text = new string[2] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                            break;
                        // Reached only by LTCG_10dDed, which gets 54D, 54G and 54GA instead of the
                        // 54EE and 54F set.
                        default:
                            text = new string[3] { "54D", "54G", "54GA" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
                            break;
                    }
                    // Built after the inner switch because text is null until one of its branches
                    // assigns it.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType.Items = text;
                    sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                }
            // Six columns: four dropdowns, for transfer year, section, acquisition year and a Yes
            // or No answer, plus two whole-number amounts.
            case "LTCG_DeemedInc":
                {
                    sprITRDetails_Sheet1.Columns.Count = 6;
                    grbITRDetails.Text = "LTCG Deemed Income";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    string[] items = new string[2] { "2017-18", "2018-19" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType.Items = items;
                    sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType;
                    sprITRDetails_Sheet1.Columns[0].Width = 120f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    // Each dropdown in this case gets its own combo cell type instance and item
                    // array. Setting the items of one column therefore leaves the others
                    // unchanged.
                    string[] items2 = new string[6] { "54", "54B", "54D", "54F", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType2 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType2.Items = items2;
                    sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType2;
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    string[] items3 = new string[3] { "2018-19", "2019-20", "2020-21" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType3 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType3.Items = items3;
                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = comboBoxCellType3;
                    sprITRDetails_Sheet1.Columns[2].Width = 150f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[3].Width = 190f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[4].Width = 170f;
                    sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
                    string[] items4 = new string[2] { "Yes", "No" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType4 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType4.Items = items4;
                    sprITRDetails_Sheet1.Columns[5].CellType = comboBoxCellType4;
                    sprITRDetails_Sheet1.Columns[5].Width = 170f;
                    // Widened to 840 with a 40-high header, like the STCG deemed income layout,
                    // but kept at the default height of 196.
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                    break;
                }
            // Both slump sale tags share one layout: exactly one row with two whole-number value
            // columns.
            case "STCG_2a":
            case "LTCG_2a":
                // Keeps two columns and forces a single row, so one pair of values is entered.
                sprITRDetails_Sheet1.ColumnCount = 2;
                sprITRDetails_Sheet1.RowCount = 1;
                grbITRDetails.Text = "From slump sale";
                sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                sprITRDetails_Sheet1.Columns[0].CellType = cellType2;
                sprITRDetails_Sheet1.Columns[0].Width = 120f;
                sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                sprITRDetails_Sheet1.Columns[1].CellType = cellType2;
                sprITRDetails_Sheet1.Columns[1].Width = 120f;
                // Narrower than the default. This case sets no location, so the box stays at
                // 391,221 from the reset before the switch. The grid becomes 430 wide.
                grbITRDetails.Size = new Size(440, 196);
                sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                break;
            // Same nine-column property layout as STCG_Land, with its own caption. The box here is
            // 940 wide, against 840 there, giving a 930-wide grid.
            case "LTCG_Land":
                {
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboBoxCellType.Items = TPITRMod1.arrStateList;
                    comboBoxCellType.MaxDrop = 10;
                    comboBoxCellType.ListOffset = 0;
                    comboBoxCellType.ListWidth = 0;
                    comboBoxCellType.Editable = true;
                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "LTCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    sprITRDetails_Sheet1.Columns[0].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    sprITRDetails_Sheet1.Columns[4].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[4].Width = 100f;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = cellType2;
                    sprITRDetails_Sheet1.Columns[5].Width = 100f;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[6].Width = 150f;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    sprITRDetails_Sheet1.Columns[7].CellType = cellType;
                    sprITRDetails_Sheet1.Columns[7].Width = 100f;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    sprITRDetails_Sheet1.Columns[8].CellType = comboBoxCellType;
                    sprITRDetails_Sheet1.Columns[8].Width = 100f;
                    grbITRDetails.Size = new Size(940, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                }
            // Same three-column shape as STCG_LandDed, but the section dropdown adds 54EC, for
            // four codes.
            case "LTCG_LandDed":
                sprITRDetails_Sheet1.Columns.Count = 3;
                grbITRDetails.Text = "Deduction Details";
                sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                sprITRDetails_Sheet1.Columns[0].CellType = cellType2;
                sprITRDetails_Sheet1.Columns[1].Width = 50f;
                sprITRDetails_Sheet1.Columns[1].Label = "Section";
                string[] items5 = new string[4] { "54D", "54EC", "54G", "54GA" };
                FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType5 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                comboBoxCellType5.Items = items5;
                sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType5;
                sprITRDetails_Sheet1.Columns[1].Width = 100f;
                sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                sprITRDetails_Sheet1.Columns[2].CellType = cellType2;
                sprITRDetails_Sheet1.Columns[2].Width = 100f;
                grbITRDetails.Size = new Size(540, 196);
                grbITRDetails.Location = new Point(391, 221);
                break;
        }
        // Must run after the switch because most cases change the box size. The grid is made 10
        // narrower than the box: a 540-wide box gives 530, 840 gives 830, 940 gives 930 and 440
        // gives 430.
        sprITRDetails.Width = grbITRDetails.Width - 10;
        // Called last, once columns, cell types and sizes are in place, so it works against the
        // finished layout for the current tag.
        ITRDetailsLoad();
    }
}
