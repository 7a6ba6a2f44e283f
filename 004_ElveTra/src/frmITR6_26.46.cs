/*
 * Builds the entry grid of an ITR details panel on the form. ITRDetailsSheet reads the
 * ITRDetailsTag string and reshapes the first sheet of sprITRDetails for that tag: column count,
 * header labels, cell types and widths. It also retitles, resizes and places the grbITRDetails
 * group box around the grid. Numeric columns share one whole-number cell type and plain text
 * columns share one text cell type, while each drop-down column gets its own ComboBoxCellType
 * filled from a fixed list or from TPITRMod1's state and country arrays. Once the layout is set,
 * the spread is fitted to the group box width and ITRDetailsLoad is called, so the grid shape is
 * in place before that call runs.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Picks one layout by tag, then always runs the same two closing steps at the end. A null
        /// tag becomes an empty string, so the switch can run without failing. An empty or
        /// unmatched tag takes no case: the sheet keeps two columns, and the title, size, labels
        /// and cell types stay as they were before the load. Only the properties named in the
        /// matched case change. Nothing here clears earlier labels, cell types, locks, row counts
        /// or header heights.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // Only the nested switch of the LTCG deduction cases sets this. Each outer tag in that
            // group has a matching inner case, so it is always assigned before it becomes the
            // combo's item list there. No other case reads it.
            string[] strCapitalReqPropNo = null;
            // One text cell type instance is shared by every plain text column set below, across
            // all layouts.
            var TextCellType1 = new TextCellType();
            // One instance is shared by every numeric column in every layout. A change to its
            // limits or decimals therefore changes all amount, share, tonnage, month and index
            // columns at once.
            var NumberCellType1 = new NumberCellType();


            // Limits entries to twelve digits either way: 999,999,999,999 is the largest value
            // accepted and -999,999,999,999 the smallest. The VB conversion helper parses both
            // strings to double before they are assigned.
            NumberCellType1.MaximumValue = Conversions.ToDouble("999999999999");
            NumberCellType1.MinimumValue = Conversions.ToDouble("-999999999999");
            // With zero decimal places, every column that uses this type shows whole numbers only.
            NumberCellType1.DecimalPlaces = 0;

            // Baseline of two columns. Cases that set no count of their own rely on it: the nature
            // and amount layouts, PL_AOI, PL_BadD, STCG_6FDed and BP_IncCredited. An unmatched tag
            // leaves just this count.
            sprITRDetails.Sheets[0].ColumnCount = 2;

            // The ?? "" turns a null tag into an empty string, which matches none of the cases
            // below.
            switch (ITRDetailsTag ?? "")
            {
                // These eight tags share one two-column layout of Section and Amount. Only the
                // offered section codes and the group box caption differ, and the inner switch
                // picks both.
                case "LTCG_2dDed":
                case "LTCG_3dDed":
                case "LTCG_4dDed":
                case "LTCG_5eDed":
                case "LTCG_6bDed":
                case "LTCG_7dDed":
                case "LTCG_8eDed":
                case "LTCG_9dDed":
                    {
                        // The grid for this group is two columns: a section drop-down and a
                        // whole-number amount.
                        sprITRDetails.Sheets[0].ColumnCount = 2;
                        sprITRDetails.Sheets[0].Columns[0].Label = "Section";

                        // Tests the same tag again to choose the section codes for column 0 and
                        // the caption of the box.
                        switch (ITRDetailsTag ?? "")
                        {
                            case "LTCG_2dDed":
                                {
                                    // Sr No.2d offers 54EC and 54EE. Every other tag in this
                                    // group, except 9d, offers 54EE and 54F instead.
                                    strCapitalReqPropNo = new[] { "54EC", "54EE" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                                    break;
                                }

                            // From here through 8e, each tag offers the same pair of sections and
                            // differs only in the caption text.
                            case "LTCG_3dDed":
                                {
                                    strCapitalReqPropNo = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                                    break;
                                }

                            case "LTCG_4dDed":
                                {
                                    strCapitalReqPropNo = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                                    break;
                                }

                            case "LTCG_5eDed":
                                {
                                    strCapitalReqPropNo = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                                    break;
                                }

                            case "LTCG_6bDed":
                                {
                                    strCapitalReqPropNo = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                                    break;
                                }

                            case "LTCG_7dDed":
                                {
                                    strCapitalReqPropNo = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                                    break;
                                }

                            case "LTCG_8eDed":
                                {
                                    strCapitalReqPropNo = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                                    break;
                                }

                            case "LTCG_9dDed":
                                {
                                    // 9d is the only tag in this group with four codes, and the
                                    // only one offering 54D, 54G and 54GA.
                                    strCapitalReqPropNo = new[] { "54D", "54EE", "54G", "54GA" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.9d";
                                    break;
                                }
                        }

                        // A new combo cell type is built on each call and fed the array chosen
                        // above, so column 0 offers only those codes.
                        var strStateList132 = new ComboBoxCellType();
                        strStateList132.Items = strCapitalReqPropNo;
                        sprITRDetails.Sheets[0].Columns[0].CellType = strStateList132;
                        sprITRDetails.Sheets[0].Columns[0].Width = 100f;
                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[1].Width = 100f;
                        // The standard 540 by 196 box at (391, 221), shared by most two- and
                        // three-column layouts. The closing step then makes the spread 530 wide.
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Four columns: property number, improvement cost, financial year of the
                // improvement, and cost of improvement index.
                case "LTCG_Improve":
                    {
                        var TextCellTypeMask1 = new MaskCellType();
                        // The mask takes four digits, a dash and two digits, so a year pair such
                        // as 2019-20 fits it.
                        TextCellTypeMask1.Mask = "####-##";

                        grbITRDetails.Text = "LTCG Improvement Details";
                        sprITRDetails.Sheets[0].Columns.Count = 4;
                        // Column 0 gets a label but no cell type here, so it keeps whatever cell
                        // type it had from an earlier layout.
                        sprITRDetails.Sheets[0].Columns[0].Label = "Property No.";

                        sprITRDetails.Sheets[0].Columns[1].Label = "Improvement Cost";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        sprITRDetails.Sheets[0].Columns[2].Label = "Improvement F.Y.";
                        sprITRDetails.Sheets[0].Columns[2].CellType = TextCellTypeMask1;

                        sprITRDetails.Sheets[0].Columns[3].Label = "Cost Of Improvement Index";
                        // The index column also uses the shared zero-decimal type, the same as the
                        // cost column.
                        sprITRDetails.Sheets[0].Columns[3].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[3].Width = 100f;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);

                        break;
                    }

                // Offers its own fixed list of 54D, 54F, 54G and 54GA. Sr No.10d is named in the
                // column label rather than in the box caption.
                case "LTCG_10dDed":
                    {
                        sprITRDetails.Sheets[0].ColumnCount = 2;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Section of LTCG Sr No.10d";
                        var strStateList133 = new[] { "54D", "54F", "54G", "54GA" };
                        var strStateList134 = new ComboBoxCellType();
                        strStateList134.Items = strStateList133;
                        sprITRDetails.Sheets[0].Columns[0].CellType = strStateList134;
                        sprITRDetails.Sheets[0].Columns[0].Width = 100f;
                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[1].Width = 100f;
                        // Same box size and place as the other two-column deduction layouts.
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Six columns for a deduction claimed in an earlier year: the year of transfer,
                // the section claimed then, the year the new asset was acquired, the amount used
                // from the capital gains account, the amount left unused, and a Yes/No answer
                // about the limitation date.
                case "LTCG_DeemedInc":
                    {
                        sprITRDetails.Sheets[0].ColumnCount = 6;
                        grbITRDetails.Text = "LTCG Deemed Details";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Previous year in which asset transferred";
                        // The year columns are plain text, so no year format is enforced, unlike
                        // the masked year column of LTCG_Improve.
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 120f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Section under which deduction claimed in that year";
                        // This list includes plain section 54, which none of the other section
                        // lists in this method offers.
                        var strStateList135 = new[] { "54", "54D", "54F", "54G", "54GA" };
                        var strStateList136 = new ComboBoxCellType();
                        strStateList136.Items = strStateList135;
                        sprITRDetails.Sheets[0].Columns[1].CellType = strStateList136;
                        sprITRDetails.Sheets[0].Columns[1].Width = 150f;

                        sprITRDetails.Sheets[0].Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails.Sheets[0].Columns[2].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[2].Width = 150f;

                        sprITRDetails.Sheets[0].Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails.Sheets[0].Columns[3].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[3].Width = 190f;

                        sprITRDetails.Sheets[0].Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails.Sheets[0].Columns[4].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[4].Width = 170f;

                        // Column 5 is a Yes/No drop-down and is given a width of 15.
                        sprITRDetails.Sheets[0].Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
                        var strStateList137 = new[] { "Yes", "No" };
                        var strStateList138 = new ComboBoxCellType();
                        strStateList138.Items = strStateList137;
                        sprITRDetails.Sheets[0].Columns[5].CellType = strStateList138;
                        sprITRDetails.Sheets[0].Columns[5].Width = 15f;

                        // A wider 840 box holds the six columns; after the 10-pixel margin the
                        // spread becomes 830 wide.
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        // A header row of height 40 gives the long column labels more room than
                        // the default.
                        sprITRDetails.Sheets[0].ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Both slump-sale tags share one layout: a single row holding two fair market
                // values.
                case "STCG_2a":
                case "LTCG_2a":
                    {
                        sprITRDetails.Sheets[0].ColumnCount = 2;
                        // RowCount is set to 1 here, so the grid holds one entry. Nothing in this
                        // method sets a different row count except BP_IncCredited.
                        sprITRDetails.Sheets[0].RowCount = 1;
                        grbITRDetails.Text = "From slump sale";

                        sprITRDetails.Sheets[0].Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                        sprITRDetails.Sheets[0].Columns[0].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 120f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[1].Width = 120f;

                        // Only the size is set here, not the location, so the box stays wherever
                        // it was last placed. The spread becomes 430 wide.
                        grbITRDetails.Size = new Size(440, 196);
                        sprITRDetails.Sheets[0].ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Nine columns for each immovable property sold: number, buyer name, buyer PAN and
                // Aadhaar, percentage share, amount, address, PIN code and state.
                case "LTCG_Land":
                    {
                        // The state list is read from TPITRMod1.arrStateList each time the grid
                        // is built. Editable lets the user type a value that is not in the list,
                        // and MaxDrop caps the open list at 10 visible rows.
                        var strStateList139 = new ComboBoxCellType();
                        strStateList139.Items = TPITRMod1.arrStateList;
                        strStateList139.MaxDrop = 10;
                        strStateList139.ListOffset = 0;
                        strStateList139.ListWidth = 0;
                        strStateList139.Editable = true;

                        sprITRDetails.Sheets[0].Columns.Count = 9;
                        grbITRDetails.Text = "LTCG Immovable property Details";
                        // The property number is plain text, so the 1,2,3 numbering is only shown
                        // as a hint in the label.
                        sprITRDetails.Sheets[0].Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Name of Buyer";
                        sprITRDetails.Sheets[0].Columns[1].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[1].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[2].Label = "PAN of Buyer";
                        sprITRDetails.Sheets[0].Columns[2].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[2].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails.Sheets[0].Columns[3].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[3].Width = 100f;

                        // Percentage share uses the shared zero-decimal numeric type, so it shares
                        // the same twelve-digit range as the amounts.
                        sprITRDetails.Sheets[0].Columns[4].Label = "Percentage share";
                        sprITRDetails.Sheets[0].Columns[4].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[4].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[5].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[5].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[5].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[6].Label = "Address of Property";
                        sprITRDetails.Sheets[0].Columns[6].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[6].Width = 150f;

                        // PIN code is a text column, so this layout checks neither its digit count
                        // nor its content.
                        sprITRDetails.Sheets[0].Columns[7].Label = "PinCode";
                        sprITRDetails.Sheets[0].Columns[7].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[7].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[8].Label = "State";
                        // The state column uses the editable combo built at the start of this
                        // case.
                        sprITRDetails.Sheets[0].Columns[8].CellType = strStateList139;
                        sprITRDetails.Sheets[0].Columns[8].Width = 100f;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Deduction lines tied to a property: a numeric property number, a section chosen
                // from 54D, 54EC, 54G or 54GA, and the amount.
                case "LTCG_LandDed":
                    {
                        sprITRDetails.Sheets[0].Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails.Sheets[0].Columns[0].Label = "PropertyNo";
                        // The property number is numeric here, while the Land layouts store it as
                        // text.
                        sprITRDetails.Sheets[0].Columns[0].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[1].Width = 50f;
                        sprITRDetails.Sheets[0].Columns[1].Label = "Section";
                        var strStateList140 = new[] { "54D", "54EC", "54G", "54GA" };
                        var strStateList141 = new ComboBoxCellType();
                        strStateList141.Items = strStateList140;
                        sprITRDetails.Sheets[0].Columns[1].CellType = strStateList141;
                        sprITRDetails.Sheets[0].Columns[1].Width = 100f;
                        sprITRDetails.Sheets[0].Columns[2].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[2].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[2].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Five columns, the same as LTCG_DeemedInc but without the Yes/No column, and with
                // sections limited to 54D, 54G and 54GA.
                case "STCG_DeemedCG":
                    {
                        sprITRDetails.Sheets[0].Columns.Count = 5;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 120f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Section under which deduction claimed in that year";
                        var strStateList142 = new[] { "54D", "54G", "54GA" };
                        var strStateList143 = new ComboBoxCellType();
                        strStateList143.Items = strStateList142;
                        sprITRDetails.Sheets[0].Columns[1].CellType = strStateList143;
                        sprITRDetails.Sheets[0].Columns[1].Width = 150f;

                        sprITRDetails.Sheets[0].Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails.Sheets[0].Columns[2].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[2].Width = 150f;

                        sprITRDetails.Sheets[0].Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails.Sheets[0].Columns[3].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[3].Width = 190f;

                        sprITRDetails.Sheets[0].Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails.Sheets[0].Columns[4].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[4].Width = 170f;

                        // Same 840-wide box and 40-high header row as the LTCG deemed layout.
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        sprITRDetails.Sheets[0].ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Sets no column count, so it uses the two columns from the top: a drop-down of
                // 54D, 54G or 54GA, and an amount.
                case "STCG_6FDed":
                    {
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Section";
                        var strStateList144 = new[] { "54D", "54G", "54GA" };
                        var strStateList145 = new ComboBoxCellType();
                        strStateList145.Items = strStateList144;
                        sprITRDetails.Sheets[0].Columns[0].CellType = strStateList145;
                        sprITRDetails.Sheets[0].Columns[0].Width = 100f;
                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[1].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The same three columns as LTCG_LandDed, with 54EC left out of the section list.
                case "STCG_LandDed":
                    {
                        sprITRDetails.Sheets[0].Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                        sprITRDetails.Sheets[0].Columns[0].Label = "PropertyNo";
                        sprITRDetails.Sheets[0].Columns[0].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[1].Width = 50f;
                        sprITRDetails.Sheets[0].Columns[1].Label = "Section";
                        var strStateList146 = new[] { "54D", "54G", "54GA" };
                        var strStateList147 = new ComboBoxCellType();
                        strStateList147.Items = strStateList146;
                        sprITRDetails.Sheets[0].Columns[1].CellType = strStateList147;
                        sprITRDetails.Sheets[0].Columns[1].Width = 100f;
                        sprITRDetails.Sheets[0].Columns[2].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[2].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[2].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The same nine columns and state drop-down as LTCG_Land; only the caption
                // differs.
                case "STCG_Land":
                    {
                        // A fresh combo is built here too, and it reads TPITRMod1.arrStateList at
                        // the time of each call.
                        var strStateList148 = new ComboBoxCellType();
                        strStateList148.Items = TPITRMod1.arrStateList;
                        strStateList148.MaxDrop = 10;
                        strStateList148.ListOffset = 0;
                        strStateList148.ListWidth = 0;
                        strStateList148.Editable = true;

                        sprITRDetails.Sheets[0].Columns.Count = 9;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Name of Buyer";
                        sprITRDetails.Sheets[0].Columns[1].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[1].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[2].Label = "PAN of Buyer";
                        sprITRDetails.Sheets[0].Columns[2].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[2].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails.Sheets[0].Columns[3].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[3].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[4].Label = "Percentage share";
                        sprITRDetails.Sheets[0].Columns[4].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[4].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[5].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[5].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[5].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[6].Label = "Address of Property";
                        sprITRDetails.Sheets[0].Columns[6].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[6].Width = 150f;

                        sprITRDetails.Sheets[0].Columns[7].Label = "PinCode";
                        sprITRDetails.Sheets[0].Columns[7].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[7].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[8].Label = "State";
                        sprITRDetails.Sheets[0].Columns[8].CellType = strStateList148;
                        sprITRDetails.Sheets[0].Columns[8].Width = 100f;

                        // Same 840 by 196 box at the shared location, giving an 830-wide spread.
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The nature and amount layouts from here on use the two default columns: a
                // 200-wide text column for the nature and a numeric amount column. They include
                // this one, the P&L revenue, expense and other tags, BP_Exempt, OL_Sale and
                // OL_Payment. In each, the width of the amount column is left as it was.
                case "BS_OthReserve":
                    {
                        grbITRDetails.Text = "Other revenues (specify nature and amount)";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Each PL_ tag is paired with a PLIAS_ tag, and both get the identical layout.
                case "PL_TR_OOR":
                case "PLIAS_TR_OOR":
                    {
                        grbITRDetails.Text = "Other operating revenues (specify nature and amount)";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                case "PL_TR_ODE":
                case "PLIAS_TR_ODE":
                    {
                        grbITRDetails.Text = "Other direct expenses (specify nature and amount)";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Column 0 is an editable drop-down with four preset natures, so the user can pick
                // one or type another. Its label is not set here, so column 0 keeps its previous
                // header text.
                case "PL_AOI":
                case "PLIAS_AOI":
                    {
                        grbITRDetails.Text = "Any Other Income (specify nature and amount)";
                        var strStateList149 = new[] { "Other", "Liabilities written back", "Amount of interest due or received from partnership firm", "Amount of remuneration due or received from partnership firm" };
                        var strStateList150 = new ComboBoxCellType();
                        strStateList150.Items = strStateList149;
                        strStateList150.ListOffset = 0;
                        strStateList150.ListWidth = 0;
                        // MaxDrop of 20 lets the list open to as many as 20 rows, more than the
                        // four items it holds.
                        strStateList150.MaxDrop = 20;
                        strStateList150.Editable = true;
                        sprITRDetails.Sheets[0].Columns[0].CellType = strStateList150;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                case "PL_OthEx":
                case "PLIAS_OthEx":
                    {
                        grbITRDetails.Text = "Other Expenses (specify nature and amount)";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Both reclassification tags share this plain nature and amount pair of columns.
                case "PLIAS_ItemsRecls":
                case "PLIAS_ItemsNotRecls":
                    {
                        grbITRDetails.Text = "Other (specify nature and amount)";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The same two columns, but column 0 takes the debtor's PAN as plain text, so its
                // format is not checked here.
                case "PL_BadD":
                case "PLIAS_BadD":
                    {
                        grbITRDetails.Text = "Bad Debts (specify PAN and amount)";
                        sprITRDetails.Sheets[0].Columns[0].Label = "PAN";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // This layout takes a full postal address for each debtor without a PAN. Country
                // is a separate drop-down fed from TPITRMod1.arrCountryList.
                case "PL_OthBadD":
                case "PLIAS_OthBadD":
                    {
                        // Ten columns: name, five address lines, state, country, PIN and amount.
                        sprITRDetails.Sheets[0].ColumnCount = 10;
                        grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Name";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Flat/Door/Block No.";
                        sprITRDetails.Sheets[0].Columns[1].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[1].Width = 150f;

                        sprITRDetails.Sheets[0].Columns[2].Label = "Name of Premises/Building/VIllage";
                        sprITRDetails.Sheets[0].Columns[2].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[2].Width = 150f;

                        sprITRDetails.Sheets[0].Columns[3].Label = "Road/Street/Post Office";
                        sprITRDetails.Sheets[0].Columns[3].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[3].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[4].Label = "Area/Locality";
                        sprITRDetails.Sheets[0].Columns[4].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[4].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[5].Label = "Town/City/District";
                        sprITRDetails.Sheets[0].Columns[5].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[5].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[6].Label = "State";
                        var strStateList151 = new ComboBoxCellType();
                        // State and country each get their own editable combo, so a name that is
                        // not in the list can still be typed.
                        strStateList151.Items = TPITRMod1.arrStateList;
                        strStateList151.MaxDrop = 10;
                        strStateList151.ListOffset = 0;
                        strStateList151.ListWidth = 0;
                        strStateList151.Editable = true;
                        sprITRDetails.Sheets[0].Columns[6].CellType = strStateList151;
                        sprITRDetails.Sheets[0].Columns[6].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[7].Label = "Country";
                        var strStateList152 = new ComboBoxCellType();
                        strStateList152.Items = TPITRMod1.arrCountryList;
                        strStateList152.MaxDrop = 10;
                        strStateList152.ListOffset = 0;
                        strStateList152.ListWidth = 0;
                        strStateList152.Editable = true;
                        sprITRDetails.Sheets[0].Columns[7].CellType = strStateList152;
                        sprITRDetails.Sheets[0].Columns[7].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[8].Label = "PIN";
                        sprITRDetails.Sheets[0].Columns[8].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[8].Width = 50f;

                        sprITRDetails.Sheets[0].Columns[9].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[9].CellType = NumberCellType1;

                        // The widest box in this method, 912 by 193, which gives a 902-wide
                        // spread.
                        grbITRDetails.Size = new Size(912, 193);
                        grbITRDetails.Location = new Point(391, 221);
                        sprITRDetails.Sheets[0].ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // One row per vehicle for presumptive income from goods carriages: registration
                // number, whether owned, leased or hired, tonnage, months held, and the income
                // figure.
                case "PL_44AE":
                case "PLIAS_44AE":
                    {
                        sprITRDetails.Sheets[0].Columns.Count = 5;
                        grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Registration No of Goods";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Whether owned/leased/hired";
                        var strStateList153 = new[] { "OWN", "LEASE", "HIRED" };
                        var strStateList154 = new ComboBoxCellType();
                        strStateList154.Items = strStateList153;
                        sprITRDetails.Sheets[0].Columns[1].CellType = strStateList154;
                        sprITRDetails.Sheets[0].Columns[1].Width = 100f;

                        sprITRDetails.Sheets[0].Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                        // Tonnage and months both use the shared zero-decimal numeric type.
                        sprITRDetails.Sheets[0].Columns[2].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[2].Width = 110f;

                        sprITRDetails.Sheets[0].Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                        sprITRDetails.Sheets[0].Columns[3].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[3].Width = 180f;

                        // The label only states the rule; this method computes nothing, so the
                        // user types the figure. As the label reads, a 15 MT carriage held for 12
                        // months gives 1000 × 15 × 12 = 180,000, and a 10 MT one gives 7500 × 12 =
                        // 90,000. The higher of that result and the actual earnings is what goes
                        // in.
                        sprITRDetails.Sheets[0].Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
                        sprITRDetails.Sheets[0].Columns[4].CellType = NumberCellType1;
                        sprITRDetails.Sheets[0].Columns[4].Width = 370f;

                        grbITRDetails.Size = new Size(912, 193);
                        grbITRDetails.Location = new Point(391, 221);
                        // A header row of height 60, the tallest in this method, for these very
                        // long labels.
                        sprITRDetails.Sheets[0].ColumnHeader.Rows.Get(0).Height = 60f;
                        break;
                    }

                // A plain nature and amount layout for exempt income.
                case "BP_Exempt":
                    {
                        grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Two fixed rows whose nature text is written into locked column 0, so only the
                // amounts in column 1 are meant to be edited.
                case "BP_IncCredited":
                    {
                        grbITRDetails.Text = "Income Creadited to Other Sources";
                        sprITRDetails.Sheets[0].RowCount = 2;
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        // The lock stays on column 0 after this case, because no other case in
                        // this method unlocks it.
                        sprITRDetails.Sheets[0].Columns[0].Locked = true;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;
                        // Row 0 holds dividend income and row 1 holds all income other than
                        // dividends.
                        sprITRDetails.Sheets[0].Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails.Sheets[0].Cells[1, 0].Text = "Other than Dividend Income";
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The same nature and amount layout, used for asset sales.
                case "OL_Sale":
                    {
                        grbITRDetails.Text = "Sale of Asset (specify nature and amount)";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Adds a third column in which R or C marks each receipt as revenue or capital.
                case "OL_RecOth":
                    {
                        grbITRDetails.Text = "Other Receipts (specify nature and amount)";
                        sprITRDetails.Sheets[0].Columns.Count = 3;
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        sprITRDetails.Sheets[0].Columns[2].Label = "Whether R:Revenue/C:Capital";
                        var strStateList155 = new[] { "R", "C" };
                        var strStateList156 = new ComboBoxCellType();
                        strStateList156.Items = strStateList155;
                        sprITRDetails.Sheets[0].Columns[2].CellType = strStateList156;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The same nature and amount layout, used for payments.
                case "OL_Payment":
                    {
                        grbITRDetails.Text = "Other Payments (specify nature and amount)";
                        sprITRDetails.Sheets[0].Columns[0].Label = "Nature";
                        sprITRDetails.Sheets[0].Columns[0].CellType = TextCellType1;
                        sprITRDetails.Sheets[0].Columns[0].Width = 200f;

                        sprITRDetails.Sheets[0].Columns[1].Label = "Amount";
                        sprITRDetails.Sheets[0].Columns[1].CellType = NumberCellType1;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
            }

            // Runs after every case: the spread is kept 10 pixels narrower than its group box, so
            // 540 gives 530 and 912 gives 902.
            sprITRDetails.Width = grbITRDetails.Width - 10;
            // Called last, so it works against the finished layout for the current tag.
            ITRDetailsLoad();
        }
    }
}
