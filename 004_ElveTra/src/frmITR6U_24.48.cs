/*
 * Rebuilds the form's details spreadsheet and the group box around it to suit whichever grid
 * ITRDetailsTag names, then calls ITRDetailsLoad. It starts from a two-column default and builds
 * one text cell type and one whole-number amount cell type. A switch on the tag then sets the
 * column count, header labels, cell types and widths, and for a few tags also the row count and
 * fixed cell text. Each branch sets the group box caption and size, and the spreadsheet width is
 * then derived from that size. The form fields are changed in place, so any setting a branch
 * leaves alone keeps the value it had before this call.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        /// <summary>
        /// Depends on the form field ITRDetailsTag, which must be set before this runs. A tag that
        /// matches no case leaves the sheet at two columns with their earlier labels and types, and
        /// leaves the group box caption, size and location as they were. The spreadsheet width is
        /// still recomputed and ITRDetailsLoad still runs.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // Based on the ITRDetailsTag, set up the spreadsheet structure for different income/deduction types
            string[] section = null;
            // One text cell type instance, created on each call and assigned to every free-text
            // column that a branch sets up below.
            TextCellType textCellTyp = new TextCellType();
            // One number cell type instance that every numeric column in this call shares. The
            // limits set on the next lines therefore apply to amounts, percentage shares, tonnage,
            // month counts and the numeric property-number columns alike.
            NumberCellType amtCellTyp = new NumberCellType();
            amtCellTyp.MaximumValue = Conversions.ToDouble("999999999999");
            // The lower limit mirrors the upper one, so negative amounts down to -999,999,999,999
            // are accepted.
            amtCellTyp.MinimumValue = Conversions.ToDouble("-999999999999");
            // Zero decimal places keeps every value in this shared type a whole number.
            amtCellTyp.DecimalPlaces = 0;
            // Resets the sheet to two columns on every call. Branches that never set a count rely
            // on this, for example the Nature/Amount grids and STCG_6FDed. It also trims back a
            // nine- or ten-column layout left over from an earlier tag.
            sprITRDetails_Sheet1.Columns.Count = 2;
            
            // The case labels are exact, case-sensitive string matches. There is no default
            // branch, so an unlisted tag only gets the two-column reset from above.
            switch (ITRDetailsTag)
            {
                // All eight numbered LTCG deduction tags share one Section/Amount layout. Only the
                // list of section codes and the group box caption differ between them, and those
                // are chosen in the inner switch.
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
                    // The inner switch lists the same eight tags as the outer case labels. Because
                    // of that, section always holds an array by the time it is handed to the combo
                    // box.
                    switch (ITRDetailsTag)
                    {
                        case "LTCG_2dDed":
                            // The 2d grid is the only one in this group that offers 54EC, paired
                            // here with 54EE.
                            section = new[] { "54EC", "54EE" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No." + "2d";
                            break;
                        case "LTCG_3dDed":
                            // The grids for 3d through 8e all offer the same two codes, 54EE and
                            // 54F.
                            section = new[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                            break;
                        case "LTCG_4dDed":
                            section = new[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No." + "4d";
                            break;
                        case "LTCG_5eDed":
                            section = new[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No." + "5e";
                            break;
                        case "LTCG_6bDed":
                            section = new[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No." + "6d";
                            break;
                        case "LTCG_7dDed":
                            section = new[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No." + "7d";
                            break;
                        case "LTCG_8eDed":
                            section = new[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No." + "8e";
                            break;
                        case "LTCG_9dDed":
                            // The 9d grid has the longest list in this group, with four codes and
                            // no 54F.
                            section = new[] { "54D", "54EE", "54G", "54GA" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No." + "9d";
                            break;
                    }
                    // A new combo box cell type is built on each call from the chosen array. This
                    // turns column 0 into a drop-down limited to those section codes.
                    ComboBoxCellType reasonTypeCombo = new ComboBoxCellType();
                    reasonTypeCombo.Items = section;
                    sprITRDetails_Sheet1.Columns[0].CellType = reasonTypeCombo;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    // A 540 by 196 group box at (391, 221) is the size and spot used by most of
                    // the narrow grids. After the width step at the end, the spreadsheet inside it
                    // is 530 wide.
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "LTCG_Improve":
                    // The mask limits entry to four digits, a dash and two digits, for example
                    // 1234-56.
                    MaskCellType maskCellYear = new MaskCellType();
                    maskCellYear.Mask = "####-##";
                    grbITRDetails.Text = "LTCG Improvement Details";
                    // Four columns are set up. Improvement cost and the cost-of-improvement index
                    // share the whole-number amount type, and the financial-year column uses the
                    // mask.
                    sprITRDetails_Sheet1.Columns.Count = 4;
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                    sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                    sprITRDetails_Sheet1.Columns[2].CellType = maskCellYear;
                    sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                    sprITRDetails_Sheet1.Columns[3].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // The 10d grid puts its Sr No. reference in the column header rather than the
                // caption. Its list of 54D, 54F, 54G and 54GA leaves out the 54EE code offered by
                // the grouped tags.
                case "LTCG_10dDed":
                    sprITRDetails_Sheet1.Columns.Count = 2;
                    grbITRDetails.Text = "Deduction Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Section of LTCG Sr No.10d";
                    string[] strLTCGDed = { "54D", "54F", "54G", "54GA" };
                    ComboBoxCellType reasonTypeCSA = new ComboBoxCellType();
                    reasonTypeCSA.Items = strLTCGDed;
                    sprITRDetails_Sheet1.Columns[0].CellType = reasonTypeCSA;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // This is a five-column layout with the same labels, types and widths as
                // STCG_DeemedCG. Its section list is longer, adding 54 and 54F to 54D, 54G and
                // 54GA.
                case "LTCG_DeemedInc":
                    // The column widths of 120, 150, 150, 190 and 170 add up to 780, which fits
                    // inside the 830-wide spreadsheet that the 840 group box gives.
                    sprITRDetails_Sheet1.Columns.Count = 5;
                    grbITRDetails.Text = "STCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 120f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    string[] strSTCGDed = { "54", "54D", "54F", "54G", "54GA" };
                    ComboBoxCellType reasonTypeComboI = new ComboBoxCellType();
                    reasonTypeComboI.Items = strSTCGDed;
                    sprITRDetails_Sheet1.Columns[1].CellType = reasonTypeComboI;
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Width = 150f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[3].Width = 190f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[4].Width = 170f;
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    // The header row is raised to 40 to give the long column labels more height
                    // than the default row.
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                    break;
                // Both slump-sale tags share one fixed single-row grid with two fair-market-value
                // amount columns. This branch sets no location, so the group box stays wherever an
                // earlier call placed it.
                case "STCG_2a":
                case "LTCG_2a":
                    sprITRDetails_Sheet1.ColumnCount = 2;
                    // This is one of only two branches that set the row count. Every other branch
                    // keeps whatever row count the sheet already has.
                    sprITRDetails_Sheet1.RowCount = 1;
                    grbITRDetails.Text = "From slump sale";
                    sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                    sprITRDetails_Sheet1.Columns[0].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 120f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[1].Width = 120f;
                    // The 440-wide box gives a 430-wide spreadsheet, which holds the two 120-wide
                    // columns.
                    grbITRDetails.Size = new Size(440, 196);
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                    break;
                case "LTCG_Land":
                    // The State drop-down takes its items from the shared TPITRMod1.arrStateList.
                    // Editable lets the user type a value as well as pick one, and MaxDrop caps
                    // the visible drop-down rows at ten.
                    ComboBoxCellType stateDetails = new ComboBoxCellType();
                    stateDetails.Items = TPITRMod1.arrStateList;
                    stateDetails.MaxDrop = 10;
                    stateDetails.ListOffset = 0;
                    stateDetails.ListWidth = 0;
                    stateDetails.Editable = true;
                    
                    // There are nine columns. Their widths, six of 100, then 150, 100 and 100, add
                    // up to 950, which is more than the 830-wide spreadsheet.
                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "LTCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    // The percentage share uses the shared whole-number amount type, so fractional
                    // percentages cannot be entered in this column.
                    sprITRDetails_Sheet1.Columns[4].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[4].Width = 100f;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[5].Width = 100f;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[6].Width = 150f;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    sprITRDetails_Sheet1.Columns[7].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[7].Width = 100f;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    // Only the last column uses the state drop-down. The buyer PAN, Aadhaar and
                    // PinCode columns are plain text, with no format check set here.
                    sprITRDetails_Sheet1.Columns[8].CellType = stateDetails;
                    sprITRDetails_Sheet1.Columns[8].Width = 100f;
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "LTCG_LandDed":
                    // Three columns are set up. The property number uses the numeric amount type,
                    // while the matching Land grid stores its property number as text.
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Deduction Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                    sprITRDetails_Sheet1.Columns[0].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[1].Width = 50f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section";
                    // The section list for this grid is 54D, 54EC, 54G and 54GA.
                    string[] strLTCGCap = { "54D", "54EC", "54G", "54GA" };
                    ComboBoxCellType reasonACB = new ComboBoxCellType();
                    reasonACB.Items = strLTCGCap;
                    sprITRDetails_Sheet1.Columns[1].CellType = reasonACB;
                    // Column 1 ends up 100 wide, because this assignment comes after the earlier
                    // width of 50.
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // The labels, types and widths match LTCG_DeemedInc. Only the drop-down differs,
                // narrowed to 54D, 54G and 54GA.
                case "STCG_DeemedCG":
                    sprITRDetails_Sheet1.Columns.Count = 5;
                    grbITRDetails.Text = "STCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 120f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    string[] strSTCGExDed = { "54D", "54G", "54GA" };
                    ComboBoxCellType reasonTypeExSTCG = new ComboBoxCellType();
                    reasonTypeExSTCG.Items = strSTCGExDed;
                    sprITRDetails_Sheet1.Columns[1].CellType = reasonTypeExSTCG;
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Width = 150f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[3].Width = 190f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[4].Width = 170f;
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                    break;
                // No column count is set here, so this grid uses the two columns from the reset at
                // the top. The drop-down offers 54D, 54G and 54GA.
                case "STCG_6FDed":
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                    sprITRDetails_Sheet1.Columns[0].Label = "Section";
                    string[] strSTCG6Ded = { "54D", "54G", "54GA" };
                    ComboBoxCellType reasonType6F = new ComboBoxCellType();
                    reasonType6F.Items = strSTCG6Ded;
                    sprITRDetails_Sheet1.Columns[0].CellType = reasonType6F;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // This follows LTCG_LandDed column for column, including the numeric
                // property-number column. Only the STCG section list and the caption differ.
                case "STCG_LandDed":
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                    sprITRDetails_Sheet1.Columns[0].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[1].Width = 50f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section";
                    string[] strSTCGDed6F = { "54D", "54G", "54GA" };
                    ComboBoxCellType reasonType1STCG = new ComboBoxCellType();
                    reasonType1STCG.Items = strSTCGDed6F;
                    sprITRDetails_Sheet1.Columns[1].CellType = reasonType1STCG;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "STCG_Land":
                    // This is a separate combo instance with the same state list and settings as
                    // the LTCG_Land drop-down.
                    ComboBoxCellType stateDetailsI = new ComboBoxCellType();
                    stateDetailsI.Items = TPITRMod1.arrStateList;
                    stateDetailsI.MaxDrop = 10;
                    stateDetailsI.ListOffset = 0;
                    stateDetailsI.ListWidth = 0;
                    stateDetailsI.Editable = true;
                    
                    // The nine columns match LTCG_Land exactly, so the total width is again 950
                    // inside an 830-wide spreadsheet.
                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "STCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Width = 100f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    sprITRDetails_Sheet1.Columns[4].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[4].Width = 100f;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[5].Width = 100f;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[6].Width = 150f;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    sprITRDetails_Sheet1.Columns[7].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[7].Width = 100f;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    sprITRDetails_Sheet1.Columns[8].CellType = stateDetailsI;
                    sprITRDetails_Sheet1.Columns[8].Width = 100f;
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // This is the first of several Nature/Amount grids that rely on the two-column
                // default. They set no width for the Amount column, so it keeps its width from
                // before this call.
                case "BS_OthReserve":
                    grbITRDetails.Text = "Other revenues (specify nature and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Each PL_ tag and its PLIAS_ twin share one case, so both produce the same grid
                // and caption.
                case "PL_TR_OOR":
                case "PLIAS_TR_OOR":
                    grbITRDetails.Text = "Other operating revenues (specify nature and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "PL_TR_ODE":
                case "PLIAS_TR_ODE":
                    grbITRDetails.Text = "Other direct expenses (specify nature and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "PL_AOI":
                case "PLIAS_AOI":
                    grbITRDetails.Text = "Any Other Income (specify nature and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "PL_OthEx":
                case "PLIAS_OthEx":
                    grbITRDetails.Text = "Other Expenses (specify nature and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "PLIAS_ItemsRecls":
                case "PLIAS_ItemsNotRecls":
                    grbITRDetails.Text = "Other (specify nature and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // The PAN goes in a plain text column, and nothing here checks its format or
                // length.
                case "PL_BadD":
                case "PLIAS_BadD":
                    grbITRDetails.Text = "Bad Debts (specify PAN and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "PAN";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "PL_OthBadD":
                case "PLIAS_OthBadD":
                    // Ten columns hold a name, an address split into parts, state, country, PIN
                    // and an amount. The group box is 912 by 193, so the spreadsheet is 902 wide.
                    sprITRDetails_Sheet1.Columns.Count = 10;
                    grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";
                    sprITRDetails_Sheet1.Columns[0].Label = "Name";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
                    sprITRDetails_Sheet1.Columns[1].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[1].Width = 150f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
                    sprITRDetails_Sheet1.Columns[2].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Width = 150f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
                    sprITRDetails_Sheet1.Columns[3].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
                    sprITRDetails_Sheet1.Columns[4].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[4].Width = 100f;
                    sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
                    sprITRDetails_Sheet1.Columns[5].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[5].Width = 100f;
                    sprITRDetails_Sheet1.Columns[6].Label = "State";
                    // The State column reuses the shared state list with the same editable ten-row
                    // drop-down settings as the land grids.
                    ComboBoxCellType stateDetailsII = new ComboBoxCellType();
                    stateDetailsII.Items = TPITRMod1.arrStateList;
                    stateDetailsII.MaxDrop = 10;
                    stateDetailsII.ListOffset = 0;
                    stateDetailsII.ListWidth = 0;
                    stateDetailsII.Editable = true;
                    
                    sprITRDetails_Sheet1.Columns[6].CellType = stateDetailsII;
                    sprITRDetails_Sheet1.Columns[6].Width = 100f;
                    sprITRDetails_Sheet1.Columns[7].Label = "Country";
                    // The Country column is built the same way, but its items come from
                    // TPITRMod1.arrCountryList.
                    ComboBoxCellType country = new ComboBoxCellType();
                    country.Items = TPITRMod1.arrCountryList;
                    country.MaxDrop = 10;
                    country.ListOffset = 0;
                    country.ListWidth = 0;
                    country.Editable = true;
                    
                    sprITRDetails_Sheet1.Columns[7].CellType = country;
                    sprITRDetails_Sheet1.Columns[7].Width = 100f;
                    sprITRDetails_Sheet1.Columns[8].Label = "PIN";
                    sprITRDetails_Sheet1.Columns[8].CellType = textCellTyp;
                    // The PIN column is a 50-wide text column, and no digit mask is applied to it.
                    sprITRDetails_Sheet1.Columns[8].Width = 50f;
                    sprITRDetails_Sheet1.Columns[9].Label = "Amount";
                    // The Amount column in the last position gets no width here, so it keeps its
                    // earlier width.
                    sprITRDetails_Sheet1.Columns[9].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(912, 193);
                    grbITRDetails.Location = new Point(391, 221);
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40f;
                    break;
                case "PL_44AE":
                case "PLIAS_44AE":
                    // Five columns are set up for the goods-carriage grid. The tonnage, months and
                    // income columns all share the whole-number amount type.
                    sprITRDetails_Sheet1.Columns.Count = 5;
                    grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                    sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 100f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
                    // Ownership is chosen from three fixed values, OWN, LEASE and HIRED, through a
                    // drop-down.
                    string[] strtype = { "OWN", "LEASE", "HIRED" };
                    ComboBoxCellType reasonCBLand = new ComboBoxCellType();
                    reasonCBLand.Items = strtype;
                    sprITRDetails_Sheet1.Columns[1].CellType = reasonCBLand;
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;
                    sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                    sprITRDetails_Sheet1.Columns[2].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Width = 110f;
                    sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                    // The months column takes any whole number within the shared ±999,999,999,999
                    // range. This setup puts no separate month limit on it.
                    sprITRDetails_Sheet1.Columns[3].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[3].Width = 180f;
                    sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
                    sprITRDetails_Sheet1.Columns[4].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[4].Width = 370f;
                    grbITRDetails.Size = new Size(912, 193);
                    grbITRDetails.Location = new Point(391, 221);
                    // A header height of 60 gives room for the long income label over the 370-wide
                    // last column.
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 60f;
                    break;
                case "BP_Exempt":
                    grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // This grid has two fixed rows. The Nature column is locked and pre-filled, so
                // only the Amount cells are meant to be edited.
                case "BP_IncCredited":
                    grbITRDetails.Text = "Income Creadited to Other Sources";
                    // The row count is set to 2 before the text is written below, so that rows 0
                    // and 1 exist when their cells are filled.
                    sprITRDetails_Sheet1.RowCount = 2;
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    // Column 0 gets no cell type in this branch, only the lock and the width.
                    sprITRDetails_Sheet1.Columns[0].Locked = true;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    // Row 0 and row 1 receive the two fixed labels. Any extra rows from an earlier
                    // layout are gone after the row count change above.
                    sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                    sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "OL_Sale":
                    grbITRDetails.Text = "Sale of Asset (specify nature and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "OL_RecOth":
                    grbITRDetails.Text = "Other Receipts (specify nature and amount)";
                    // This is the only Nature/Amount grid with a third column, which asks whether
                    // the receipt is revenue or capital.
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    sprITRDetails_Sheet1.Columns[2].Label = "Whether R:Revenue/C:Capital";
                    // The drop-down offers just R and C, matching the R:Revenue/C:Capital header.
                    string[] strRC = { "R", "C" };
                    ComboBoxCellType reasonRC = new ComboBoxCellType();
                    reasonRC.Items = strRC;
                    sprITRDetails_Sheet1.Columns[2].CellType = reasonRC;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "OL_Payment":
                    grbITRDetails.Text = "Other Payments (specify nature and amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = textCellTyp;
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = amtCellTyp;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
            }
            
            // The spreadsheet is always 10 narrower than the group box. That gives 530 for 540,
            // 830 for 840, 902 for 912 and 430 for 440. For an unmatched tag it follows whatever
            // width the box already had.
            sprITRDetails.Width = grbITRDetails.Width - 10;
            // ITRDetailsLoad runs last, once the column count, cell types, row count and sizes are
            // final, so it works against the layout chosen here.
            ITRDetailsLoad();
        }
    }
}
