/*
 * Sets up one detail grid and the group box around it for the section named by ITRDetailsTag, then
 * passes control to ITRDetailsLoad. ITRDetailsSheet first creates one text cell type and one
 * whole-number cell type that any branch may reuse, and it resets the sheet to two columns. A
 * single switch on the tag then sets the column count, header labels, cell types (text, number,
 * masked or drop-down), column widths, caption, box size and position. Branches that never set a
 * count keep the two columns from the reset. After the switch the grid width is set from the group
 * box width, and only then is ITRDetailsLoad called.
 */
using CellType = FarPoint.Win.Spread.CellType;
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// Changes the same sheet in place on every call and ends by calling ITRDetailsLoad. A tag
        /// that matches no case still gets the two-column reset, the width adjustment and the load
        /// call. The caption, size and labels are then left as they were before.
        /// </summary>
        private void ITRDetailsSheet()
		{
            // Starts as null and is filled only in the LTCG deduction group. The nested switch
            // there lists the same eight tags as that group's case labels, so the array is always
            // set before the combo box receives it.
            string[] arrSection = default(string[]);

            // A single text cell type instance is assigned to every text column a branch
            // configures.
            CellType.TextCellType objText = new CellType.TextCellType();

            // A single number cell type is shared by every numeric column in the chosen layout.
            // Changing its limits or decimals here therefore affects every amount, count, index
            // and share column at once.
            CellType.NumberCellType objNumber = new CellType.NumberCellType();

            // The limit is parsed from a string by the Visual Basic conversion helper.
            // 999999999999 has twelve digits and fits exactly in a double, so the cap is one below
            // a trillion.
            objNumber.MaximumValue = Conversions.ToDouble("999999999999");

            // The lower bound mirrors the upper one, so negative figures down to -999999999999 are
            // also allowed.
            objNumber.MinimumValue = Conversions.ToDouble("-999999999999");

            // Zero decimal places make every numeric column hold whole numbers, including the
            // percentage share and tonnage columns.
            objNumber.DecimalPlaces = 0;

            // Resets the sheet to two columns before the switch. The STCG_6FDed, PL_TR_OOR,
            // PL_TR_ODE, PL_AOI, PL_OthEx, BP_Exempt and BP_IncCredited cases set no count of
            // their own and rely on this value.
            sprITRDetails_Sheet1.Columns.Count = 2;

            // Each case owns its caption and columns. The group box width it sets also decides the
            // grid width computed after the switch, so a layout with more columns also gets a
            // wider box.
            switch (ITRDetailsTag)
            {
                // Three columns: an employer number, a country picked from a list, and an amount.
                case "Sal_89A":
                {
                    sprITRDetails_Sheet1.Columns.Count = 3;

                    grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";

                    sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";

                    sprITRDetails_Sheet1.Columns[0].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[1].Label = "Country";

                    CellType.ComboBoxCellType objCombo = new CellType.ComboBoxCellType();

                    // The drop-down entries are taken from clsITRItems.arr89ACountryList.
                    objCombo.Items = clsITRItems.arr89ACountryList;

                    sprITRDetails_Sheet1.Columns[1].CellType = objCombo;

                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[2].CellType = objNumber;

                    // This is the common 540 by 196 box. After the switch it gives a 530 pixel
                    // grid, and most of the two- and three-column cases reuse the same size and
                    // location.
                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
                }

                // Three columns: an employee serial number, a masked date and an amount.
                case "ESOP":
                {
                    sprITRDetails_Sheet1.Columns.Count = 3;

                    grbITRDetails.Text = "Tax Attributed Details";

                    sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";

                    sprITRDetails_Sheet1.Columns[0].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[1].Label = "Date";

                    CellType.MaskCellType objMask = new CellType.MaskCellType();

                    // The mask has eight digit positions split by slashes, in groups of two, two
                    // and four.
                    objMask.Mask = "##/##/####";

                    sprITRDetails_Sheet1.Columns[1].CellType = objMask;

                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[2].CellType = objNumber;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
                }

                // Four columns: property number, improvement cost, financial year of the
                // improvement, and cost of improvement index.
                case "LTCG_Improve":
                {
                    CellType.MaskCellType objMask = new CellType.MaskCellType();

                    // The mask takes four digits, a dash and two digits, which suits a financial
                    // year written as a full year followed by the two-digit next year.
                    objMask.Mask = "####-##";

                    grbITRDetails.Text = "LTCG Improvement Details";

                    // The count is raised to four before any index above 1 is touched. Columns 2
                    // and 3 exist only because of this line.
                    sprITRDetails_Sheet1.Columns.Count = 4;

                    sprITRDetails_Sheet1.Columns[0].Label = "Property No.";

                    sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";

                    sprITRDetails_Sheet1.Columns[2].CellType = objMask;

                    sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";

                    sprITRDetails_Sheet1.Columns[3].CellType = objNumber;

                    // Only the long index header gets a wider column here.
                    sprITRDetails_Sheet1.Columns[3].Width = 100f;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
                }

                // All eight LTCG deduction tags share one layout, a section drop-down and an
                // amount. Only the caption and the section list differ, and the inner switch
                // chooses those.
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

                    // Switches on the same tag a second time. Every tag that reaches this group
                    // has a case here, so arrSection is never left null.
                    switch (ITRDetailsTag)
                    {
                        case "LTCG_2dDed":
                            // Sr No.2d offers three sections. The 3d to 8e tags each offer only
                            // 54EE and 54F.
                            arrSection = new string[3] { "54EC", "54EE", "54F" };

                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                            break;
                        case "LTCG_3dDed":
                            arrSection = new string[] { "54EE", "54F" };

                            grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                            break;
                        case "LTCG_4dDed":
                            arrSection = new string[] { "54EE", "54F" };

                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                            break;
                        case "LTCG_5eDed":
                            arrSection = new string[] { "54EE", "54F" };

                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                            break;
                        case "LTCG_6bDed":
                            arrSection = new string[] { "54EE", "54F" };

                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                            break;
                        case "LTCG_7dDed":
                            arrSection = new string[] { "54EE", "54F" };

                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                            break;
                        case "LTCG_8eDed":
                            arrSection = new string[] { "54EE", "54F" };

                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                            break;
                        case "LTCG_10dDed":
                            // The 10d list is the longest, with five sections.
                            arrSection = new string[5] { "54D", "54EE", "54F", "54G", "54GA" };

                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
                            break;
                    }

                    // The combo is created after the inner switch so that it receives the array
                    // chosen there.
                    CellType.ComboBoxCellType objCombo3 = new CellType.ComboBoxCellType();

                    objCombo3.Items = arrSection;

                    // Column 0 holds the section choice and column 1 holds the amount, matching
                    // the two-column count set at the top of this group.
                    sprITRDetails_Sheet1.Columns[0].CellType = objCombo3;

                    sprITRDetails_Sheet1.Columns[0].Width = 100f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[1].Width = 100f;

                    // Uses the same 540 by 196 box as the other small layouts, giving a 530 pixel
                    // grid.
                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
                }

                // Five columns for deemed income: the year the asset was transferred, the section
                // claimed, the year the new asset was acquired, the amount used and the amount not
                // used.
                case "LTCG_DeemedInc":
                {
                    sprITRDetails_Sheet1.Columns.Count = 5;

                    grbITRDetails.Text = "STCG Immovable property Details";

                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";

                    // The previous years are a fixed list of four financial years. Offering
                    // another year means editing this array.
                    string[] myArray = new string[4] { "2020-21", "2021-22", "2022-23", "2023-24" };

                    CellType.ComboBoxCellType objCombo = new CellType.ComboBoxCellType();

                    objCombo.Items = myArray;

                    sprITRDetails_Sheet1.Columns[0].CellType = objCombo;

                    sprITRDetails_Sheet1.Columns[0].Width = 120f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";

                    // Offers six sections, compared with three in the STCG_DeemedCG case.
                    string[] myArray2 = new string[6] { "54", "54B", "54D", "54F", "54G", "54GA" };

                    CellType.ComboBoxCellType objCombo2 = new CellType.ComboBoxCellType();

                    objCombo2.Items = myArray2;

                    sprITRDetails_Sheet1.Columns[1].CellType = objCombo2;

                    sprITRDetails_Sheet1.Columns[1].Width = 150f;

                    // The acquisition years are also a fixed list of four entries.
                    string[] myArray3 = new string[4] { "2020", "2021", "2022", "2023" };

                    CellType.ComboBoxCellType objCombo3 = new CellType.ComboBoxCellType();

                    objCombo3.Items = myArray3;

                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";

                    sprITRDetails_Sheet1.Columns[2].CellType = objCombo3;

                    sprITRDetails_Sheet1.Columns[2].Width = 150f;

                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";

                    sprITRDetails_Sheet1.Columns[3].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[3].Width = 190f;

                    sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";

                    sprITRDetails_Sheet1.Columns[4].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[4].Width = 170f;

                    // The 840 pixel box gives an 830 pixel grid. The column widths set above add
                    // up to 120+150+150+190+170 = 780.
                    grbITRDetails.Size = new System.Drawing.Size(840, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);

                    // Raises the first column-header row to 40 so the long labels have room.
                    sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                    break;
                }

                // Two fair market value columns for a slump sale, shared by the STCG and LTCG
                // tags.
                case "STCG_2a":
                case "LTCG_2a":
                {
                    sprITRDetails_Sheet1.ColumnCount = 2;

                    // A single row, so the grid offers exactly one pair of values.
                    sprITRDetails_Sheet1.RowCount = 1;

                    grbITRDetails.Text = "From slump sale";

                    sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";

                    sprITRDetails_Sheet1.Columns[0].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[0].Width = 120f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[1].Width = 120f;

                    // The 440 box gives a 430 pixel grid. This case sets no Location, so the box
                    // stays wherever it was last placed.
                    grbITRDetails.Size = new System.Drawing.Size(440, 196);

                    // The long rule-reference labels need the taller 40 header row.
                    sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                    break;
                }

                // Nine columns of buyer and property details, with the state chosen from an
                // editable drop-down.
                case "LTCG_Land":
                {
                    CellType.ComboBoxCellType objCombo = new CellType.ComboBoxCellType();

                    // The state entries come from TPITRMod1.arrStateList.
                    objCombo.Items = TPITRMod1.arrStateList;

                    // MaxDrop caps how many entries show at once when the list opens.
                    objCombo.MaxDrop = 10;

                    objCombo.ListOffset = 0;

                    objCombo.ListWidth = 0;

                    // Editable lets the user type into the state cell as well as pick from the
                    // list.
                    objCombo.Editable = true;

                    sprITRDetails_Sheet1.Columns.Count = 9;

                    grbITRDetails.Text = "LTCG Immovable property Details";

                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";

                    // In this layout the property number is entered as text, while the deduction
                    // layouts use a numeric PropertyNo column.
                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 100f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";

                    sprITRDetails_Sheet1.Columns[1].CellType = objText;

                    sprITRDetails_Sheet1.Columns[1].Width = 100f;

                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";

                    sprITRDetails_Sheet1.Columns[2].CellType = objText;

                    sprITRDetails_Sheet1.Columns[2].Width = 100f;

                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";

                    sprITRDetails_Sheet1.Columns[3].CellType = objText;

                    sprITRDetails_Sheet1.Columns[3].Width = 100f;

                    // The share uses the shared whole-number type, so it carries no decimals.
                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";

                    sprITRDetails_Sheet1.Columns[4].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[4].Width = 100f;

                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[5].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[5].Width = 100f;

                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";

                    sprITRDetails_Sheet1.Columns[6].CellType = objText;

                    sprITRDetails_Sheet1.Columns[6].Width = 150f;

                    // The PIN code is kept as text, not as a number.
                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";

                    sprITRDetails_Sheet1.Columns[7].CellType = objText;

                    sprITRDetails_Sheet1.Columns[7].Width = 100f;

                    sprITRDetails_Sheet1.Columns[8].Label = "State";

                    sprITRDetails_Sheet1.Columns[8].CellType = objCombo;

                    sprITRDetails_Sheet1.Columns[8].Width = 100f;

                    // The 940 box gives a 930 pixel grid. The column widths add up to six at 100,
                    // one at 150 and two more at 100, which is 950.
                    grbITRDetails.Size = new System.Drawing.Size(940, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
                }

                // Each row links a property number to a deduction section and an amount.
                case "LTCG_LandDed":
                {
                    sprITRDetails_Sheet1.Columns.Count = 3;

                    grbITRDetails.Text = "Deduction Details";

                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";

                    sprITRDetails_Sheet1.Columns[0].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[1].Width = 50f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Section";

                    // Seven sections, including 54EC, which the STCG land deduction list does not
                    // offer.
                    string[] myArray = new string[7] { "54", "54B", "54D", "54EC", "54F", "54G", "54GA" };

                    CellType.ComboBoxCellType objCombo = new CellType.ComboBoxCellType();

                    objCombo.Items = myArray;

                    sprITRDetails_Sheet1.Columns[1].CellType = objCombo;

                    // This final 100 pixel width is the one the section column keeps.
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;

                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[2].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[2].Width = 100f;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
                }

                // Same five-column shape as LTCG_DeemedInc, but both year columns take free text
                // instead of drop-downs, and only three sections are offered.
                case "STCG_DeemedCG":
                {
                    sprITRDetails_Sheet1.Columns.Count = 5;

                    grbITRDetails.Text = "STCG Deemed Income Details";

                    sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 120f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";

                    string[] myArray2 = new string[3] { "54B", "54G", "54GA" };

                    CellType.ComboBoxCellType objCombo2 = new CellType.ComboBoxCellType();

                    objCombo2.Items = myArray2;

                    sprITRDetails_Sheet1.Columns[1].CellType = objCombo2;

                    sprITRDetails_Sheet1.Columns[1].Width = 150f;

                    sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";

                    sprITRDetails_Sheet1.Columns[2].CellType = objText;

                    sprITRDetails_Sheet1.Columns[2].Width = 150f;

                    sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";

                    sprITRDetails_Sheet1.Columns[3].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[3].Width = 190f;

                    sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";

                    sprITRDetails_Sheet1.Columns[4].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[4].Width = 170f;

                    // This layout uses a 250 pixel height, while the LTCG deemed case uses 196.
                    // The width of 840 still gives an 830 pixel grid.
                    grbITRDetails.Size = new System.Drawing.Size(840, 250);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);

                    sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                    break;
                }

                // No column count is set, so this layout uses the two columns from the reset
                // before the switch.
                case "STCG_6FDed":
                {
                    grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";

                    sprITRDetails_Sheet1.Columns[0].Label = "Section";

                    // Only three sections are offered for this STCG line.
                    string[] myArray = new string[3] { "54D", "54G", "54GA" };

                    CellType.ComboBoxCellType objCombo = new CellType.ComboBoxCellType();

                    objCombo.Items = myArray;

                    sprITRDetails_Sheet1.Columns[0].CellType = objCombo;

                    sprITRDetails_Sheet1.Columns[0].Width = 100f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[1].Width = 100f;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
                }

                // Same layout as LTCG_LandDed, but with a three-section list.
                case "STCG_LandDed":
                {
                    sprITRDetails_Sheet1.Columns.Count = 3;

                    grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";

                    sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";

                    sprITRDetails_Sheet1.Columns[0].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[1].Width = 50f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Section";

                    string[] myArray = new string[3] { "54B", "54G", "54GA" };

                    CellType.ComboBoxCellType objCombo = new CellType.ComboBoxCellType();

                    objCombo.Items = myArray;

                    sprITRDetails_Sheet1.Columns[1].CellType = objCombo;

                    // This final 100 pixel width is the one the section column keeps.
                    sprITRDetails_Sheet1.Columns[1].Width = 100f;

                    sprITRDetails_Sheet1.Columns[2].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[2].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[2].Width = 100f;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
                }

                // The same nine columns as LTCG_Land, built with a separate combo instance that
                // has the same drop-down settings.
                case "STCG_Land":
                {
                    CellType.ComboBoxCellType objCombo4 = new CellType.ComboBoxCellType();

                    objCombo4.Items = TPITRMod1.arrStateList;

                    objCombo4.MaxDrop = 10;

                    objCombo4.ListOffset = 0;

                    objCombo4.ListWidth = 0;

                    objCombo4.Editable = true;

                    sprITRDetails_Sheet1.Columns.Count = 9;

                    grbITRDetails.Text = "STCG Immovable property Details";

                    sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 100f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";

                    sprITRDetails_Sheet1.Columns[1].CellType = objText;

                    sprITRDetails_Sheet1.Columns[1].Width = 100f;

                    sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";

                    sprITRDetails_Sheet1.Columns[2].CellType = objText;

                    sprITRDetails_Sheet1.Columns[2].Width = 100f;

                    sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";

                    sprITRDetails_Sheet1.Columns[3].CellType = objText;

                    sprITRDetails_Sheet1.Columns[3].Width = 100f;

                    sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";

                    sprITRDetails_Sheet1.Columns[4].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[4].Width = 100f;

                    sprITRDetails_Sheet1.Columns[5].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[5].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[5].Width = 100f;

                    sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";

                    sprITRDetails_Sheet1.Columns[6].CellType = objText;

                    sprITRDetails_Sheet1.Columns[6].Width = 150f;

                    sprITRDetails_Sheet1.Columns[7].Label = "PinCode";

                    sprITRDetails_Sheet1.Columns[7].CellType = objText;

                    sprITRDetails_Sheet1.Columns[7].Width = 100f;

                    sprITRDetails_Sheet1.Columns[8].Label = "State";

                    sprITRDetails_Sheet1.Columns[8].CellType = objCombo4;
                    sprITRDetails_Sheet1.Columns[8].Width = 100f;
                    // An 840 box here, not 940, so the grid is 830 pixels wide for columns that
                    // total 950.
                    grbITRDetails.Size = new System.Drawing.Size(840, 196);
                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
                }

                // The nature-and-amount pair is used by four profit-and-loss tags and BP_Exempt.
                // None of them sets a count, so each keeps the two columns from the reset.
                case "PL_TR_OOR":
                    grbITRDetails.Text = "Other operating revenues (specify nature And amount)";

                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    // The Nature text column is widened to 200. The Amount column keeps its
                    // current width.
                    sprITRDetails_Sheet1.Columns[0].Width = 200f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;

                case "PL_TR_ODE":
                    grbITRDetails.Text = "Other direct expenses (specify nature And amount)";

                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 200f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;

                case "PL_AOI":
                    grbITRDetails.Text = "Any Other Income (specify nature And amount)";

                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 200f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;

                case "PL_OthEx":
                    grbITRDetails.Text = "Other Expenses (specify nature And amount)";

                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 200f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;

                // Three columns: PAN, amount and Aadhar number.
                case "PL_BadD":
                    sprITRDetails_Sheet1.Columns.Count = 3;

                    grbITRDetails.Text = "Bad Debts (specify PAN And amount)";

                    sprITRDetails_Sheet1.Columns[0].Label = "PAN";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 100f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    // The 200 width belongs to column 2, whose label and text type are set in the
                    // next two lines.
                    sprITRDetails_Sheet1.Columns[2].Width = 200f;

                    sprITRDetails_Sheet1.Columns[2].Label = "Aadhar No.";

                    sprITRDetails_Sheet1.Columns[2].CellType = objText;

                    // The 570 box gives a 560 pixel grid.
                    grbITRDetails.Size = new System.Drawing.Size(570, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;

                // Ten columns for a debtor's name, address parts, state, country, PIN and amount.
                case "PL_OthBadD":
                {
                    sprITRDetails_Sheet1.Columns.Count = 10;

                    grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN Is Not available";

                    sprITRDetails_Sheet1.Columns[0].Label = "Name";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 100f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";

                    sprITRDetails_Sheet1.Columns[1].CellType = objText;

                    sprITRDetails_Sheet1.Columns[1].Width = 150f;

                    sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";

                    sprITRDetails_Sheet1.Columns[2].CellType = objText;

                    sprITRDetails_Sheet1.Columns[2].Width = 150f;

                    sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";

                    sprITRDetails_Sheet1.Columns[3].CellType = objText;

                    sprITRDetails_Sheet1.Columns[3].Width = 100f;

                    sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";

                    sprITRDetails_Sheet1.Columns[4].CellType = objText;

                    sprITRDetails_Sheet1.Columns[4].Width = 100f;

                    sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";

                    sprITRDetails_Sheet1.Columns[5].CellType = objText;

                    sprITRDetails_Sheet1.Columns[5].Width = 100f;

                    sprITRDetails_Sheet1.Columns[6].Label = "State";

                    // The state and country combos are separate instances with the same drop-down
                    // settings. Only their item lists differ.
                    CellType.ComboBoxCellType objCombo6 = new CellType.ComboBoxCellType();

                    objCombo6.Items = TPITRMod1.arrStateList;

                    objCombo6.MaxDrop = 10;

                    objCombo6.ListOffset = 0;

                    objCombo6.ListWidth = 0;

                    objCombo6.Editable = true;

                    sprITRDetails_Sheet1.Columns[6].CellType = objCombo6;

                    sprITRDetails_Sheet1.Columns[6].Width = 100f;

                    sprITRDetails_Sheet1.Columns[7].Label = "Country";

                    CellType.ComboBoxCellType objCombo7 = new CellType.ComboBoxCellType();

                    // The country entries come from TPITRMod1.arrCountryList, not from the 89A
                    // list used in the Sal_89A case.
                    objCombo7.Items = TPITRMod1.arrCountryList;

                    objCombo7.MaxDrop = 10;

                    objCombo7.ListOffset = 0;

                    objCombo7.ListWidth = 0;

                    objCombo7.Editable = true;

                    sprITRDetails_Sheet1.Columns[7].CellType = objCombo7;

                    sprITRDetails_Sheet1.Columns[7].Width = 100f;

                    sprITRDetails_Sheet1.Columns[8].Label = "PIN";

                    sprITRDetails_Sheet1.Columns[8].CellType = objText;

                    sprITRDetails_Sheet1.Columns[8].Width = 50f;

                    sprITRDetails_Sheet1.Columns[9].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[9].CellType = objNumber;

                    // The 912 by 193 box gives a 902 pixel grid.
                    grbITRDetails.Size = new System.Drawing.Size(912, 193);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);

                    sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                    break;
                }

                // Five columns per goods carriage. The last column only takes the presumptive
                // income as a number; nothing here computes it from the tonnage or the months.
                case "PL_44AE":
                {
                    sprITRDetails_Sheet1.Columns.Count = 5;

                    grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";

                    sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 100f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";

                    // The ownership choices are a fixed list of three strings.
                    string[] myArray = new string[3] { "OWN", "LEASE", "HIRED" };

                    CellType.ComboBoxCellType objCombo = new CellType.ComboBoxCellType();

                    objCombo.Items = myArray;

                    sprITRDetails_Sheet1.Columns[1].CellType = objCombo;

                    sprITRDetails_Sheet1.Columns[1].Width = 100f;

                    sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";

                    sprITRDetails_Sheet1.Columns[2].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[2].Width = 110f;

                    sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";

                    sprITRDetails_Sheet1.Columns[3].CellType = objNumber;

                    sprITRDetails_Sheet1.Columns[3].Width = 180f;

                    sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, Or else @ Rs.7500 per month) Or the amount claimed to have been actually earned, whichever Is higher";

                    sprITRDetails_Sheet1.Columns[4].CellType = objNumber;

                    // The widest column, at 370, is for the long explanatory header.
                    sprITRDetails_Sheet1.Columns[4].Width = 370f;

                    grbITRDetails.Size = new System.Drawing.Size(912, 193);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);

                    // A 60 pixel header row, the tallest in any case, so that long label can wrap.
                    sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60f;
                    break;
                }

                // The same nature-and-amount layout as the profit-and-loss tags, with a different
                // caption.
                case "BP_Exempt":
                    grbITRDetails.Text = "Any Other Exempt Income (specify nature And amount)";

                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";

                    sprITRDetails_Sheet1.Columns[0].CellType = objText;

                    sprITRDetails_Sheet1.Columns[0].Width = 200f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;

                // Two fixed rows with preset labels in column 0.
                case "BP_IncCredited":
                    grbITRDetails.Text = "Income Creadited to Other Sources";

                    // RowCount must be 2 before the Cells[1, 0] assignment below, or that row
                    // would not exist.
                    sprITRDetails_Sheet1.RowCount = 2;

                    sprITRDetails_Sheet1.Columns[0].Label = "Nature";

                    // Locking column 0 keeps the two preset labels from being edited. Input goes
                    // only into the amount column.
                    sprITRDetails_Sheet1.Columns[0].Locked = true;

                    sprITRDetails_Sheet1.Columns[0].Width = 200f;

                    sprITRDetails_Sheet1.Columns[1].Label = "Amount";

                    sprITRDetails_Sheet1.Columns[1].CellType = objNumber;

                    sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";

                    sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";

                    grbITRDetails.Size = new System.Drawing.Size(540, 196);

                    grbITRDetails.Location = new System.Drawing.Point(391, 221);
                    break;
            }

            // The grid is 10 pixels narrower than its group box, for example 540 gives 530 and 912
            // gives 902. The checked context makes an overflow in the subtraction throw instead of
            // wrapping.
            sprITRDetails.Width = checked(grbITRDetails.Width - 10);
            // ITRDetailsLoad is called only after the columns, cell types and grid width are
            // final.
            ITRDetailsLoad();
        }
    }
}
