/*
 * Rebuilds the detail grid inside group box grbITRDetails so that it matches whichever schedule
 * the form field ITRDetailsTag names, and then hands over to ITRDetailsLoad. A switch on the tag
 * sets the column count and each column's header label, editor type and width, plus the group box
 * caption, size and position. After the switch, the spread's width is derived from the group box
 * width, so the grid always follows the box. The shared state is the form-level tag, the group
 * box, the spread and its sheet, so the tag must be set before the method runs. Dropdown lists
 * come from fixed literals or from arrays held in clsITRItems and TPITRMod1.
 */
using System.Drawing;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The same grid is reconfigured in place each time rather than replaced. Any setting a
        /// case does not assign, such as the row count or the header row height, keeps whatever
        /// value the sheet already has. An unmatched tag skips the whole switch and gets only the
        /// two-column default, but the width step and ITRDetailsLoad still run.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // One text editor is created per call and assigned to every free-text column in the
            // chosen layout, so all of those columns share the same instance.
            FarPoint.Win.Spread.CellType.TextCellType myTextCell = new FarPoint.Win.Spread.CellType.TextCellType(); //For ITR Temp
            // Likewise one numeric editor serves every amount, count, share and number column in
            // the layout. Changing its limits or decimals here changes them for all of those
            // columns at once.
            FarPoint.Win.Spread.CellType.NumberCellType myNumberCell = new FarPoint.Win.Spread.CellType.NumberCellType();   //For ITR Temp
            // The limits are symmetric at twelve nines, so whole values up to 999,999,999,999 in
            // either sign are accepted, and negative entries are allowed.
            myNumberCell.MaximumValue = 999999999999;
            myNumberCell.MinimumValue = -999999999999;
            // With zero decimal places every column using this editor takes whole numbers only.
            // For example, a percentage share of 33.5 cannot be kept as entered.
            myNumberCell.DecimalPlaces = 0;

            // Two columns is the baseline. PL_TR_OOR, PL_TR_ODE, PL_AOI, PL_OthEx, BP_Exempt,
            // BP_IncCredited and STCG_6FDed never set the count, so they depend on this line for
            // their two-column pair. Every other case overwrites it with its own count.
            sprITRDetails_Sheet1.Columns.Count = 2;

            // Every case places the box at (391, 221), so only the caption and size differ between
            // layouts. Widths range from 440 to 940 and heights from 193 to 250.
            switch (ITRDetailsTag)
            {
                // Three columns per row: employer number, country and amount. The employer number
                // uses the shared whole-number editor.
                case "Sal_89A":
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";
                    sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";
                    sprITRDetails_Sheet1.Columns[0].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[1].Label = "Country";
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboCountry_89A = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    // The combo lists the shared clsITRItems array as it stands at the moment of
                    // this call.
                    comboCountry_89A.Items = clsITRItems.arr89ACountryList;
                    sprITRDetails_Sheet1.Columns[1].CellType = comboCountry_89A;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = myNumberCell;
                    // A 540-pixel box leaves a 530-pixel spread after the width step at the end of
                    // the method. This 540 by 196 size is the most common one below.
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Same three-column shape as the 89A case, but the middle column is a masked date
                // instead of a country list.
                case "ESOP":
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Tax Attributed Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";
                    sprITRDetails_Sheet1.Columns[0].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[1].Label = "Date";
                    // A fresh mask editor fixes the date column to two characters, two characters
                    // and four characters separated by slashes, so dates follow a fixed-width
                    // pattern rather than free text.
                    FarPoint.Win.Spread.CellType.MaskCellType maskDate = new FarPoint.Win.Spread.CellType.MaskCellType();
                    maskDate.Mask = "##/##/####";
                    sprITRDetails_Sheet1.Columns[1].CellType = maskDate;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = myNumberCell;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // This case assigns no editor to column 0, the property number. The improvement
                // financial year uses a four-then-two pattern joined by a hyphen.
                case "LTCG_Improve":
                    FarPoint.Win.Spread.CellType.MaskCellType maskImprove = new FarPoint.Win.Spread.CellType.MaskCellType();
                    maskImprove.Mask = "####-##";
                    grbITRDetails.Text = "LTCG Improvement Details";
                    // Four columns are set here. Only column 3 is given a width, 100; the others
                    // keep the widths they already have.
                    sprITRDetails_Sheet1.Columns.Count = 4;
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                    sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost Without Indexation";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                    sprITRDetails_Sheet1.Columns[2].CellType = maskImprove;
                    sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement With Indexation";
                    sprITRDetails_Sheet1.Columns[3].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[3].Width = 100;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    // BringToFront raises the group box above sibling controls on the form. Only
                    // this case and the slump sale case call it.
                    grbITRDetails.BringToFront();
                    break;
                // These eight deduction tags share one two-column layout. They differ only in
                // caption and in which section codes the combo offers.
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
                    string[] arrSection1 = null;
                    // The inner switch lists exactly the same eight tags as the outer case labels.
                    // That guarantees arrSection1 is assigned before it is handed to the combo.
                    switch (ITRDetailsTag)
                    {
                        // LTCG_2dDed offers three codes: 54EC, 54EE and 54F. Tags 3d through 8e
                        // offer two codes, 54EE and 54F. 10d offers five.
                        case "LTCG_2dDed": arrSection1 = new string[] { "54EC", "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                            break;
                        case "LTCG_3dDed": arrSection1 = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                            break;
                        case "LTCG_4dDed": arrSection1 = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                            break;
                        case "LTCG_5eDed": arrSection1 = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                            break;
                        case "LTCG_6bDed": arrSection1 = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                            break;
                        case "LTCG_7dDed": arrSection1 = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                            break;
                        case "LTCG_8eDed": arrSection1 = new string[] { "54EE", "54F" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                            break;
                        case "LTCG_10dDed": arrSection1 = new string[] { "54D", "54EE", "54F", "54G", "54GA" };
                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
                            break;
                    }
                    // A new combo is built on every call, so its list reflects the tag chosen this
                    // time and not a previous one.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboSection1 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboSection1.Items = arrSection1;
                    sprITRDetails_Sheet1.Columns[0].CellType = comboSection1;
                    // Both columns are set to 100 wide here. The 540-pixel box therefore leaves
                    // more spread width than the two columns use.
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Six columns describe a deemed gain on an earlier transfer. They hold a year of
                // transfer, the section claimed, the year the new asset was acquired, two amounts,
                // and a Yes/No answer about the limitation or withdrawal date.
                case "LTCG_DeemedInc":
                    sprITRDetails_Sheet1.Columns.Count = 6;
                    grbITRDetails.Text = "LTCG - Deemed CG Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    // The year lists in this case are literals. Offering another year means
                    // editing these arrays.
                    string[] arrLTCG_DeemedPY = new string[] { "2020-21", "2021-22", "2022-23", "2023-24" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboLTCG_DeemedPY = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboLTCG_DeemedPY.Items = arrLTCG_DeemedPY;
                    sprITRDetails_Sheet1.Columns[0].CellType = comboLTCG_DeemedPY;
                    sprITRDetails_Sheet1.Columns[0].Width = 120;

                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    string[] arrLTCG_DeemedSection = new string[] { "54", "54B", "54D", "54F", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboLTCG_DeemedSection = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboLTCG_DeemedSection.Items = arrLTCG_DeemedSection;
                    sprITRDetails_Sheet1.Columns[1].CellType = comboLTCG_DeemedSection;
                    sprITRDetails_Sheet1.Columns[1].Width = 150;

                    // The acquisition year list holds calendar years, while the transfer year list
                    // above holds split years such as 2020-21.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboLTCG_DeemedYear = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    string[] arrLTCG_DeemedYear = new string[] { "2020", "2021", "2022", "2023", "2024" };
                    comboLTCG_DeemedYear.Items = arrLTCG_DeemedYear;

                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = comboLTCG_DeemedYear;
                    sprITRDetails_Sheet1.Columns[2].Width = 150;
                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[3].Width = 190;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[4].Width = 170;

                    // The Yes/No choice is a closed two-item combo, so the answer is picked rather
                    // than typed.
                    sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
                    string[] arrLTCG_DeemedYNChoice = new string[] { "Yes", "No" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboLTCG_DeemedYNChoice = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboLTCG_DeemedYNChoice.Items = arrLTCG_DeemedYNChoice;
                    sprITRDetails_Sheet1.Columns[5].CellType = comboLTCG_DeemedYNChoice;
                    sprITRDetails_Sheet1.Columns[5].Width = 150;

                    // The six column widths add up to 120+150+150+190+170+150 = 930. The box is
                    // 840 wide, so the spread ends up 830.
                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    // The long header labels get a 40-pixel header row here. Cases that never set
                    // this height leave it as the sheet already has it.
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40;
                    break;
                // Both slump sale tags share this case. It sets the row count to one, so the grid
                // holds a single row with the two fair market values side by side.
                case "STCG_2a":
                case "LTCG_2a":
                    sprITRDetails_Sheet1.ColumnCount = 2; //For ITR
                    // RowCount is assigned only here and in BP_IncCredited. Every other layout
                    // keeps the row count the sheet already has.
                    sprITRDetails_Sheet1.RowCount = 1; //For ITR                    
                    grbITRDetails.Text = "From slump sale";
                    sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                    sprITRDetails_Sheet1.Columns[0].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 120;
                    sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[1].Width = 120;
                    // At 440 pixels this is the narrowest box, giving a 430-pixel spread for the
                    // two 120-wide columns.
                    grbITRDetails.Size = new Size(440, 196);
                    grbITRDetails.BringToFront();
                    grbITRDetails.Location = new Point(391, 221);
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40;
                    break;

                // Nine columns per property sold: property number, buyer name, buyer PAN, buyer
                // Aadhar, percentage share, amount, address, PIN code and state.
                case "LTCG_Land":
                    // The state combo lists TPITRMod1.arrStateList and shows up to 10 entries when
                    // dropped down. It is editable, so a state can be typed as well as picked.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboCombo_4 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboCombo_4.Items = TPITRMod1.arrStateList;
                    comboCombo_4.MaxDrop = 10;
                    comboCombo_4.ListOffset = 0;
                    comboCombo_4.ListWidth = 0;
                    comboCombo_4.Editable = true;
                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "LTCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    // Property number is a text cell here, while the LTCG_LandDed grid uses the
                    // numeric editor for its PropertyNo column.
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[2].Width = 100;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[3].Width = 100;
                    // The percentage share goes through the shared whole-number editor, so it
                    // holds integers only.
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    sprITRDetails_Sheet1.Columns[4].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[4].Width = 100;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[5].Width = 100;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[6].Width = 150;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    // The PIN code is a text cell, so it is not range-checked by the numeric
                    // editor.
                    sprITRDetails_Sheet1.Columns[7].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[7].Width = 100;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    sprITRDetails_Sheet1.Columns[8].CellType = comboCombo_4;
                    sprITRDetails_Sheet1.Columns[8].Width = 100;
                    // Eight columns at 100 plus one at 150 add up to 950. The 940-pixel box leaves
                    // a 930-pixel spread.
                    grbITRDetails.Size = new Size(940, 196);
                    grbITRDetails.Location = new Point(391, 221);

                    break;
                // Three columns per deduction: the property number it relates to, a section picked
                // from seven codes, and the amount.
                case "LTCG_LandDed":
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Deduction Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                    sprITRDetails_Sheet1.Columns[0].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[1].Width = 50;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section";
                    // This list adds 54EC to the sections the deemed-gain case offers and drops
                    // none of them.
                    string[] arrLTCG_SectionChoice = new string[] { "54", "54B", "54D", "54EC", "54F", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboLTCG_SectionChoice = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboLTCG_SectionChoice.Items = arrLTCG_SectionChoice;
                    sprITRDetails_Sheet1.Columns[1].CellType = comboLTCG_SectionChoice;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[2].Width = 100;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);

                    break;

                // The first five columns mirror LTCG_DeemedInc, but there is no Yes/No column.
                // Both year columns are free text instead of fixed lists, and the section combo
                // offers three codes.
                case "STCG_DeemedCG":
                    sprITRDetails_Sheet1.Columns.Count = 5;
                    grbITRDetails.Text = "STCG Deemed Income Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 120;

                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                    string[] arrSTCG_DeemedSection = new string[] { "54B", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboSTCG_DeemedSection = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboSTCG_DeemedSection.Items = arrSTCG_DeemedSection;
                    sprITRDetails_Sheet1.Columns[1].CellType = comboSTCG_DeemedSection;
                    sprITRDetails_Sheet1.Columns[1].Width = 150;

                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";
                    sprITRDetails_Sheet1.Columns[2].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[2].Width = 150;

                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                    sprITRDetails_Sheet1.Columns[3].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[3].Width = 190;
                    sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";
                    sprITRDetails_Sheet1.Columns[4].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[4].Width = 170;

                    // This is the only case with a 250-pixel height; the others use 196 or 193.
                    grbITRDetails.Size = new Size(840, 250);
                    grbITRDetails.Location = new Point(391, 221);
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40;
                    break;

                // Column count is never set here, so this case relies on the two-column default
                // from the top of the method. It offers three section codes.
                case "STCG_6FDed":
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                    sprITRDetails_Sheet1.Columns[0].Label = "Section";
                    FarPoint.Win.Spread.CellType.ComboBoxCellType STCG_comboSection = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    string[] arrSTCG_SectionChoice = new string[] { "54D", "54G", "54GA" };
                    STCG_comboSection.Items = arrSTCG_SectionChoice;
                    sprITRDetails_Sheet1.Columns[0].CellType = STCG_comboSection;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;                    
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;

                // Mirrors LTCG_LandDed, but the section list is cut to three codes and the caption
                // names STCG item 3d.
                case "STCG_LandDed":
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                    sprITRDetails_Sheet1.Columns[0].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[1].Width = 50;
                    sprITRDetails_Sheet1.Columns[1].Label = "Section";
                    string[] arrSTCG_LandSectionChoice = new string[] { "54B", "54G", "54GA" };
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboSTCG_LandSectionChoice = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboSTCG_LandSectionChoice.Items = arrSTCG_LandSectionChoice;
                    sprITRDetails_Sheet1.Columns[1].CellType = comboSTCG_LandSectionChoice;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[2].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[2].Width = 100;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Same nine columns and 950 pixels of widths as LTCG_Land, with its own editable
                // state combo. The box is 840 wide here against 940 for the long-term version, so
                // the spread is 830 pixels.
                case "STCG_Land":
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboCombo_7 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboCombo_7.Items = TPITRMod1.arrStateList;
                    comboCombo_7.MaxDrop = 10;
                    comboCombo_7.ListOffset = 0;
                    comboCombo_7.ListWidth = 0;
                    comboCombo_7.Editable = true;
                    sprITRDetails_Sheet1.Columns.Count = 9;
                    grbITRDetails.Text = "STCG Immovable property Details";
                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                    sprITRDetails_Sheet1.Columns[1].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                    sprITRDetails_Sheet1.Columns[2].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[2].Width = 100;
                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                    sprITRDetails_Sheet1.Columns[3].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[3].Width = 100;
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                    sprITRDetails_Sheet1.Columns[4].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[4].Width = 100;
                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[5].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[5].Width = 100;
                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                    sprITRDetails_Sheet1.Columns[6].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[6].Width = 150;
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                    sprITRDetails_Sheet1.Columns[7].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[7].Width = 100;
                    sprITRDetails_Sheet1.Columns[8].Label = "State";
                    sprITRDetails_Sheet1.Columns[8].CellType = comboCombo_7;
                    sprITRDetails_Sheet1.Columns[8].Width = 100;

                    grbITRDetails.Size = new Size(840, 196);
                    grbITRDetails.Location = new Point(391, 221);
                   
                    break;

                // This case, PL_TR_ODE, PL_AOI, PL_OthEx and BP_Exempt differ only in caption.
                // Each is the two-column default with a 200-wide text column for the nature and a
                // numeric amount column.
                case "PL_TR_OOR":
                    grbITRDetails.Text = "Other operating revenues (specify nature And amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 200;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "PL_TR_ODE":
                    grbITRDetails.Text = "Other direct expenses (specify nature And amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 200;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "PL_AOI":
                    grbITRDetails.Text = "Any Other Income (specify nature And amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 200;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                case "PL_OthEx":
                    grbITRDetails.Text = "Other Expenses (specify nature And amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 200;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Three columns: PAN as text, the amount, and an Aadhar number as text in the
                // 200-wide third column. The box grows to 570 pixels, giving a 560-pixel spread.
                case "PL_BadD":
                    sprITRDetails_Sheet1.Columns.Count = 3;
                    grbITRDetails.Text = "Bad Debts (specify PAN And amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "PAN";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[2].Width = 200;
                    sprITRDetails_Sheet1.Columns[2].Label = "Aadhar No.";
                    sprITRDetails_Sheet1.Columns[2].CellType = myTextCell;
                    grbITRDetails.Size = new Size(570, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Ten columns hold the name and full postal address of each party without a PAN,
                // plus the amount. The address runs from door number through locality and town,
                // then state, country and PIN.
                case "PL_OthBadD":
                    sprITRDetails_Sheet1.Columns.Count = 10;
                    grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN Is Not available";
                    sprITRDetails_Sheet1.Columns[0].Label = "Name";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
                    sprITRDetails_Sheet1.Columns[1].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[1].Width = 150;
                    sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
                    sprITRDetails_Sheet1.Columns[2].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[2].Width = 150;
                    sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
                    sprITRDetails_Sheet1.Columns[3].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[3].Width = 100;
                    sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
                    sprITRDetails_Sheet1.Columns[4].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[4].Width = 100;
                    sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
                    sprITRDetails_Sheet1.Columns[5].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[5].Width = 100;
                    sprITRDetails_Sheet1.Columns[6].Label = "State";
                    // The state and country combos are both editable with a 10-entry drop list,
                    // fed from the TPITRMod1 state and country arrays.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboState = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboState.Items = TPITRMod1.arrStateList;
                    comboState.MaxDrop = 10;
                    comboState.ListOffset = 0;
                    comboState.ListWidth = 0;
                    comboState.Editable = true;
                    sprITRDetails_Sheet1.Columns[6].CellType = comboState;
                    sprITRDetails_Sheet1.Columns[6].Width = 100;
                    sprITRDetails_Sheet1.Columns[7].Label = "Country";
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboCountry_7 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    comboCountry_7.Items = TPITRMod1.arrCountryList;
                    comboCountry_7.MaxDrop = 10;
                    comboCountry_7.ListOffset = 0;
                    comboCountry_7.ListWidth = 0;
                    comboCountry_7.Editable = true;
                    sprITRDetails_Sheet1.Columns[7].CellType = comboCountry_7;
                    sprITRDetails_Sheet1.Columns[7].Width = 100;
                    sprITRDetails_Sheet1.Columns[8].Label = "PIN";
                    sprITRDetails_Sheet1.Columns[8].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[8].Width = 50;
                    sprITRDetails_Sheet1.Columns[9].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[9].CellType = myNumberCell;
                    // 912 by 193 gives a 902-pixel spread. The 40-pixel header row below fits the
                    // longer address labels.
                    grbITRDetails.Size = new Size(912, 193);
                    grbITRDetails.Location = new Point(391, 221);
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 40;
                    break;
                // Five columns per goods carriage. The last column only takes the income figure;
                // the rates in its header are label text and nothing here computes them.
                case "PL_44AE":
                    sprITRDetails_Sheet1.Columns.Count = 5;
                    grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                    sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 100;
                    sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
                    // Ownership is limited to three fixed choices: OWN, LEASE and HIRED.
                    FarPoint.Win.Spread.CellType.ComboBoxCellType comboOwnChoice = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                    string[] arrOwnChoice = new string[] { "OWN", "LEASE", "HIRED" };
                    comboOwnChoice.Items = arrOwnChoice;
                    sprITRDetails_Sheet1.Columns[1].CellType = comboOwnChoice;
                    sprITRDetails_Sheet1.Columns[1].Width = 100;
                    sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                    sprITRDetails_Sheet1.Columns[2].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[2].Width = 110;
                    sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                    sprITRDetails_Sheet1.Columns[3].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[3].Width = 180;
                    sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, Or else @ Rs.7500 per month) Or the amount claimed to have been actually earned, whichever Is higher";
                    sprITRDetails_Sheet1.Columns[4].CellType = myNumberCell;
                    sprITRDetails_Sheet1.Columns[4].Width = 370;
                    grbITRDetails.Size = new Size(912, 193);
                    grbITRDetails.Location = new Point(391, 221);
                    // A 60-pixel header row, the tallest in this method, leaves room for the long
                    // labels of columns 3 and 4.
                    sprITRDetails_Sheet1.ColumnHeader.Rows[0].Height = 60;
                    break;
                case "BP_Exempt":
                    grbITRDetails.Text = "Any Other Exempt Income (specify nature And amount)";
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].CellType = myTextCell;
                    sprITRDetails_Sheet1.Columns[0].Width = 200;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
                // Two fixed rows, one per kind of income. The Nature column is locked, so only the
                // amounts in column 1 are editable.
                case "BP_IncCredited":
                    grbITRDetails.Text = "Income Creadited to Other Sources";
                    sprITRDetails_Sheet1.RowCount = 2;
                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                    sprITRDetails_Sheet1.Columns[0].Locked = true;  //For ITR                    
                    sprITRDetails_Sheet1.Columns[0].Width = 200;
                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                    sprITRDetails_Sheet1.Columns[1].CellType = myNumberCell;
                    // These writes use rows 0 and 1, which exist because RowCount was set to 2 a
                    // few lines above. That assignment has to stay ahead of them.
                    sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                    sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";                    
                    grbITRDetails.Size = new Size(540, 196);
                    grbITRDetails.Location = new Point(391, 221);
                    break;
            }
            // The spread is kept 10 pixels narrower than the group box: 540 gives 530, and 940
            // gives 930. This step runs after the switch, so it picks up whichever size the case
            // set, or the existing size if no case matched. The checked keyword makes an integer
            // overflow throw OverflowException instead of wrapping.
            sprITRDetails.Width = checked(grbITRDetails.Width - 10);
            // Runs last, once the columns, cell types and sizes for the current tag are in place.
            ITRDetailsLoad();

        }
    }

}
