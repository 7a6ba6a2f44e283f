/*
 * Builds the column layout of the sprITRDetails grid and sets the caption, size and position of
 * its grbITRDetails group box, with one layout per value of the form field ITRDetailsTag. The
 * steps run in a fixed order. Shared text and number cell types are prepared first. The sheet is
 * then reset to two columns and the case matching the tag reshapes it. Finally the grid is sized
 * to the group box and ITRDetailsLoad is called. All layout state lives on the form's controls, so
 * anything a case does not set keeps its earlier value, such as the row count, header height,
 * locked columns, widths or cell types of untouched columns.
 */
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
  public partial class frmITR3_26 : Form
  {
    /// <summary>
    /// An unmatched tag reaches no case. It ends with two columns that keep their earlier labels
    /// and cell types, and the group box keeps its caption, size and location. The grid width is
    /// still recomputed and ITRDetailsLoad still runs after the switch.
    /// </summary>
    private void ITRDetailsSheet()
    {
      // One text cell type object is assigned to every plain text column in the cases below, so
      // all of them share the same settings.
      TextCellType textCellType = new TextCellType();
      // One number cell type object is assigned to every numeric column below, so all numeric
      // columns share one range and the same zero decimal places.
      NumberCellType numberCellType = new NumberCellType();
      numberCellType.MaximumValue = Conversions.ToDouble("999999999999");
      numberCellType.MinimumValue = Conversions.ToDouble("-999999999999");
      numberCellType.DecimalPlaces = 0;
      // The sheet is reset to two columns before the switch. PL_TR_OOR, PL_TR_ODE, PL_AOI,
      // PL_OthEx, BP_Exempt, BP_IncCredited and STCG_6FDed never set a count and rely on this
      // reset.
      sprITRDetails_Sheet1.Columns.Count = 2;
      // Each case sets the caption, the column count where it is not two, each column's label,
      // cell type and width, and the group box size. Every matched case places the box at (391,
      // 221).
      switch (ITRDetailsTag)
      {
        // Three columns: a numeric employer number, a country chosen from the shared
        // clsITRItems.arr89ACountryList, and a numeric amount. Both numeric columns use the same
        // twelve-digit whole-number type.
        case "Sal_89A":
          sprITRDetails_Sheet1.Columns.Count = 3;
          grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";
          sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";
          sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[1].Label = "Country";
          // The drop-down takes its items from clsITRItems.arr89ACountryList rather than a local
          // array, so its choices come from that array when this line runs.
          ComboBoxCellType comboBoxCellType1 = new ComboBoxCellType();
          comboBoxCellType1.Items = clsITRItems.arr89ACountryList;
          sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType1;
          sprITRDetails_Sheet1.Columns[2].Label = "Amount";
          sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Three columns: a numeric employee serial number, a masked date and a numeric amount.
        case "ESOP":
          sprITRDetails_Sheet1.Columns.Count = 3;
          grbITRDetails.Text = "Tax Attributed Details";
          sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";
          sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[1].Label = "Date";
          // Each # in the mask is a digit placeholder, so the date must be typed as two digits,
          // slash, two digits, slash, four digits. The mask checks only that shape, not whether
          // the day and month form a real date.
          MaskCellType maskCellType1 = new MaskCellType();
          maskCellType1.Mask = "##/##/####";
          sprITRDetails_Sheet1.Columns[1].CellType = maskCellType1;
          sprITRDetails_Sheet1.Columns[2].Label = "Amount";
          sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Four columns; column 0 gets a label but no cell type assignment in this method.
        case "LTCG_Improve":
          MaskCellType maskCellType2 = new MaskCellType();
          // The improvement year mask takes four digits, a dash, then two digits.
          maskCellType2.Mask = "####-##";
          grbITRDetails.Text = "LTCG Improvement Details";
          // The count is raised to four before columns 2 and 3 are addressed, since the reset
          // above left only two.
          sprITRDetails_Sheet1.Columns.Count = 4;
          sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
          sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost Without Indexation";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
          sprITRDetails_Sheet1.Columns[2].CellType = maskCellType2;
          sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement With Indexation";
          sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[3].Width = 100f;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          // BringToFront is called only here and in the slump-sale case. It raises the group box
          // above any sibling controls that overlap it at its position.
          grbITRDetails.BringToFront();
          break;
        // Eight deduction tags share one Section and Amount layout. Only the section list and
        // caption differ, so a nested switch on the same tag picks them.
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
          // Declared without a value. Every branch of the nested switch assigns it, which C#
          // requires before its use below.
          string[] items;
          switch (ITRDetailsTag)
          {
            // LTCG_2dDed is the only tag here that offers 54EC besides 54EE and 54F.
            case "LTCG_2dDed":
              items = new string[3]
              {
                "54EC",
                "54EE",
                "54F"
              };
              grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
              break;
            case "LTCG_3dDed":
              items = new string[2]{ "54EE", "54F" };
              grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
              break;
            case "LTCG_4dDed":
              items = new string[2]{ "54EE", "54F" };
              grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
              break;
            case "LTCG_5eDed":
              items = new string[2]{ "54EE", "54F" };
              grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
              break;
            case "LTCG_6bDed":
              items = new string[2]{ "54EE", "54F" };
              grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
              break;
            case "LTCG_7dDed":
              items = new string[2]{ "54EE", "54F" };
              grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
              break;
            case "LTCG_8eDed":
              items = new string[2]{ "54EE", "54F" };
              grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
              break;
            // Because the outer case admits only these eight tags, this default is reached only by
            // LTCG_10dDed, which gets the widest list of five sections.
            default:
              items = new string[5]
              {
                "54D",
                "54EE",
                "54F",
                "54G",
                "54GA"
              };
              grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
              break;
          }
          // Column 0 becomes a drop-down of the chosen sections, and column 1 takes the shared
          // numeric type for the amount.
          ComboBoxCellType comboBoxCellType2 = new ComboBoxCellType();
          comboBoxCellType2.Items = items;
          sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType2;
          sprITRDetails_Sheet1.Columns[0].Width = 100f;
          sprITRDetails_Sheet1.Columns[1].Label = "Amount";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[1].Width = 100f;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Six columns: the transfer year, the section claimed then, the year of the new asset, the
        // amounts used and unused from the capital gains account, and a Yes/No choice. The three
        // drop-down lists are fixed literals, so their choices change only when this code changes.
        case "LTCG_DeemedInc":
          sprITRDetails_Sheet1.Columns.Count = 6;
          grbITRDetails.Text = "LTCG - Deemed CG Details";
          sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
          // Transfer years are offered as a fixed list of four year-range strings.
          string[] items1 = new string[4]
          {
            "2020-21",
            "2021-22",
            "2022-23",
            "2023-24"
          };
          ComboBoxCellType comboBoxCellType3 = new ComboBoxCellType();
          comboBoxCellType3.Items = items1;
          sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType3;
          sprITRDetails_Sheet1.Columns[0].Width = 120f;
          // The section list here has six entries and, unlike most deduction lists in this method,
          // includes plain 54 and 54B.
          sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
          string[] items2 = new string[6]
          {
            "54",
            "54B",
            "54D",
            "54F",
            "54G",
            "54GA"
          };
          ComboBoxCellType comboBoxCellType4 = new ComboBoxCellType();
          comboBoxCellType4.Items = items2;
          sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType4;
          sprITRDetails_Sheet1.Columns[1].Width = 150f;
          // The acquisition-year list holds five single-year strings, a different form from the
          // year ranges offered in column 0.
          string[] items3 = new string[5]
          {
            "2020",
            "2021",
            "2022",
            "2023",
            "2024"
          };
          ComboBoxCellType comboBoxCellType5 = new ComboBoxCellType();
          comboBoxCellType5.Items = items3;
          sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";
          sprITRDetails_Sheet1.Columns[2].CellType = comboBoxCellType5;
          sprITRDetails_Sheet1.Columns[2].Width = 150f;
          sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
          sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[3].Width = 190f;
          sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";
          sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[4].Width = 170f;
          sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
          // The last column offers only the two strings Yes and No.
          string[] items4 = new string[2]{ "Yes", "No" };
          ComboBoxCellType comboBoxCellType6 = new ComboBoxCellType();
          comboBoxCellType6.Items = items4;
          sprITRDetails_Sheet1.Columns[5].CellType = comboBoxCellType6;
          sprITRDetails_Sheet1.Columns[5].Width = 150f;
          // The box is 840 wide, so the calculation after the switch makes the grid 830 wide.
          grbITRDetails.Size = new Size(840, 196);
          grbITRDetails.Location = new Point(391, 221);
          // The first column-header row is set to 40 high to give the long labels room. Cases that
          // do not set this leave the header height as it was.
          sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
          break;
        // The STCG and LTCG slump-sale tags share one two-column layout of fair market values
        // under Rule 11UAE(2) and Rule 11UAE(3).
        case "STCG_2a":
        case "LTCG_2a":
          sprITRDetails_Sheet1.ColumnCount = 2;
          // Only this case and BP_IncCredited set the row count, and here the sheet is fixed at a
          // single row. Every other case leaves the row count as it was.
          sprITRDetails_Sheet1.RowCount = 1;
          // Both branches assign the same caption, so the tag changes nothing in the text shown.
          switch (ITRDetailsTag)
          {
            case "STCG_2a":
              grbITRDetails.Text = "From slump sale";
              break;
            case "LTCG_2a":
              grbITRDetails.Text = "From slump sale";
              break;
          }
          sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
          sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 120f;
          sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[1].Width = 120f;
          // A 440-wide box yields a 430-wide grid after the switch, enough for the two 120-wide
          // columns.
          grbITRDetails.Size = new Size(440, 196);
          grbITRDetails.BringToFront();
          grbITRDetails.Location = new Point(391, 221);
          sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
          break;
        // Nine columns of property and buyer details.
        case "LTCG_Land":
          ComboBoxCellType comboBoxCellType7 = new ComboBoxCellType();
          comboBoxCellType7.Items = TPITRMod1.arrStateList;
          // MaxDrop 10 limits how many list items the drop-down shows at once. Editable lets the
          // user type a value as well as pick one.
          comboBoxCellType7.MaxDrop = 10;
          comboBoxCellType7.ListOffset = 0;
          comboBoxCellType7.ListWidth = 0;
          comboBoxCellType7.Editable = true;
          // The count has to reach nine before columns 2 to 8 are labelled, since the reset left
          // only two.
          sprITRDetails_Sheet1.Columns.Count = 9;
          grbITRDetails.Text = "LTCG Immovable property Details";
          sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 100f;
          sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
          sprITRDetails_Sheet1.Columns[1].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[1].Width = 100f;
          // PAN, Aadhar and PinCode use the plain text type, so the cell type places no format on
          // what is typed.
          sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
          sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[2].Width = 100f;
          sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
          sprITRDetails_Sheet1.Columns[3].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[3].Width = 100f;
          // The percentage share uses the shared whole-number type, so it has no decimal places.
          sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
          sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[4].Width = 100f;
          sprITRDetails_Sheet1.Columns[5].Label = "Amount";
          sprITRDetails_Sheet1.Columns[5].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[5].Width = 100f;
          sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
          sprITRDetails_Sheet1.Columns[6].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[6].Width = 150f;
          sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
          sprITRDetails_Sheet1.Columns[7].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[7].Width = 100f;
          sprITRDetails_Sheet1.Columns[8].Label = "State";
          sprITRDetails_Sheet1.Columns[8].CellType = comboBoxCellType7;
          sprITRDetails_Sheet1.Columns[8].Width = 100f;
          // The box is 940 wide, the widest in this method, giving a 930-wide grid.
          grbITRDetails.Size = new Size(940, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Three columns tie a section and an amount to a numeric property number. The section list
        // has seven entries, 54 through 54GA.
        case "LTCG_LandDed":
          sprITRDetails_Sheet1.Columns.Count = 3;
          grbITRDetails.Text = "Deduction Details";
          sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
          sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[1].Width = 50f;
          sprITRDetails_Sheet1.Columns[1].Label = "Section";
          string[] items5 = new string[7]
          {
            "54",
            "54B",
            "54D",
            "54EC",
            "54F",
            "54G",
            "54GA"
          };
          ComboBoxCellType comboBoxCellType8 = new ComboBoxCellType();
          comboBoxCellType8.Items = items5;
          sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType8;
          sprITRDetails_Sheet1.Columns[1].Width = 100f;
          sprITRDetails_Sheet1.Columns[2].Label = "Amount";
          sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[2].Width = 100f;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Matches the first five columns of LTCG_DeemedInc, with three differences. Both year
        // columns are free text instead of fixed lists, the section list is cut to 54B, 54G and
        // 54GA, and there is no Yes/No column.
        case "STCG_DeemedCG":
          sprITRDetails_Sheet1.Columns.Count = 5;
          grbITRDetails.Text = "STCG Deemed Income Details";
          sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 120f;
          sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
          string[] items6 = new string[3]
          {
            "54B",
            "54G",
            "54GA"
          };
          ComboBoxCellType comboBoxCellType9 = new ComboBoxCellType();
          comboBoxCellType9.Items = items6;
          sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType9;
          sprITRDetails_Sheet1.Columns[1].Width = 150f;
          sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";
          sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[2].Width = 150f;
          sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
          sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[3].Width = 190f;
          sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";
          sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[4].Width = 170f;
          // This is the only case whose box is 250 high; most cases use 196.
          grbITRDetails.Size = new Size(840, 250);
          grbITRDetails.Location = new Point(391, 221);
          sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
          break;
        // Keeps the two columns left by the reset and sets only labels, widths and a three-item
        // section list.
        case "STCG_6FDed":
          grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
          sprITRDetails_Sheet1.Columns[0].Label = "Section";
          string[] items7 = new string[3]
          {
            "54D",
            "54G",
            "54GA"
          };
          ComboBoxCellType comboBoxCellType10 = new ComboBoxCellType();
          comboBoxCellType10.Items = items7;
          sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType10;
          sprITRDetails_Sheet1.Columns[0].Width = 100f;
          sprITRDetails_Sheet1.Columns[1].Label = "Amount";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[1].Width = 100f;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Same structure as LTCG_LandDed, but with a different caption and a section list of only
        // 54B, 54G and 54GA.
        case "STCG_LandDed":
          sprITRDetails_Sheet1.Columns.Count = 3;
          grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
          sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
          sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[1].Width = 50f;
          sprITRDetails_Sheet1.Columns[1].Label = "Section";
          string[] items8 = new string[3]
          {
            "54B",
            "54G",
            "54GA"
          };
          ComboBoxCellType comboBoxCellType11 = new ComboBoxCellType();
          comboBoxCellType11.Items = items8;
          sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType11;
          sprITRDetails_Sheet1.Columns[1].Width = 100f;
          sprITRDetails_Sheet1.Columns[2].Label = "Amount";
          sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[2].Width = 100f;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Same nine columns and editable state drop-down as LTCG_Land, but in an 840-wide box, so
        // the grid is 830 wide instead of 930.
        case "STCG_Land":
          ComboBoxCellType comboBoxCellType12 = new ComboBoxCellType();
          comboBoxCellType12.Items = TPITRMod1.arrStateList;
          comboBoxCellType12.MaxDrop = 10;
          comboBoxCellType12.ListOffset = 0;
          comboBoxCellType12.ListWidth = 0;
          comboBoxCellType12.Editable = true;
          sprITRDetails_Sheet1.Columns.Count = 9;
          grbITRDetails.Text = "STCG Immovable property Details";
          sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 100f;
          sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
          sprITRDetails_Sheet1.Columns[1].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[1].Width = 100f;
          sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
          sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[2].Width = 100f;
          sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
          sprITRDetails_Sheet1.Columns[3].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[3].Width = 100f;
          sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
          sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[4].Width = 100f;
          sprITRDetails_Sheet1.Columns[5].Label = "Amount";
          sprITRDetails_Sheet1.Columns[5].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[5].Width = 100f;
          sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
          sprITRDetails_Sheet1.Columns[6].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[6].Width = 150f;
          sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
          sprITRDetails_Sheet1.Columns[7].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[7].Width = 100f;
          sprITRDetails_Sheet1.Columns[8].Label = "State";
          sprITRDetails_Sheet1.Columns[8].CellType = comboBoxCellType12;
          sprITRDetails_Sheet1.Columns[8].Width = 100f;
          grbITRDetails.Size = new Size(840, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Free-text nature plus a numeric amount, on the two columns left by the reset. PL_TR_ODE,
        // PL_OthEx and BP_Exempt repeat this layout with only the caption changed. None of them
        // sets the Amount column width, so it keeps its earlier value.
        case "PL_TR_OOR":
          grbITRDetails.Text = "Other operating revenues (specify nature And amount)";
          sprITRDetails_Sheet1.Columns[0].Label = "Nature";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 200f;
          sprITRDetails_Sheet1.Columns[1].Label = "Amount";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        case "PL_TR_ODE":
          grbITRDetails.Text = "Other direct expenses (specify nature And amount)";
          sprITRDetails_Sheet1.Columns[0].Label = "Nature";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 200f;
          sprITRDetails_Sheet1.Columns[1].Label = "Amount";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Nature is an editable drop-down of four suggested descriptions, so the user can pick one
        // or type another. MaxDrop 20 is above the four items, so the whole list fits in one drop
        // without scrolling.
        case "PL_AOI":
          grbITRDetails.Text = "Any Other Income (specify nature And amount)";
          sprITRDetails_Sheet1.Columns[0].Label = "Nature";
          string[] items9 = new string[4]
          {
            "Other",
            "Liabilities written back",
            "Amount of interest due or received from partnership firm",
            "Amount of remuneration due or received from partnership firm"
          };
          ComboBoxCellType comboBoxCellType13 = new ComboBoxCellType();
          comboBoxCellType13.Items = items9;
          comboBoxCellType13.ListOffset = 0;
          comboBoxCellType13.ListWidth = 0;
          comboBoxCellType13.MaxDrop = 20;
          comboBoxCellType13.Editable = true;
          sprITRDetails_Sheet1.Columns[0].CellType = comboBoxCellType13;
          sprITRDetails_Sheet1.Columns[0].Width = 200f;
          sprITRDetails_Sheet1.Columns[1].Label = "Amount";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        case "PL_OthEx":
          grbITRDetails.Text = "Other Expenses (specify nature And amount)";
          sprITRDetails_Sheet1.Columns[0].Label = "Nature";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 200f;
          sprITRDetails_Sheet1.Columns[1].Label = "Amount";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Three columns: PAN as text, a numeric amount, and Aadhar No. as text. The 200 width goes
        // to the Aadhar column, and the Amount column's width is left unchanged.
        case "PL_BadD":
          sprITRDetails_Sheet1.Columns.Count = 3;
          grbITRDetails.Text = "Bad Debts (specify PAN And amount)";
          sprITRDetails_Sheet1.Columns[0].Label = "PAN";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 100f;
          sprITRDetails_Sheet1.Columns[1].Label = "Amount";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[2].Width = 200f;
          sprITRDetails_Sheet1.Columns[2].Label = "Aadhar No.";
          sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
          grbITRDetails.Size = new Size(570, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Ten columns: a name, an address split over five text parts, editable state and country
        // drop-downs, a PIN and an amount. The box is 912 by 193, giving a 902-wide grid.
        case "PL_OthBadD":
          sprITRDetails_Sheet1.Columns.Count = 10;
          grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN Is Not available";
          sprITRDetails_Sheet1.Columns[0].Label = "Name";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 100f;
          sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
          sprITRDetails_Sheet1.Columns[1].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[1].Width = 150f;
          sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
          sprITRDetails_Sheet1.Columns[2].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[2].Width = 150f;
          sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
          sprITRDetails_Sheet1.Columns[3].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[3].Width = 100f;
          sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
          sprITRDetails_Sheet1.Columns[4].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[4].Width = 100f;
          sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
          sprITRDetails_Sheet1.Columns[5].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[5].Width = 100f;
          sprITRDetails_Sheet1.Columns[6].Label = "State";
          // The state and country drop-downs each take a separate cell type object over a
          // TPITRMod1 array, with the same MaxDrop and Editable settings used in the land cases.
          ComboBoxCellType comboBoxCellType14 = new ComboBoxCellType();
          comboBoxCellType14.Items = TPITRMod1.arrStateList;
          comboBoxCellType14.MaxDrop = 10;
          comboBoxCellType14.ListOffset = 0;
          comboBoxCellType14.ListWidth = 0;
          comboBoxCellType14.Editable = true;
          sprITRDetails_Sheet1.Columns[6].CellType = comboBoxCellType14;
          sprITRDetails_Sheet1.Columns[6].Width = 100f;
          sprITRDetails_Sheet1.Columns[7].Label = "Country";
          ComboBoxCellType comboBoxCellType15 = new ComboBoxCellType();
          comboBoxCellType15.Items = TPITRMod1.arrCountryList;
          comboBoxCellType15.MaxDrop = 10;
          comboBoxCellType15.ListOffset = 0;
          comboBoxCellType15.ListWidth = 0;
          comboBoxCellType15.Editable = true;
          sprITRDetails_Sheet1.Columns[7].CellType = comboBoxCellType15;
          sprITRDetails_Sheet1.Columns[7].Width = 100f;
          sprITRDetails_Sheet1.Columns[8].Label = "PIN";
          sprITRDetails_Sheet1.Columns[8].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[8].Width = 50f;
          sprITRDetails_Sheet1.Columns[9].Label = "Amount";
          sprITRDetails_Sheet1.Columns[9].CellType = numberCellType;
          grbITRDetails.Size = new Size(912, 193);
          grbITRDetails.Location = new Point(391, 221);
          sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
          break;
        // Five columns per goods carriage: registration, ownership type, tonnage, months held and
        // presumptive income. This method computes nothing; the label only states the rate. Worked
        // example of that rate: 15 MT held 10 months gives 1000 × 15 × 10 = 150,000, while 10 MT
        // held 12 months gives 7500 × 12 = 90,000.
        case "PL_44AE":
          sprITRDetails_Sheet1.Columns.Count = 5;
          grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
          sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 100f;
          sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
          // Ownership is restricted to the three strings OWN, LEASE and HIRED.
          string[] items10 = new string[3]{ "OWN", "LEASE", "HIRED" };
          ComboBoxCellType comboBoxCellType16 = new ComboBoxCellType();
          comboBoxCellType16.Items = items10;
          sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType16;
          sprITRDetails_Sheet1.Columns[1].Width = 100f;
          sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
          sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[2].Width = 110f;
          sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
          sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[3].Width = 180f;
          sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, Or else @ Rs.7500 per month) Or the amount claimed to have been actually earned, whichever Is higher";
          sprITRDetails_Sheet1.Columns[4].CellType = numberCellType;
          sprITRDetails_Sheet1.Columns[4].Width = 370f;
          grbITRDetails.Size = new Size(912, 193);
          grbITRDetails.Location = new Point(391, 221);
          // The header row is set to 60 high, the tallest here, for the very long income label.
          sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60f;
          break;
        case "BP_Exempt":
          grbITRDetails.Text = "Any Other Exempt Income (specify nature And amount)";
          sprITRDetails_Sheet1.Columns[0].Label = "Nature";
          sprITRDetails_Sheet1.Columns[0].CellType = textCellType;
          sprITRDetails_Sheet1.Columns[0].Width = 200f;
          sprITRDetails_Sheet1.Columns[1].Label = "Amount";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
        // Fixes the sheet at exactly two rows and writes the Nature text into both from code, with
        // column 0 marked locked so its preset text is protected. Nothing in this method unlocks
        // column 0 again, and no cell type is assigned to it here.
        case "BP_IncCredited":
          grbITRDetails.Text = "Income Creadited to Other Sources";
          sprITRDetails_Sheet1.RowCount = 2;
          sprITRDetails_Sheet1.Columns[0].Label = "Nature";
          sprITRDetails_Sheet1.Columns[0].Locked = true;
          sprITRDetails_Sheet1.Columns[0].Width = 200f;
          sprITRDetails_Sheet1.Columns[1].Label = "Amount";
          sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
          sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
          sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
          grbITRDetails.Size = new Size(540, 196);
          grbITRDetails.Location = new Point(391, 221);
          break;
      }
      // Runs for every tag, matched or not, making the grid 10 narrower than its group box. For
      // example, 540 gives 530 and 912 gives 902. The checked context makes an int overflow throw
      // instead of wrapping, which these box widths never reach.
      sprITRDetails.Width = checked(grbITRDetails.Width - 10);
      // Called last, so it runs against the columns, row counts and cell types just configured.
      ITRDetailsLoad();
    }
  }
}
