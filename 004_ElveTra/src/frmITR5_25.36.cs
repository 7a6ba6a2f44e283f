/*
 * Reshapes the one ITR details grid (sprITRDetails) and its group box to suit whichever schedule
 * ITRDetailsTag names, then calls ITRDetailsLoad. ITRDetailsSheet first resets some shared state:
 * two columns, with the 44AE salary label and text box hidden. A switch on the tag then sets the
 * column count, header labels, cell types, widths, group-box caption, size and, in most cases,
 * location. One text cell type and one number cell type are built per call and reused across every
 * column that needs them. The grid width follows the group box only after the switch has run, and
 * ITRDetailsLoad is reached only once the layout for the tag is complete.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.Data.Odbc;
using System.Data.SqlClient;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25
    {
        #region "ITR Details"

        /// <summary>
        /// Changes the existing sheet in place rather than building a new one, so any column
        /// property, row count or header height that a case does not set keeps its value from the
        /// previous layout.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // A single text cell type shared by every free-text column set in this call, such as
            // names, PANs, addresses, PIN codes and financial years typed as text.
            TextCellType txtCellType = new TextCellType();
            // A single whole-number cell type shared by every amount, share, tonnage and month
            // column below, bounded at twelve digits either side of zero, so 999999999999 is the
            // largest value it accepts and -999999999999 the smallest.
            NumberCellType numCellType = new NumberCellType() { MaximumValue = Conversions.ToDouble("999999999999"), MinimumValue = Conversions.ToDouble("-999999999999"), DecimalPlaces = 0 };
            numCellType.DecimalPlaces = 0;
            // Default column count for every call. Cases that never set Columns.Count (6F
            // deduction, the nature/amount lists, bad debts, exempt income and income credited)
            // rely on this reset to shrink a wider earlier layout back to two columns.
            sprITRDetails_Sheet1.Columns.Count = 2;
            // The 44AE salary label and its text box start hidden on each call. Only the PL_44AE
            // case turns them back on, so moving to any other schedule hides them again.
            lbl44AESal.Visible = false;
            txtSalRemrtnToPartnerFirm.Visible = false;
            // A null tag becomes an empty string, which matches no case. The grid then has two
            // columns, and its caption, size and labels are whatever the last layout left behind.
            switch (ITRDetailsTag ?? "")
            {
                // Two-column deduction grid: a section chosen from a fixed drop-down and the
                // amount claimed under it.
                case "LTCG_9dDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 2;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section of LTCG Sr No.9d";
                        // Section choices for this schedule. The other deduction cases build their
                        // own arrays, so each drop-down's list can be changed separately.
                        string[] arrSection = { "54D", "54G", "54GA" };
                        var tempCmb9 = new ComboBoxCellType() { Items = arrSection };
                        sprITRDetails_Sheet1.Columns[0].CellType = tempCmb9;
                        sprITRDetails_Sheet1.Columns[0].Width = 100;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 100;
                        // A 540-wide box, so the grid ends up 530 wide after the sizing at the end
                        // of the method. Most cases use this same size and position.
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Improvement rows: property number, improvement cost, the financial year of the
                // improvement and a cost index value.
                case "LTCG_Improve":
                    {
                        // Four digits, a dash and two digits, matching a financial year written
                        // like 2023-24.
                        var maskCellType = new MaskCellType { Mask = "####-##" };
                        grbITRDetails.Text = "LTCG Improvement Details";
                        // Raised from the default two columns to four before any column from index
                        // 2 up is touched, because those columns would not exist otherwise.
                        sprITRDetails_Sheet1.Columns.Count = 4;
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                        sprITRDetails_Sheet1.Columns[0].Width = 50;
                        sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                        sprITRDetails_Sheet1.Columns[2].CellType = maskCellType;
                        sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                        sprITRDetails_Sheet1.Columns[3].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[3].Width = 100;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Six-column grid for deemed long-term capital gains. Its long headers are why
                // this case makes the header row taller at its end.
                case "LTCG_DeemedInc":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 6;
                        grbITRDetails.Text = "LTCG - Deemed CG Details";

                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 120;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        // Same three sections offered as in the other deemed-gain and deduction
                        // drop-downs.
                        string[] arrSection = { "54D", "54G", "54GA" };
                        var cmbCellType1 = new ComboBoxCellType() { Items = arrSection };
                        sprITRDetails_Sheet1.Columns[1].CellType = cmbCellType1;
                        sprITRDetails_Sheet1.Columns[1].Width = 150;

                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 150;

                        // Amount columns 3 and 4 use the shared whole-number type, so both take
                        // values within the twelve-digit bound.
                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[3].Width = 190;

                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[4].Width = 170;

                        // Yes/No question kept as a fixed two-item drop-down rather than free
                        // text.
                        sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";

                        string[] arrYesNo = { "Yes", "No" };
                        var cmbCellType5 = new ComboBoxCellType() { Items = arrYesNo };
                        sprITRDetails_Sheet1.Columns[5].CellType = cmbCellType5;
                        sprITRDetails_Sheet1.Columns[5].Width = 15;
                        // An 840-wide box for the six columns, so the grid becomes 830 wide.
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        // Header row 0 is set 40 tall to give the long labels of this case more
                        // room.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }
                // Nine-column property-sale grid: property number, buyer name, PAN and Aadhaar,
                // percentage share, amount, property address, PIN code and state.
                case "LTCG_Land":
                    {
                        // State drop-down filled from the shared TPITRMod1.arrStateList, showing
                        // up to 10 entries at a time. Editable lets a value be typed as well as
                        // picked.
                        var cmbProp = new ComboBoxCellType() { Items = TPITRMod1.arrStateList, MaxDrop = 10, ListOffset = 0, ListWidth = 0, Editable = true };
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "LTCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 100;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 100;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 100;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[3].Width = 100;
                        // The percentage share uses the whole-number cell type, so shares are
                        // entered with no decimal places.
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[4].Width = 100;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[5].Width = 100;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[6].Width = 150;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[7].Width = 100;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = cmbProp;
                        sprITRDetails_Sheet1.Columns[8].Width = 100;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Property-linked deduction grid: property number, section and amount. Its section
                // list adds 54EC, which no other drop-down in this method offers.
                case "LTCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        // Here the property number is a number cell, unlike the text cell used for
                        // the property number in the LTCG_Land grid.
                        sprITRDetails_Sheet1.Columns[0].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 50;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section";
                        string[] arrSection = { "54D", "54EC", "54G", "54GA" };
                        var tempCmb10 = new ComboBoxCellType() { Items = arrSection };
                        sprITRDetails_Sheet1.Columns[1].CellType = tempCmb10;
                        sprITRDetails_Sheet1.Columns[1].Width = 100;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 100;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // The short-term and long-term slump-sale tags share one layout holding two fair
                // market values.
                case "STCG_2a":
                case "LTCG_2a":
                    {
                        sprITRDetails_Sheet1.ColumnCount = 2;
                        // Limited to one row, so only one pair of values can be entered for this
                        // schedule.
                        sprITRDetails_Sheet1.RowCount = 1;
                        grbITRDetails.Text = "From slump sale";
                        sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                        sprITRDetails_Sheet1.Columns[0].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 120;
                        sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 120;
                        // A 440-wide box, so the grid becomes 430 wide. This is the only case that
                        // does not set the box location, so the box stays wherever it was last
                        // placed.
                        grbITRDetails.Size = new Size(440, 196);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }
                // The same first five columns as the long-term deemed-gain grid, without the
                // Yes/No limitation-date column.
                case "STCG_DeemedCG":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "STCG Deemed CG Details";

                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 120;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        // Same three-entry section list as the long-term deemed-gain drop-down.
                        string[] arrSection = { "54D", "54G", "54GA" };
                        var cmbCellType8 = new ComboBoxCellType() { Items = arrSection };
                        sprITRDetails_Sheet1.Columns[1].CellType = cmbCellType8;
                        sprITRDetails_Sheet1.Columns[1].Width = 150;
                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 150;

                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[3].Width = 190;

                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[4].Width = 170;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        // The same 40-tall header as the long-term version, for the same long
                        // labels.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }
                // No column count is set here. The case keeps the two columns from the reset at
                // the top of the method and only relabels and retypes them.
                case "STCG_6FDed":
                    {
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section";
                        string[] arrSection = { "54D", "54G", "54GA" };
                        var tempCmb11 = new ComboBoxCellType() { Items = arrSection };
                        sprITRDetails_Sheet1.Columns[0].CellType = tempCmb11;
                        sprITRDetails_Sheet1.Columns[0].Width = 100;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 100;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Mirrors LTCG_LandDed column for column, but its section list has no 54EC entry.
                case "STCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        sprITRDetails_Sheet1.Columns[0].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 50;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section";
                        string[] arrSection = { "54D", "54G", "54GA" };
                        var tempCmb12 = new ComboBoxCellType() { Items = arrSection };
                        sprITRDetails_Sheet1.Columns[1].CellType = tempCmb12;
                        sprITRDetails_Sheet1.Columns[1].Width = 100;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 100;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // The same nine columns and state drop-down as LTCG_Land. Only the caption
                // differs.
                case "STCG_Land":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        // A state combo built separately from the LTCG_Land one but with the same
                        // list and settings.
                        var cmbProp = new ComboBoxCellType() { Items = TPITRMod1.arrStateList, MaxDrop = 10, ListOffset = 0, ListWidth = 0, Editable = true };
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 100;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 100;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 100;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[3].Width = 100;
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[4].Width = 100;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[5].Width = 100;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[6].Width = 150;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[7].Width = 100;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = cmbProp;
                        sprITRDetails_Sheet1.Columns[8].Width = 100;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // This nature/amount grid, the three after it and BP_Exempt share one shape: the
                // default two columns, a 200-wide free-text nature column and a whole-number
                // amount column.
                case "PL_TR_OOR":
                    {
                        grbITRDetails.Text = "Other operating revenues (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                case "PL_TR_ODE":
                    {
                        grbITRDetails.Text = "Other direct expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                case "PL_AOI":
                    {
                        grbITRDetails.Text = "Any Other Income (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                case "PL_OthEx":
                    {
                        grbITRDetails.Text = "Other Expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Same two-column shape, but column 0 takes a PAN as free text instead of a
                // description of nature.
                case "PL_BadD":
                    {
                        grbITRDetails.Text = "Bad Debts (specify PAN and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "PAN";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Ten-column grid for entries without a PAN: a name, an address split over five
                // text columns, state and country drop-downs, PIN and amount.
                case "PL_OthBadD":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 10;
                        grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";
                        sprITRDetails_Sheet1.Columns[0].Label = "Name";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 100;
                        sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
                        sprITRDetails_Sheet1.Columns[1].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 150;
                        sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
                        sprITRDetails_Sheet1.Columns[2].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 150;
                        sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
                        sprITRDetails_Sheet1.Columns[3].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[3].Width = 100;
                        sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
                        sprITRDetails_Sheet1.Columns[4].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[4].Width = 100;
                        sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
                        sprITRDetails_Sheet1.Columns[5].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[5].Width = 100;
                        sprITRDetails_Sheet1.Columns[6].Label = "State";
                        // State drop-down set up the same way as in the property grids: 10 rows
                        // shown and typed entry allowed.
                        var cmbState = new ComboBoxCellType() { Items = TPITRMod1.arrStateList, MaxDrop = 10, ListOffset = 0, ListWidth = 0, Editable = true };
                        sprITRDetails_Sheet1.Columns[6].CellType = cmbState;
                        sprITRDetails_Sheet1.Columns[6].Width = 100;
                        sprITRDetails_Sheet1.Columns[7].Label = "Country";
                        // Country drop-down filled from TPITRMod1.arrCountryList, with the same
                        // 10-row drop height and typed entry as the state list.
                        var cmbCont = new ComboBoxCellType() { Items = TPITRMod1.arrCountryList, MaxDrop = 10, ListOffset = 0, ListWidth = 0, Editable = true };
                        sprITRDetails_Sheet1.Columns[7].CellType = cmbCont;
                        sprITRDetails_Sheet1.Columns[7].Width = 100;
                        sprITRDetails_Sheet1.Columns[8].Label = "PIN";
                        sprITRDetails_Sheet1.Columns[8].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[8].Width = 50;
                        sprITRDetails_Sheet1.Columns[9].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[9].CellType = numCellType;
                        // A 912 by 193 box, so the grid becomes 902 wide for the ten columns.
                        grbITRDetails.Size = new Size(912, 193);
                        grbITRDetails.Location = new Point(391, 221);
                        // A taller header row for the long address-part labels.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }
                // The only case that shows the salary/remuneration label and text box hidden at
                // the top of the method.
                case "PL_44AE":
                    {
                        lbl44AESal.Visible = true;
                        txtSalRemrtnToPartnerFirm.Visible = true;
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                        sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 100;
                        sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
                        // Ownership is chosen from three fixed values.
                        string[] arrSection = { "OWN", "LEASE", "HIRED" };
                        var tempCmb13 = new ComboBoxCellType() { Items = arrSection };
                        sprITRDetails_Sheet1.Columns[1].CellType = tempCmb13;
                        sprITRDetails_Sheet1.Columns[1].Width = 100;
                        // Tonnage and months use the whole-number type, so tonnage is entered in
                        // whole metric tonnes.
                        sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                        sprITRDetails_Sheet1.Columns[2].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 110;
                        sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                        sprITRDetails_Sheet1.Columns[3].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[3].Width = 180;
                        // The header states the 44AE rate rule, but this column is a plain number
                        // cell and nothing here computes it. By the header text, a 15 MT carriage
                        // held for 12 months gives 15 × 1000 × 12 = 180,000, while a 10 MT one
                        // gives 7,500 × 12 = 90,000, unless a higher actual figure is claimed.
                        sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
                        sprITRDetails_Sheet1.Columns[4].CellType = numCellType;
                        sprITRDetails_Sheet1.Columns[4].Width = 370;
                        // A 912 by 210 box, slightly taller than the others to make room for the
                        // deeper header.
                        grbITRDetails.Size = new Size(912, 210);
                        grbITRDetails.Location = new Point(391, 221);
                        // The tallest header of all the cases (60), because the income label in
                        // column 4 is very long.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60f;
                        break;
                    }
                // Same nature/amount shape as the profit-and-loss lists above, with a caption for
                // exempt income.
                case "BP_Exempt":
                    {
                        grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txtCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
                // Two fixed rows, dividend and other income. Their nature cells are filled in here
                // and locked, so only the amounts are meant to be edited.
                case "BP_IncCredited":
                    {
                        grbITRDetails.Text = "Income Creadited to Other Sources";
                        // Exactly two rows, one for each fixed nature written below. The cell
                        // writes that follow depend on this count.
                        sprITRDetails_Sheet1.RowCount = 2;
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].Locked = true;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numCellType;
                        // Rows 0 and 1 get their fixed labels, which exist only because RowCount
                        // was set to 2 above.
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }
            }
            // Runs after the switch because every matched case resizes the group box. The grid is
            // kept 10 narrower than the box, so 540 gives 530, 840 gives 830 and 912 gives 902.
            sprITRDetails.Width = grbITRDetails.Width - 10;
            // Called only once the columns, rows, header height and sizes for the current tag are
            // in place.
            ITRDetailsLoad();
        }

        #endregion
    }
}
