/*
 * Builds the grid layout for one detail-entry popup in the income-tax return form, picked by the
 * string in ITRDetailsTag. For that tag it sets the number of columns, each column's header label,
 * cell type and width, and the caption, size and position of the surrounding group box. Most
 * branches fall into a few shapes: a section drop-down plus amount, a nature-plus-amount pair, a
 * long property or address row, or a fixed set of rows. The tag must be set before ITRDetailsSheet
 * runs. ITRDetailsSheet then fits the spread inside the box and calls ITRDetailsLoad, so that
 * loading always works against the columns just configured.
 */
using System;
using System.Drawing;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using CellType = FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// Shared setup comes first: two cell-type instances and a default of two columns. The
        /// switch then applies the layout for the current tag. Every branch writes straight into
        /// sprITRDetails_Sheet1 and grbITRDetails, so those controls are the only state this method
        /// leaves behind. The steps after the switch size the spread from whatever width the branch
        /// gave the box, then load data.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // One plain text cell type is reused for every free-text column in every branch, so a
            // setting changed on it would affect all those columns at once.
            CellType.TextCellType tctEmpty = new CellType.TextCellType();
            // One numeric cell type is likewise shared by every amount, percentage, tonnage and
            // month column set up below, so its limits apply to all of them.
            CellType.NumberCellType tctNumeric = new CellType.NumberCellType();
            tctNumeric.MaximumValue = Conversions.ToDouble("999999999999");
            tctNumeric.MinimumValue = Conversions.ToDouble("-999999999999");
            // No decimal places, so every numeric column here holds whole numbers only, including
            // percentage share and tonnage.
            tctNumeric.DecimalPlaces = 0;
            // This is the default column count. Branches that never set a count, such as
            // STCG_6FDed, BS_OthReserve, the nature/amount pairs, BP_IncCredited, OL_Sale and
            // OL_Payment, depend on it being two.
            sprITRDetails_Sheet1.Columns.Count = 2;
            // Stays null unless the inner switch of the LTCG deduction branch fills it; no other
            // branch reads it.
            string[] ComboValues = null;

            // There is no default case. If the tag matches nothing, the sheet keeps two columns
            // and the box keeps its current caption, size and position, but the spread is still
            // resized and ITRDetailsLoad still runs.
            switch (ITRDetailsTag)
            {
                // These eight tags share one layout, a Section drop-down and a whole-number
                // Amount. Only the drop-down list and the box caption differ between them, and the
                // inner switch chooses both.
                case "LTCG_2dDed":
                case "LTCG_3dDed":
                case "LTCG_4dDed":
                case "LTCG_5eDed":
                case "LTCG_6bDed":
                case "LTCG_7dDed":
                case "LTCG_8eDed":
                case "LTCG_9dDed":
                    {
                        // This repeats the default of two set before the switch, which keeps the
                        // branch self-contained.
                        sprITRDetails_Sheet1.Columns.Count = 2;

                        sprITRDetails_Sheet1.Columns[0].Label = "Section";
                        // The inner switch lists exactly the eight outer labels. ComboValues is
                        // therefore always assigned before the combo cell is built from it further
                        // down.
                        switch (ITRDetailsTag)
                        {
                            case "LTCG_2dDed":
                                {
                                    // Sr No. 2d is the only one of these tags that offers 54EC,
                                    // paired with 54EE.
                                    string[] tmpComboValues = new[] { "54EC", "54EE" };
                                    ComboValues = tmpComboValues;
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                                    break;
                                }

                            case "LTCG_3dDed":
                                {
                                    // Sr Nos. 3d through 8e all get the same pair, 54EE and 54F.
                                    // Each builds its own array, so changing one list does not
                                    // change the others.
                                    string[] tmpComboValues1 = new[] { "54EE", "54F" };
                                    ComboValues = tmpComboValues1;
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                                    break;
                                }

                            case "LTCG_4dDed":
                                {
                                    string[] tmpComboValues2 = new[] { "54EE", "54F" };
                                    ComboValues = tmpComboValues2;
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                                    break;
                                }

                            case "LTCG_5eDed":
                                {
                                    string[] tmpComboValues3 = new[] { "54EE", "54F" };
                                    ComboValues = tmpComboValues3;
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                                    break;
                                }

                            case "LTCG_6bDed":
                                {
                                    string[] tmpComboValues4 = new[] { "54EE", "54F" };
                                    ComboValues = tmpComboValues4;
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                                    break;
                                }

                            case "LTCG_7dDed":
                                {
                                    string[] tmpComboValues5 = new[] { "54EE", "54F" };
                                    ComboValues = tmpComboValues5;
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                                    break;
                                }

                            case "LTCG_8eDed":
                                {
                                    string[] tmpComboValues6 = new[] { "54EE", "54F" };
                                    ComboValues = tmpComboValues6;
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                                    break;
                                }

                            case "LTCG_9dDed":
                                {
                                    // Sr No. 9d is the widest of these lists, with four sections
                                    // and no 54F.
                                    string[] tmpComboValues7 = new[] { "54D", "54EE", "54G", "54GA" };
                                    ComboValues = tmpComboValues7;
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.9d";
                                    break;
                                }
                        }
                        // One combo cell type covers the whole Section column; its items are the
                        // array the inner switch chose.
                        var tctcomboValue = new CellType.ComboBoxCellType { Items = ComboValues };
                        sprITRDetails_Sheet1.Columns[0].CellType = tctcomboValue;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        // The box is 540 by 196 at (391, 221). The width step after the switch
                        // makes the spread 540 - 10 = 530 pixels wide.
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The improvement layout has four columns: property number, cost, the year of
                // improvement and its cost-of-improvement index.
                case "LTCG_Improve":
                    {
                        // This mask cell is built fresh and used only for the improvement-year
                        // column.
                        var tctStr = new CellType.MaskCellType();
                        // The mask takes four digits, a hyphen and two digits, the shape of a
                        // financial year such as 2019-20.
                        tctStr.Mask = "####-##";

                        grbITRDetails.Text = "LTCG Improvement Details";

                        // Four columns here, so the two-column default is overridden.
                        sprITRDetails_Sheet1.Columns.Count = 4;

                        // Column 0 gets a label only. It keeps whatever cell type and width the
                        // sheet already gives it, unlike columns 1 to 3.
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No.";

                        sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;

                        sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                        sprITRDetails_Sheet1.Columns[2].CellType = tctStr;


                        // Both the index and the cost use the shared whole-number type, so an
                        // index with a fraction cannot be entered here.
                        sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                        sprITRDetails_Sheet1.Columns[3].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);

                        break;
                    }

                // For Sr No. 10d the serial number goes in the column header rather than in the
                // box caption, which stays the generic "Deduction Details".
                case "LTCG_10dDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 2;
                        grbITRDetails.Text = "Deduction Details";

                        sprITRDetails_Sheet1.Columns[0].Label = "Section of LTCG Sr No.10d";
                        // This list swaps 54EE for 54F compared with the 9d list and keeps 54D,
                        // 54G and 54GA.
                        string[] tmpcomboValue27 = new[] { "54D", "54F", "54G", "54GA" };
                        var tctcomboValue = new CellType.ComboBoxCellType { Items = tmpcomboValue27 };
                        sprITRDetails_Sheet1.Columns[0].CellType = tctcomboValue;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The deemed-gain layout has six columns, which is wider than the default and
                // needs the 840-wide box set at the end of this branch.
                case "LTCG_DeemedInc":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 6;
                        grbITRDetails.Text = "LTCG Deemed Details";

                        // The year columns (0 and 2) are plain text, so nothing here checks the
                        // year format, unlike the masked improvement-year column.
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        // This is the only section list here that includes plain 54.
                        string[] tmpcomboValue28 = new[] { "54", "54D", "54F", "54G", "54GA" };
                        var tctcomboValue = new CellType.ComboBoxCellType { Items = tmpcomboValue28 };
                        sprITRDetails_Sheet1.Columns[1].CellType = tctcomboValue;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;

                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        // Column 5 is a Yes/No drop-down for the 23 July 2024 cut-off. The STCG
                        // deemed layout has no matching column.
                        sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
                        string[] tmpcomboValue29 = new[] { "Yes", "No" };
                        var tctcomboValue1 = new CellType.ComboBoxCellType { Items = tmpcomboValue29 };
                        sprITRDetails_Sheet1.Columns[5].CellType = tctcomboValue1;
                        sprITRDetails_Sheet1.Columns[5].Width = 15f;

                        // The box is 840 wide, so the spread becomes 830 pixels wide.
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        // Header row 0 is raised to 40 pixels so these long labels get more
                        // vertical space.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Slump-sale entries for STCG and LTCG share one layout with two fair-market-value
                // figures.
                case "STCG_2a":
                case "LTCG_2a":
                    {
                        // This branch uses ColumnCount instead of Columns.Count for the column
                        // count. It is one of only two branches that set RowCount, and here it
                        // limits the grid to a single entry row.
                        sprITRDetails_Sheet1.ColumnCount = 2;
                        sprITRDetails_Sheet1.RowCount = 1;
                        grbITRDetails.Text = "From slump sale";
                        sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[1].Width = 120f;

                        // The box is 440 wide and the spread 430. No Location is set, so the box
                        // stays wherever a previous layout or the designer left it.
                        grbITRDetails.Size = new Size(440, 196);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // The LTCG property-sale layout has nine columns of buyer, share, amount and
                // address data for each property.
                case "LTCG_Land":
                    {
                        // The State drop-down lists TPITRMod1.arrStateList and shows up to ten
                        // items when opened. Editable is true, so the user can also type a value
                        // that is not in the list.
                        var cArrSatesCell = new CellType.ComboBoxCellType();
                        cArrSatesCell.Items = TPITRMod1.arrStateList;
                        cArrSatesCell.MaxDrop = 10;
                        cArrSatesCell.ListOffset = 0;
                        cArrSatesCell.ListWidth = 0;
                        cArrSatesCell.Editable = true;
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "LTCG Immovable property Details";

                        // The property number is free text here, while the LandDed layouts use a
                        // numeric property number. Rows linked by this number hold different cell
                        // types in the two grids.
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;


                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        // PAN and Aadhaar are plain text with no mask or length limit set here.
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;

                        // The percentage share uses the shared whole-number type, so there is no 0
                        // to 100 limit and no fractional shares.
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;

                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;

                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;

                        // The PIN code is free text rather than a numeric cell, so leading digits
                        // are kept as typed.
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = cArrSatesCell;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;


                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The LTCG land deduction layout has three columns: the property number it applies
                // to, a section and an amount.
                case "LTCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details";

                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        // The property number is numeric and whole-number here, unlike the text
                        // property number in LTCG_Land.
                        sprITRDetails_Sheet1.Columns[0].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section";

                        // This list includes 54EC, which the STCG land deduction list leaves out.
                        string[] tmpcomboValue30 = new[] { "54D", "54EC", "54G", "54GA" };
                        var tctcomboValue = new CellType.ComboBoxCellType { Items = tmpcomboValue30 };
                        sprITRDetails_Sheet1.Columns[1].CellType = tctcomboValue;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The STCG deemed layout has the same first five columns as LTCG_DeemedInc,
                // without the Yes/No column and without 54 and 54F in the section list.
                case "STCG_DeemedCG":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "STCG Immovable property Details";

                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        string[] tmpcomboValue31 = new[] { "54D", "54G", "54GA" };
                        var tctcomboValue = new CellType.ComboBoxCellType { Items = tmpcomboValue31 };
                        sprITRDetails_Sheet1.Columns[1].CellType = tctcomboValue;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;

                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        // The box width matches the LTCG deemed layout even though this layout has
                        // one column fewer.
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // No column count is set here, so this layout relies on the default of two from
                // the top of the method.
                case "STCG_6FDed":
                    {
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section";
                        string[] tmpcomboValue32 = new[] { "54D", "54G", "54GA" };
                        var tctcomboValue = new CellType.ComboBoxCellType { Items = tmpcomboValue32 };
                        sprITRDetails_Sheet1.Columns[0].CellType = tctcomboValue;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // This mirrors LTCG_LandDed apart from the caption and a section list without
                // 54EC.
                case "STCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section";

                        string[] tmpcomboValue33 = new[] { "54D", "54G", "54GA" };
                        var tctcomboValue = new CellType.ComboBoxCellType { Items = tmpcomboValue33 };
                        sprITRDetails_Sheet1.Columns[1].CellType = tctcomboValue;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // This is the same nine-column layout as LTCG_Land; only the caption differs. A
                // change to one should be checked against the other.
                case "STCG_Land":
                    {

                        // This branch builds its own state drop-down with the same settings as the
                        // LTCG one.
                        var cArrSatesCell = new CellType.ComboBoxCellType();
                        cArrSatesCell.Items = TPITRMod1.arrStateList;
                        cArrSatesCell.MaxDrop = 10;
                        cArrSatesCell.ListOffset = 0;
                        cArrSatesCell.ListWidth = 0;
                        cArrSatesCell.Editable = true;
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "STCG Immovable property Details";

                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;


                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;

                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;

                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;

                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;

                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = cArrSatesCell;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;

                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // This is the first of several nature/amount pairs built on the default two
                // columns: a 200-wide text column and a numeric Amount column whose width is left
                // as the sheet has it.
                case "BS_OthReserve":
                    {
                        grbITRDetails.Text = "Other revenues (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The PL and PLIAS variants of each tag share one branch and one layout.
                case "PL_TR_OOR":
                case "PLIAS_TR_OOR":
                    {
                        grbITRDetails.Text = "Other operating revenues (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Direct expenses reuse the same two-column nature/amount shape; only the caption
                // changes.
                case "PL_TR_ODE":
                case "PLIAS_TR_ODE":
                    {
                        grbITRDetails.Text = "Other direct expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The "any other income" entries use the same nature/amount shape.
                case "PL_AOI":
                case "PLIAS_AOI":
                    {
                        grbITRDetails.Text = "Any Other Income (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The "other expenses" entries use the same nature/amount shape.
                case "PL_OthEx":
                case "PLIAS_OthEx":
                    {
                        grbITRDetails.Text = "Other Expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // The reclassified and not-reclassified items share one caption and the
                // nature/amount shape.
                case "PLIAS_ItemsRecls":
                case "PLIAS_ItemsNotRecls":
                    {
                        grbITRDetails.Text = "Other (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Column 0 holds a PAN instead of a nature, typed as free text.
                case "PL_BadD":
                case "PLIAS_BadD":
                    {
                        grbITRDetails.Text = "Bad Debts (specify PAN and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "PAN";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Bad debts without a PAN need a full name and address per row, so the grid grows
                // to ten columns.
                case "PL_OthBadD":
                case "PLIAS_OthBadD":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 10;
                        grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";
                        sprITRDetails_Sheet1.Columns[0].Label = "Name";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
                        sprITRDetails_Sheet1.Columns[2].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
                        sprITRDetails_Sheet1.Columns[3].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;

                        sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
                        sprITRDetails_Sheet1.Columns[4].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;

                        sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
                        sprITRDetails_Sheet1.Columns[5].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;

                        sprITRDetails_Sheet1.Columns[6].Label = "State";
                        // A separate state drop-down instance is built for this layout, again
                        // editable and showing up to ten entries.
                        var cArrSatesCell_4 = new CellType.ComboBoxCellType();
                        cArrSatesCell_4.Items = TPITRMod1.arrStateList;
                        cArrSatesCell_4.MaxDrop = 10;
                        cArrSatesCell_4.ListOffset = 0;
                        cArrSatesCell_4.ListWidth = 0;
                        cArrSatesCell_4.Editable = true;
                        sprITRDetails_Sheet1.Columns[6].CellType = cArrSatesCell_4;

                        sprITRDetails_Sheet1.Columns[6].Width = 100f;

                        sprITRDetails_Sheet1.Columns[7].Label = "Country";
                        // The country drop-down is built the same way from
                        // TPITRMod1.arrCountryList.
                        var cArrCountryCell_2 = new CellType.ComboBoxCellType();
                        cArrCountryCell_2.Items = TPITRMod1.arrCountryList;
                        cArrCountryCell_2.MaxDrop = 10;
                        cArrCountryCell_2.ListOffset = 0;
                        cArrCountryCell_2.ListWidth = 0;
                        cArrCountryCell_2.Editable = true;
                        sprITRDetails_Sheet1.Columns[7].CellType = cArrCountryCell_2;

                        sprITRDetails_Sheet1.Columns[7].Width = 100f;

                        // The PIN column is only 50 wide, the narrowest column in this layout.
                        sprITRDetails_Sheet1.Columns[8].Label = "PIN";
                        sprITRDetails_Sheet1.Columns[8].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[8].Width = 50f;

                        sprITRDetails_Sheet1.Columns[9].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[9].CellType = tctNumeric;

                        // The box is 912 by 193, so the spread becomes 902 pixels wide. The header
                        // is raised to 40 for the address labels.
                        grbITRDetails.Size = new Size(912, 193);
                        grbITRDetails.Location = new Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // The goods-carriage layout for section 44AE has five columns per vehicle.
                case "PL_44AE":
                case "PLIAS_44AE":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                        sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
                        // The ownership column is limited to the three codes OWN, LEASE and HIRED.
                        string[] tmpcomboValue34 = new[] { "OWN", "LEASE", "HIRED" };
                        var tctcomboValue = new CellType.ComboBoxCellType { Items = tmpcomboValue34 };
                        sprITRDetails_Sheet1.Columns[1].CellType = tctcomboValue;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                        sprITRDetails_Sheet1.Columns[2].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[2].Width = 110f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                        sprITRDetails_Sheet1.Columns[3].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[3].Width = 180f;

                        // The rule appears only in the label; nothing in this method computes the
                        // figure. Under that stated rule, a 15 MT carriage held for 12 months
                        // would come to 15 × 1000 × 12 = 180,000, and a 10 MT one 7,500 × 12 =
                        // 90,000.
                        sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
                        sprITRDetails_Sheet1.Columns[4].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[4].Width = 370f;
                        grbITRDetails.Size = new Size(912, 193);
                        grbITRDetails.Location = new Point(391, 221);
                        // The header goes up to 60 pixels because this label is far longer than
                        // any other header here.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60f;
                        break;
                    }

                // Exempt income uses the same two-column nature/amount shape.
                case "BP_Exempt":
                    {
                        grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // This branch fixes the grid at two rows with preset captions, instead of leaving
                // the row count as the sheet already has it.
                case "BP_IncCredited":
                    {
                        grbITRDetails.Text = "Income Creadited to Other Sources";
                        sprITRDetails_Sheet1.RowCount = 2;
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        // Column 0 is locked so the two preset captions stay as written and only
                        // the amounts are entered.
                        sprITRDetails_Sheet1.Columns[0].Locked = true;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;

                        // Row 0 is for dividend income and row 1 for all other income.
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                case "OL_Sale":
                    {
                        grbITRDetails.Text = "Sale of Asset (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Other receipts add a third column that marks each row as revenue (R) or capital
                // (C).
                case "OL_RecOth":
                    {
                        grbITRDetails.Text = "Other Receipts (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        sprITRDetails_Sheet1.Columns[2].Label = "Whether R:Revenue/C:Capital";
                        string[] ComboValues_1 = new[] { "R", "C" };
                        var cboRecType = new CellType.ComboBoxCellType { Items = ComboValues_1 };
                        sprITRDetails_Sheet1.Columns[2].CellType = cboRecType;

                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Other payments use the plain nature/amount shape, with no R/C column.
                case "OL_Payment":
                    {
                        grbITRDetails.Text = "Other Payments (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = tctEmpty;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = tctNumeric;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);

                        break;
                    }
            }

            ((Control)sprITRDetails).Width = checked(grbITRDetails.Width - 10);
            // By this point the spread has been set 10 pixels narrower than the box. The checked
            // arithmetic throws on overflow rather than wrapping. Loading runs only after the
            // columns exist, so it must match the layout chosen for the same tag.
            ITRDetailsLoad();
        }
    }
}
