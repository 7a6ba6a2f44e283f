/*
 * Reshapes one shared detail grid and the group box that holds it into the entry layout for the
 * current ITRDetailsTag, then hands off to ITRDetailsLoad. The single method reads the tag once
 * and picks a branch, such as other income, capital-gains deductions, property sale details or
 * slump sale values. Each branch sets the column count, headers, widths, editors and box size. The
 * grid's width is then derived from the box width. The form-level fields ITRDetailsTag,
 * sprITRDetails_Sheet1 and grbITRDetails are the shared state, so the tag must be set before this
 * runs.
 */
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7U_24: Form
    {
        /// <summary>
        /// Builds the grid layout for the section named by ITRDetailsTag, then calls
        /// ITRDetailsLoad. The columns are defined first, so by the time that call runs the sheet
        /// already has the column count and editors chosen here. A tag matching no case keeps the
        /// two-column, 540 by 196 default set just below, and the box caption is left unchanged.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // Holds the section codes for the shared LTCG deduction branch. It stays null until
            // the nested switch in that branch assigns it.
            string[] arrSection = null;

            // Per-call editor instances reused across columns in whichever branch runs. The text
            // type is for free-form entries such as names, PAN and pin codes, and the number type
            // is for amounts.
            FarPoint.Win.Spread.CellType.TextCellType ctt = new TextCellType();
            FarPoint.Win.Spread.CellType.NumberCellType nct = new NumberCellType();
            // Zero decimal places, so every column given this editor takes whole-number amounts
            // only.
            nct.DecimalPlaces = 0;
            // Resets to two columns before the switch. A layout left by an earlier, wider tag is
            // trimmed back, and each branch that needs more columns raises the count again.
            sprITRDetails_Sheet1.Columns.Count = 2;
            // These are the default box size and position. Most branches repeat or override them,
            // but the slump sale branch changes only the size and keeps this position.
            grbITRDetails.Size = new Size(540, 196);
            grbITRDetails.Location = new Point(391, 221);
            grbITRDetails.Visible = true;
            // Copies the tag once for the outer switch. The LTCG deduction branch switches on
            // ITRDetailsTag again directly, and that reads the same value.
            string tag = ITRDetailsTag;
            switch (tag)
            {
                // This and the following simple cases share the same two-column layout: a 250-wide
                // description column and a 150-wide amount column. They differ only in the box
                // caption. No cell type is assigned here.
                case "ER_Expenses":
                    grbITRDetails.Text = "Other Expenses";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    break;
                case "ER_OthInc":
                    grbITRDetails.Text = "Other Income";
                    // Other income needs three columns, one for the description and one each for
                    // revenue and capital figures. Both figure columns take whole numbers through
                    // the shared number editor.
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Revenue";
                    sprITRDetails_Sheet1.Columns[1].CellType = nct;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Capital";
                    sprITRDetails_Sheet1.Columns[2].CellType = nct;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    break;
                case "EC_CapitalExp":
                    grbITRDetails.Text = "Other capital expenses";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    break;
                case "EC_OthInc":
                    grbITRDetails.Text = "Any Other";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    break;
                // Two tags fall through to one body, so both get the caption "Any Other" and the
                // same two-column layout.
                case "AI_OthInc":
                case "BS_OthRes":
                    grbITRDetails.Text = "Any Other";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    break;
                case "BP_Exempt":
                    grbITRDetails.Text = "Business Exempt";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    break;
                case "BP_IncCredited":
                    grbITRDetails.Text = "Income Credited";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250f;
                    // Fixes the grid at six rows and prefills column 0 with the income heads. The
                    // user then only enters the amounts in column 1 against these preset labels.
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
                case "BP_Expendebited":
                    grbITRDetails.Text = "Income Debited";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250f;
                    // Same approach as the credited case but with four preset rows. The last row's
                    // label reads "other than" where the credited list reads "net of".
                    sprITRDetails_Sheet1.RowCount = 4;
                    sprITRDetails_Sheet1.Cells[0, 0].Text = "House Property";
                    sprITRDetails_Sheet1.Cells[1, 0].Text = "Capital Gains";
                    sprITRDetails_Sheet1.Cells[2, 0].Text = "Other Sources";
                    sprITRDetails_Sheet1.Cells[3, 0].Text = "US 115BBH other than Cost of Acquisition";
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    break;
                case "STCG_DeemedCG":
                    // Five columns describing an earlier transfer and its reinvestment. The box is
                    // widened to 840 by 250 to fit them, and the header row is raised to 40 so the
                    // long column titles have room.
                    sprITRDetails_Sheet1.Columns.Count = 5;
                    grbITRDetails.Text = "STCG Deemed Income Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    sprITRDetails_Sheet1.Columns[0].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[0].Width = 120f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    // Fixed list of section codes offered in a drop-down for column 1. Only these
                    // four can be picked, because the combo is not made editable here.
                    string[] items = new string[]
                    {
                        "54B",
                        "54D",
                        "54G",
                        "54GA"
                    };
                    ComboBoxCellType cbt = new ComboBoxCellType();
                    cbt.Items = items;
                    sprITRDetails_Sheet1.Columns[1].CellType = cbt;
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[2].Width = 150f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = nct;
                    sprITRDetails_Sheet1.Columns[3].Width = 190f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = nct;
                    sprITRDetails_Sheet1.Columns[4].Width = 170f;
                    grbITRDetails.Size = new Size(840, 250);
                    grbITRDetails.Location = new Point(391, 221);
                    // Taller header row for the long labels. Branches that do not set this leave
                    // the header height as it was.
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                    break;
                // Two-column deduction entry. Column 0 becomes a section drop-down of three codes
                // and column 1 an amount. The column count stays at the two set before the switch.
                case "STCG_6FDed":
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                    sprITRDetails_Sheet1.Columns[0].Label = "Section";
                    string[] items2 = new string[]
                    {
                        "54D",
                        "54G",
                        "54GA"
                    };
                    ComboBoxCellType cbt2 = new ComboBoxCellType();
                    cbt2.Items = items2;
                    sprITRDetails_Sheet1.Columns[0].CellType = cbt2;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = nct;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "STCG_LandDed":
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                    sprITRDetails_Sheet1.Columns[0].CellType = nct;
                    // Column 1 width is set to 50 here and overwritten with 100 a few steps later.
                    // Column 0 keeps its existing width.
                    sprITRDetails_Sheet1.Columns[1].Width = 50f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section";
                    string[] items3 = new string[]
                    {
                        "54D",
                        "54G",
                        "54GA"
                    };
                    ComboBoxCellType cbt3 = new ComboBoxCellType();
                    cbt3.Items = items3;
                    sprITRDetails_Sheet1.Columns[1].CellType = cbt3;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = nct;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "STCG_Land":
                    // State drop-down fed from the shared TPITRMod1.arrStateList. MaxDrop limits
                    // the open list to ten visible entries, and Editable lets the user type a
                    // value instead of only picking one.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cell_State = new ComboBoxCellType();
                    cell_State.Items = TPITRMod1.arrStateList;
                    cell_State.MaxDrop = 10;
                    cell_State.ListOffset = 0;
                    cell_State.ListWidth = 0;
                    cell_State.Editable = true;
                    // Nine columns record each sold property: number, buyer name, PAN and Aadhar,
                    // percentage share, amount, address, pin code and state. The box is widened to
                    // 840 so they fit.
                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "STCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    sprITRDetails_Sheet1.Columns[0].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    sprITRDetails_Sheet1.Columns[4].CellType = nct;
                    sprITRDetails_Sheet1.Columns[4].Width = 100f;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = nct;
                    sprITRDetails_Sheet1.Columns[5].Width = 100f;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[6].Width = 150f;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    sprITRDetails_Sheet1.Columns[7].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[7].Width = 100f;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    sprITRDetails_Sheet1.Columns[8].CellType = cell_State;
                    sprITRDetails_Sheet1.Columns[8].Width = 100f;
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "LTCG_Improve":
                    // Mask of four digits, a dash and two digits for the improvement year, so an
                    // entry takes the shape 2019-20. The other columns hold the property number,
                    // cost and index.
                    FarPoint.Win.Spread.CellType.MaskCellType mct = new MaskCellType();
                    mct.Mask = "####-##";
                    grbITRDetails.Text = "LTCG Improvement Details";
                    sprITRDetails_Sheet1.Columns.Count = 4;
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                    sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                    sprITRDetails_Sheet1.Columns[1].CellType = nct;
                    sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                    sprITRDetails_Sheet1.Columns[2].CellType = mct;
                    sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                    sprITRDetails_Sheet1.Columns[3].CellType = nct;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Eight tags share one body. A nested switch picks only the caption and the list
                // of section codes, and the common code after it builds the same Section/Amount
                // pair for all of them.
                case "LTCG_2dDed":
                case "LTCG_3dDed":
                case "LTCG_4dDed":
                case "LTCG_5eDed":
                case "LTCG_6bDed":
                case "LTCG_7dDed":
                case "LTCG_8eDed":
                case "LTCG_10dDed":
                    sprITRDetails_Sheet1.Columns.Count = 2;
                    sprITRDetails_Sheet1.Columns[0].Label = "Section";
                    // Every outer label has a matching inner case, so arrSection is always filled
                    // before the combo below reads it. For example, LTCG_2dDed yields 54EC, 54EE
                    // and 54F, LTCG_10dDed yields 54D, 54G and 54GA, and the other six yield 54EE
                    // and 54F.
                    switch (ITRDetailsTag)
                    {
                        case "LTCG_2dDed":
                            arrSection = new string[]
                            {
                                "54EC",
                                "54EE",
                                "54F"
                            };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                            break;
                        case "LTCG_3dDed":
                            arrSection = new string[]
                            {
                                "54EE",
                                "54F"
                            };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                            break;
                        case "LTCG_4dDed":
                            arrSection = new string[]
                            {
                                "54EE",
                                "54F"
                            };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                            break;
                        case "LTCG_5eDed":
                            arrSection = new string[]
                            {
                                "54EE",
                                "54F"
                            };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                            break;
                        case "LTCG_6bDed":
                            arrSection = new string[]
                            {
                                "54EE",
                                "54F"
                            };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                            break;
                        case "LTCG_7dDed":
                            arrSection = new string[]
                            {
                                "54EE",
                                "54F"
                            };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                            break;
                        case "LTCG_8eDed":
                            arrSection = new string[]
                            {
                                "54EE",
                                "54F"
                            };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                            break;
                        case "LTCG_10dDed":
                            arrSection = new string[]
                            {
                                "54D",
                                "54G",
                                "54GA"
                            };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
                            break;
                    }
                    // The combo is created after the nested switch so it takes the array chosen
                    // there. Column 1 is then set up as the whole-number amount column.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbt7 = new ComboBoxCellType();
                    cbt7.Items = arrSection;
                    sprITRDetails_Sheet1.Columns[0].CellType = cbt7;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = nct;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Five-column layout like the STCG deemed case, except that both year columns use
                // drop-downs instead of free text. Column 0 offers 2017-18 and 2018-19, column 2
                // offers 2018-19 through 2020-21, and column 1 offers six section codes.
                case "LTCG_DeemedInc":
                    sprITRDetails_Sheet1.Columns.Count = 5;
                    grbITRDetails.Text = "STCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    string[] items4 = new string[]
                    {
                        "2017-18",
                        "2018-19"
                    };
                    ComboBoxCellType cbt4 = new ComboBoxCellType();
                    cbt4.Items = items4;
                    sprITRDetails_Sheet1.Columns[0].CellType = cbt4;
                    sprITRDetails_Sheet1.Columns[0].Width = 120f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    string[] items5 = new string[]
                    {
                        "54",
                        "54B",
                        "54D",
                        "54F",
                        "54G",
                        "54GA"
                    };
                    ComboBoxCellType cbt5 = new ComboBoxCellType();
                    cbt5.Items = items5;
                    sprITRDetails_Sheet1.Columns[1].CellType = cbt5;
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    string[] items6 = new string[]
                    {
                        "2018-19",
                        "2019-20",
                        "2020-21"
                    };
                    ComboBoxCellType cbt6 = new ComboBoxCellType();
                    cbt6.Items = items6;
                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = cbt6;
                    sprITRDetails_Sheet1.Columns[2].Width = 150f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = nct;
                    sprITRDetails_Sheet1.Columns[3].Width = 190f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = nct;
                    sprITRDetails_Sheet1.Columns[4].Width = 170f;
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                    break;
                case "STCG_2a":
                case "LTCG_2a":
                    // The only branch that also fixes the row count, at 1, so slump sale takes a
                    // single pair of fair market values. The box shrinks to 440 wide and keeps the
                    // default position.
                    sprITRDetails_Sheet1.ColumnCount = 2;
                    sprITRDetails_Sheet1.RowCount = 1;
                    grbITRDetails.Text = "From slump sale";
                    sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                    sprITRDetails_Sheet1.Columns[0].CellType = nct;
                    sprITRDetails_Sheet1.Columns[0].Width = 120f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                    sprITRDetails_Sheet1.Columns[1].CellType = nct;
                    sprITRDetails_Sheet1.Columns[1].Width = 120f;
                    grbITRDetails.Size = new Size(440, 196);
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                    break;
                case "LTCG_Land":
                    // Same nine-column property layout and state drop-down as the STCG property
                    // case, but in a box widened to 940.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cell_State2 = new ComboBoxCellType();
                    cell_State2.Items = TPITRMod1.arrStateList;
                    cell_State2.MaxDrop = 10;
                    cell_State2.ListOffset = 0;
                    cell_State2.ListWidth = 0;
                    cell_State2.Editable = true;
                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "LTCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    sprITRDetails_Sheet1.Columns[0].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    sprITRDetails_Sheet1.Columns[4].CellType = nct;
                    sprITRDetails_Sheet1.Columns[4].Width = 100f;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = nct;
                    sprITRDetails_Sheet1.Columns[5].Width = 100f;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[6].Width = 150f;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    sprITRDetails_Sheet1.Columns[7].CellType = ctt;
                    sprITRDetails_Sheet1.Columns[7].Width = 100f;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    sprITRDetails_Sheet1.Columns[8].CellType = cell_State2;
                    sprITRDetails_Sheet1.Columns[8].Width = 100f;
                    grbITRDetails.Size = new Size(940, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Three-column deduction entry keyed by property number, which uses the number
                // editor. Its section list adds 54EC to the 54D, 54G and 54GA offered in the STCG
                // version.
                case "LTCG_LandDed":
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Deduction Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                    sprITRDetails_Sheet1.Columns[0].CellType = nct;
                    // As in the STCG version, this 50 is replaced by the later width of 100, and
                    // column 0 width is not set.
                    sprITRDetails_Sheet1.Columns[1].Width = 50f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section";
                    string[] items8 = new string[]
                    {
                        "54D",
                        "54EC",
                        "54G",
                        "54GA"
                    };
                    ComboBoxCellType cbt9 = new ComboBoxCellType();
                    cbt9.Items = items8;
                    sprITRDetails_Sheet1.Columns[1].CellType = cbt9;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = nct;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
            }
            ((Control)sprITRDetails).Width = checked(grbITRDetails.Width - 10);
            // Runs only after the layout is complete, so the final column count, editors and any
            // prefilled rows are already in place when it is called.
            ITRDetailsLoad();
        }
    }
}
