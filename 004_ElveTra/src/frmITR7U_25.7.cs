/*
 * Sets up the details grid and its group box for whichever detail category the form field
 * ITRDetailsTag names, then calls ITRDetailsLoad. The method first applies defaults: a two-column
 * sheet, a 540 by 196 group box at (391, 221) that is made visible, and two cell types reused by
 * many columns. A switch on the tag then sets the title, column count, labels, widths and cell
 * types, and for some tags fills fixed row captions or resizes the box. The sheet width is then
 * matched to the final box width before loading, so ITRDetailsTag must be set before this runs.
 */
using System;
using System.Drawing;
using System.Windows.Forms;


namespace ElveTra
{
	public partial class frmITR7U_25 : Form
	{
        /// <summary>
        /// Every pass starts from the defaults below, and each case changes only what it needs.
        /// Column labels, cell types, widths and row counts that a case does not touch keep
        /// whatever values the sheet had before this call.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // One text cell type and one number cell type are shared by every column that uses
            // them in this call. Changing csDetails here changes all of its numeric columns at
            // once.
            FarPoint.Win.Spread.CellType.TextCellType txtDetails = new FarPoint.Win.Spread.CellType.TextCellType();
            FarPoint.Win.Spread.CellType.NumberCellType csDetails = new FarPoint.Win.Spread.CellType.NumberCellType();

            // Zero decimal places, so every column that uses csDetails holds whole amounts only.
            csDetails.DecimalPlaces = 0;
            // Resets the grid to two columns on each call. A previous call may have left 9
            // columns, and any tag that does not set its own count would otherwise keep them.
            sprITRDetails_Sheet1.Columns.Count = 2;
            // Default size and position for the group box. Several cases assign these same values
            // again, and the slump sale case changes only the size, so it keeps this location.
            grbITRDetails.Size = new Size(540, 196);
            grbITRDetails.Location = new Point(391, 221);
            grbITRDetails.Visible = true;

            // A null tag is turned into an empty string, which matches no case. The grid then
            // keeps the two-column default with whatever labels and cell types its columns already
            // had.
            switch (ITRDetailsTag ?? "")
            {
                // Two-column layout: a 250-wide caption column and a 150-wide amount column. No
                // cell type is assigned, so both columns keep the types set before this call.
                case "ER_Expenses":
                    grbITRDetails.Text = "Other Expenses";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150;

                    break;
                case "ER_OthInc":
                    grbITRDetails.Text = "Other Income";
                    // Three columns, set after the reset to two, so that index 2 exists for the
                    // Capital column below. Revenue and Capital both use the shared whole-number
                    // cell type.
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Revenue";
                    sprITRDetails_Sheet1.Columns[1].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "Capital";
                    sprITRDetails_Sheet1.Columns[2].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[2].Width = 100;
                    break;

                case "EC_CapitalExp":
                    grbITRDetails.Text = "Other capital expenses";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150;

                    break;
                // EC_OthInc, AI_OthInc and BS_OthRes produce the same title and the same
                // two-column layout. Only the tag itself tells them apart.
                case "EC_OthInc":
                    grbITRDetails.Text = "Any Other";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150;

                    break;
                case "AI_OthInc":
                    grbITRDetails.Text = "Any Other";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150;
                    break;
                case "BS_OthRes":
                    grbITRDetails.Text = "Any Other";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150;
                    break;
                case "BP_Exempt":
                    grbITRDetails.Text = "Business Exempt";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150;
                    break;
                case "BP_IncCredited":
                    grbITRDetails.Text = "Income Credited";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250;
                    // Six fixed rows whose captions are written into column 0, so the user enters
                    // amounts in column 1 against each caption. The row count stays at six until
                    // another tag sets a new one.
                    sprITRDetails_Sheet1.RowCount = 6;
                    sprITRDetails_Sheet1.Cells[0, 0].Text = "House Property";
                    sprITRDetails_Sheet1.Cells[1, 0].Text = "Capital Gains";
                    sprITRDetails_Sheet1.Cells[2, 0].Text = "Other Sources";
                    sprITRDetails_Sheet1.Cells[3, 0].Text = "Dividend";
                    sprITRDetails_Sheet1.Cells[4, 0].Text = "OtherThan Dividend";
                    sprITRDetails_Sheet1.Cells[5, 0].Text = "US 115BBH net of  Cost of Acquisition";
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150;
                    break;
                case "BP_Expendebited":
                    grbITRDetails.Text = "Income Debited";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                    sprITRDetails_Sheet1.Columns[0].Width = 250;
                    // Same pattern as Income Credited, but with four fixed captions instead of
                    // six.
                    sprITRDetails_Sheet1.RowCount = 4;
                    sprITRDetails_Sheet1.Cells[0, 0].Text = "House Property";
                    sprITRDetails_Sheet1.Cells[1, 0].Text = "Capital Gains";
                    sprITRDetails_Sheet1.Cells[2, 0].Text = "Other Sources";
                    sprITRDetails_Sheet1.Cells[3, 0].Text = "US 115BBH other than Cost of Acquisition";
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].Width = 150;
                    break;
                case "STCG_DeemedCG":
                    // Five columns must be in place before columns 2 to 4 are labelled, because
                    // the count was reset to two above.
                    sprITRDetails_Sheet1.Columns.Count = 5;
                    grbITRDetails.Text = "STCG Deemed Income Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    sprITRDetails_Sheet1.Columns[0].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[0].Width = 120;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    // The section column is a drop-down limited to these four codes.
                    string[] arrSection1 = { "54B", "54D", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbArrSection1 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbArrSection1.Items = arrSection1;
                    sprITRDetails_Sheet1.Columns[1].CellType = cbArrSection1;
                    sprITRDetails_Sheet1.Columns[1].Width = 150;
                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[2].Width = 150;
                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[3].Width = 190;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[4].Width = 170;
                    // The five columns add up to 120+150+150+190+170 = 780 pixels, so this tag
                    // uses a wider 840 by 250 box. The header row is also raised to 40 for the
                    // long labels.
                    grbITRDetails.Size = new Size(840, 250);
                    grbITRDetails.Location = new Point(391, 221);
                    sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
                    break;
                // Keeps the two columns from the reset. Column 0 is a section drop-down with three
                // codes, and column 1 is a whole-number amount.
                case "STCG_6FDed":
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                    sprITRDetails_Sheet1.Columns[0].Label = "Section";
                    string[] arrSection6F = { "54D", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbArrSection6F = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbArrSection6F.Items = arrSection6F;
                    sprITRDetails_Sheet1.Columns[0].CellType = cbArrSection6F;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "STCG_LandDed":
                    // Three columns: a numeric property number, a section drop-down and an amount.
                    // Column 1 is set to 50 here and then to 100, so it ends at 100, while column
                    // 0's width is left as it was.
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                    sprITRDetails_Sheet1.Columns[0].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[1].Width = 50;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section";
                    string[] arrSectionSTCG_3d = { "54D", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbArrSectionSTCG_3d = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbArrSectionSTCG_3d.Items = arrSectionSTCG_3d;
                    sprITRDetails_Sheet1.Columns[1].CellType = cbArrSectionSTCG_3d;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[2].Width = 100;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "STCG_Land":
                    // The state drop-down takes its items from the shared TPITRMod1.arrStateList.
                    // It shows at most ten entries at a time and is editable, so the user can also
                    // type a value.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbStates6A = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbStates6A.Items = TPITRMod1.arrStateList;
                    cbStates6A.MaxDrop = 10;
                    cbStates6A.ListOffset = 0;
                    cbStates6A.ListWidth = 0;
                    cbStates6A.Editable = true;

                    // Nine columns for buyer and property details. The widths add up to 6×100 +
                    // 150 + 100 + 100 = 950 pixels, against a box of 840 that leaves a sheet of
                    // 830.
                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "STCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    sprITRDetails_Sheet1.Columns[0].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[2].Width = 100;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[3].Width = 100;
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    sprITRDetails_Sheet1.Columns[4].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[4].Width = 100;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[5].Width = 100;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[6].Width = 150;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    sprITRDetails_Sheet1.Columns[7].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[7].Width = 100;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    sprITRDetails_Sheet1.Columns[8].CellType = cbStates6A;
                    sprITRDetails_Sheet1.Columns[8].Width = 100;
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "LTCG_Improve":
                    // The mask takes four digits, a dash and two digits, so a year is entered like
                    // 2019-20. Column 0's cell type and the widths of columns 0 to 2 are not set
                    // here.
                    FarPoint.Win.Spread.CellType.MaskCellType Improve = new FarPoint.Win.Spread.CellType.MaskCellType();
                    Improve.Mask = "####-##";
                    grbITRDetails.Text = "LTCG Improvement Details";
                    sprITRDetails_Sheet1.Columns.Count = 4;
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                    sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                    sprITRDetails_Sheet1.Columns[1].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                    sprITRDetails_Sheet1.Columns[2].CellType = Improve;
                    sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                    sprITRDetails_Sheet1.Columns[3].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[3].Width = 100;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // These eight tags share one layout: a section drop-down next to an amount. A
                // nested switch picks only the list of section codes and the title.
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
                    // The nested switch covers exactly the same eight labels as the outer cases,
                    // so every path that reaches the combo below has assigned this array.
                    string[] arrSectionLTCG = null;
                    // The inner switch uses the same null-to-empty handling as the outer one,
                    // though only these eight non-null tags can reach it.
                    switch (ITRDetailsTag ?? "")
                    {
                        case "LTCG_2dDed":
                            // Sr No. 2d is the only one of these tags that offers 54EC alongside
                            // 54EE and 54F.
                            arrSectionLTCG = new string[] { "54EC", "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                            break;
                        case "LTCG_3dDed":
                            arrSectionLTCG = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                            break;
                        case "LTCG_4dDed":
                            arrSectionLTCG = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                            break;
                        case "LTCG_5eDed":
                            arrSectionLTCG = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                            break;
                        case "LTCG_6bDed":
                            arrSectionLTCG = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                            break;
                        case "LTCG_7dDed":
                            arrSectionLTCG = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                            break;
                        case "LTCG_8eDed":
                            arrSectionLTCG = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                            break;
                        case "LTCG_10dDed":
                            // Sr No. 10d uses the land-type list 54D, 54G and 54GA instead of the
                            // 54EE and 54F list.
                            arrSectionLTCG = new string[] { "54D", "54G", "54GA" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
                            break;
                    }

                    // The combo is built after the nested switch, so a single code path serves all
                    // eight tags, each with its own item list.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbArrSectionLTCG = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbArrSectionLTCG.Items = arrSectionLTCG;
                    sprITRDetails_Sheet1.Columns[0].CellType = cbArrSectionLTCG;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "LTCG_DeemedInc":
                    // Six columns are needed before the columns at index 2 to 5 are touched. Their
                    // widths add up to 120+150+150+190+170+170 = 950 pixels, inside an 840 box.
                    sprITRDetails_Sheet1.Columns.Count = 6;
                    grbITRDetails.Text = "LTCG Deemed Income";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    // The year of transfer is limited to two fixed entries, and the year of
                    // acquisition below is limited to three. Both lists are written into this
                    // method.
                    string[] arrPrevYear = { "2017-18", "2018-19" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbArrPrevYear = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbArrPrevYear.Items = arrPrevYear;
                    sprITRDetails_Sheet1.Columns[0].CellType = cbArrPrevYear;
                    sprITRDetails_Sheet1.Columns[0].Width = 120;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    string[] arrSection = { "54", "54B", "54D", "54F", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbArrSection = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbArrSection.Items = arrSection;
                    sprITRDetails_Sheet1.Columns[1].CellType = cbArrSection;
                    sprITRDetails_Sheet1.Columns[1].Width = 150;
                    string[] arrPrevYear2 = { "2018-19", "2019-20", "2020-21" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbArrPrevYear2 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbArrPrevYear2.Items = arrPrevYear2;
                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = cbArrPrevYear2;
                    sprITRDetails_Sheet1.Columns[2].Width = 150;
                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[3].Width = 190;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[4].Width = 170;
                    sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
                    // A Yes/No drop-down for column 5.
                    string[] arrYN = { "Yes", "No" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbArrYN = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbArrYN.Items = arrYN;
                    sprITRDetails_Sheet1.Columns[5].CellType = cbArrYN;
                    sprITRDetails_Sheet1.Columns[5].Width = 170;
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    // A taller header row gives room for the long labels above.
                    sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
                    break;
                // The short-term and long-term slump sale tags get the same grid: one row with two
                // whole-number fair market value columns.
                case "STCG_2a":
                case "LTCG_2a":
                    sprITRDetails_Sheet1.ColumnCount = 2;
                    // Forces exactly one row, so only a single pair of values can be entered.
                    sprITRDetails_Sheet1.RowCount = 1;
                    grbITRDetails.Text = "From slump sale";
                    sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                    sprITRDetails_Sheet1.Columns[0].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[0].Width = 120;
                    sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                    sprITRDetails_Sheet1.Columns[1].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[1].Width = 120;
                    // Only the size changes, to 440 by 196. The location stays at the default set
                    // before the switch, and the sheet becomes 430 wide.
                    grbITRDetails.Size = new Size(440, 196);
                    sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
                    break;
                case "LTCG_Land":
                    // Same columns as the short-term property grid, with its own state combo built
                    // from the same shared list. The box here is 940 wide, so the 950 pixels of
                    // columns sit in a sheet of 930.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbStates10d = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbStates10d.Items = TPITRMod1.arrStateList;
                    cbStates10d.MaxDrop = 10;
                    cbStates10d.ListOffset = 0;
                    cbStates10d.ListWidth = 0;
                    cbStates10d.Editable = true;

                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "LTCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    sprITRDetails_Sheet1.Columns[0].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[2].Width = 100;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[3].Width = 100;
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    sprITRDetails_Sheet1.Columns[4].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[4].Width = 100;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[5].Width = 100;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[6].Width = 150;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    sprITRDetails_Sheet1.Columns[7].CellType = txtDetails;
                    sprITRDetails_Sheet1.Columns[7].Width = 100;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    sprITRDetails_Sheet1.Columns[8].CellType = cbStates10d;
                    sprITRDetails_Sheet1.Columns[8].Width = 100;
                    grbITRDetails.Size = new Size(940, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "LTCG_LandDed":
                    // Same three-column shape as the short-term land deduction grid, but this
                    // section list also includes 54EC. Column 1 again ends at a width of 100.
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Deduction Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                    sprITRDetails_Sheet1.Columns[0].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[1].Width = 50;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section";
                    string[] arrSection10 = { "54D", "54EC", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType cbArrSection10 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    cbArrSection10.Items = arrSection10;
                    sprITRDetails_Sheet1.Columns[1].CellType = cbArrSection10;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = csDetails;
                    sprITRDetails_Sheet1.Columns[2].Width = 100;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
            }

            // This runs after the switch so that it sees each case's final box size. For example,
            // a 540 box gives a 530-wide sheet, and an 840 box gives an 830-wide sheet.
            sprITRDetails.Width = grbITRDetails.Width - 10;
            // ITRDetailsLoad is called only once the columns, captions and sizes for the tag are
            // in place.
            ITRDetailsLoad();
        }

    }

}
