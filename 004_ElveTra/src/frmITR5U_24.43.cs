/*
 * Reconfigures the single details spreadsheet on this form to suit whichever schedule
 * ITRDetailsTag names, then resizes it and hands over to ITRDetailsLoad. ITRDetailsSheet first
 * resets shared state: two columns, with the 44AE salary label and text box hidden. One switch
 * case then sets the column count and each column's header label, cell type and width. It also
 * sets the group box caption, size and location, and sometimes the header row height or the row
 * count. Because the sheet is reused from tag to tag, any property a case does not set carries
 * over from the previous layout.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using BriteRex.API21;
namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads the form field ITRDetailsTag and writes to sprITRDetails, its sheet, grbITRDetails
        /// and the two 44AE controls. It calls ITRDetailsLoad as its last step, after the column
        /// count, cell types and row count are final.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // One text cell type and one number cell type are created per call. The same instance
            // is assigned to every text or numeric column in the chosen layout, so a change to
            // numbercell1 affects all of its columns at once.
            TextCellType textcell1 = new TextCellType();
            NumberCellType numbercell1 = new NumberCellType();
           // Numeric columns accept whole numbers from -999999999999 to 999999999999. The limits
           // are parsed from strings with the Visual Basic conversion helper, giving the doubles
           // the cell type expects, and the value is displayed with zero decimal places.
           numbercell1.MaximumValue = Conversions.ToDouble("999999999999");
           numbercell1.MinimumValue = Conversions.ToDouble("-999999999999");
           numbercell1.DecimalPlaces = 0;
          numbercell1.DecimalPlaces = 0;

           // Reset before the switch, so every layout starts from two columns. The cases that
           // never set Columns.Count rely on this value: the nature/amount layouts, the PAN/amount
           // layout, the 6F deduction layout and BP_IncCredited. The 44AE salary controls are
           // hidden here, so only the PL_44AE case shows them.
           sprITRDetails_Sheet1.Columns.Count = 2;
           lbl44AESal.Visible = false;
           txtSalRemrtnToPartnerFirm.Visible = false;

            // A null tag is treated as an empty string, which matches no case. The sheet then
            // keeps the two reset columns with their previous labels, cell types and widths, and
            // only the final resize and load run.
            switch (ITRDetailsTag ?? "")
            {
                // Two columns: a section picked from a fixed drop-down list and a whole-number
                // amount.
                case "LTCG_9dDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 2;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section of LTCG Sr No.9d";
                        // A new array and combo cell type are built inside each case, so no two
                        // layouts share a drop-down instance.
                        string[] slipdt = new[] { "54D", "54G", "54GA" };
                        ComboBoxCellType cellcombo = new ComboBoxCellType();
                        cellcombo.Items = slipdt;
                        sprITRDetails_Sheet1.Columns[0].CellType = cellcombo;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        // Most layouts place the group box at 391,221. A width of 540 is used for
                        // the two- and three-column layouts and 840 for the wider five- and
                        // nine-column ones.
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Four columns: property number, improvement cost, improvement financial year and
                // cost index. Column 0 gets a label and width but no cell type, so it keeps
                // whichever cell type it last had. Columns 1 and 2 get no width and keep their
                // previous widths.
                case "LTCG_Improve":
                    {
                        MaskCellType maskcell1 = new MaskCellType();
                        // Each # in the mask stands for a digit, so the year column takes four
                        // digits, a hyphen and two digits, for example 2019-20.
                        maskcell1.Mask = "####-##";

                        grbITRDetails.Text = "LTCG Improvement Details";
                        sprITRDetails_Sheet1.Columns.Count = 4;

                        sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                        sprITRDetails_Sheet1.Columns[0].Width = 50f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;

                        sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                        sprITRDetails_Sheet1.Columns[2].CellType = maskcell1;

                        sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                        sprITRDetails_Sheet1.Columns[3].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Five columns describing an earlier-year transfer and how the capital gains
                // account was used. The STCG_DeemedCG case builds the same labels, cell types and
                // widths with its own combo instance.
                case "LTCG_DeemedInc":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;

                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        string[] slipdt2 = new[] { "54D", "54G", "54GA" };
                        ComboBoxCellType cellcombo2 = new ComboBoxCellType();
                        cellcombo2.Items = slipdt2;
                        sprITRDetails_Sheet1.Columns[1].CellType = cellcombo2;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;

                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        // The long labels need a taller header. Header row 0 height is set only by
                        // some cases and is never reset at the start of the method, so a value set
                        // here stays for later layouts that leave it alone.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Nine columns per immovable property: number, buyer name, PAN, Aadhaar,
                // percentage share, amount, address, PIN code and state. The percentage and amount
                // use the shared whole-number cell type, and the rest are plain text.
                case "LTCG_Land":
                    {

                        // The state combo draws its items from the shared TPITRMod1.arrStateList
                        // array. Editable lets the user type into the cell as well as pick from
                        // the list, and MaxDrop shows up to ten entries in the dropped list.
                        ComboBoxCellType combostate1 = new ComboBoxCellType();
                        combostate1.Items = TPITRMod1.arrStateList;
                        combostate1.MaxDrop = 10;
                        combostate1.ListOffset = 0;
                        combostate1.ListWidth = 0;
                        combostate1.Editable = true;

                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "LTCG Immovable property Details";

                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;

                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;

                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;

                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;

                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;

                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = combostate1;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Three columns linking a deduction section and an amount to a property number.
                // The property number uses the numeric cell type, so it takes whole numbers within
                // the range set above.
                case "LTCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        sprITRDetails_Sheet1.Columns[0].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section";
                        // This section list includes 54EC, which no other section drop-down in
                        // this method offers.
                        string[] slipdt3 = new[] { "54D", "54EC", "54G", "54GA" };
                        ComboBoxCellType cellcombo3 = new ComboBoxCellType();
                        cellcombo3.Items = slipdt3;
                        sprITRDetails_Sheet1.Columns[1].CellType = cellcombo3;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Both slump-sale tags share one layout of two fair-market-value columns. RowCount
                // is forced to 1, so rows from an earlier layout are dropped. No Location is set,
                // so the group box stays where the previous layout put it and only its size
                // changes, to 440 by 196.
                case "STCG_2a":
                case "LTCG_2a":
                    {
                        sprITRDetails_Sheet1.ColumnCount = 2;
                        sprITRDetails_Sheet1.RowCount = 1;
                        grbITRDetails.Text = "From slump sale";
                        sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                        sprITRDetails_Sheet1.Columns[0].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[1].Width = 120f;
                        grbITRDetails.Size = new Size(440, 196);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Same five-column layout as LTCG_DeemedInc. The header height of 40 is set here
                // too, for the same long labels.
                case "STCG_DeemedCG":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        string[] slipdt4 = new[] { "54D", "54G", "54GA" };
                        ComboBoxCellType cellcombo4 = new ComboBoxCellType();
                        cellcombo4.Items = slipdt4;
                        sprITRDetails_Sheet1.Columns[1].CellType = cellcombo4;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;

                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Does not set Columns.Count, so it relies on the reset to two columns at the
                // start. The section combo offers the same three sections as the other non-54EC
                // lists.
                case "STCG_6FDed":
                    {
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section";
                        string[] slipdt5 = new[] { "54D", "54G", "54GA" };
                        ComboBoxCellType cellcombo5 = new ComboBoxCellType();
                        cellcombo5.Items = slipdt5;
                        sprITRDetails_Sheet1.Columns[0].CellType = cellcombo5;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Same three-column shape as LTCG_LandDed, but the section list leaves out 54EC.
                case "STCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        sprITRDetails_Sheet1.Columns[0].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Section";
                        string[] slipdt6 = new[] { "54D", "54G", "54GA" };
                        ComboBoxCellType cellcombo6 = new ComboBoxCellType();
                        cellcombo6.Items = slipdt6;
                        sprITRDetails_Sheet1.Columns[1].CellType = cellcombo6;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Same nine-column property layout as LTCG_Land, with its own editable state combo
                // and an STCG caption.
                case "STCG_Land":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 9;

                        ComboBoxCellType combostate2 = new ComboBoxCellType();
                        combostate2.Items = TPITRMod1.arrStateList;
                        combostate2.MaxDrop = 10;
                        combostate2.ListOffset = 0;
                        combostate2.ListWidth = 0;
                        combostate2.Editable = true;

                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;

                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;

                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;

                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;

                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;

                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = combostate2;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;
                        grbITRDetails.Size = new Size(840, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // PL_TR_OOR, PL_TR_ODE, PL_AOI, PL_OthEx and BP_Exempt share one nature/amount
                // layout and differ only in caption. None of them sets Columns.Count or the width
                // of column 1, so they keep two columns from the reset and whatever width column 1
                // had before.
                case "PL_TR_OOR":
                    {
                        grbITRDetails.Text = "Other operating revenues (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                case "PL_TR_ODE":
                    {
                        grbITRDetails.Text = "Other direct expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                case "PL_AOI":
                    {
                        grbITRDetails.Text = "Any Other Income (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                case "PL_OthEx":
                    {
                        grbITRDetails.Text = "Other Expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Same two-column shape as the nature/amount layouts, with a free-text PAN column
                // in place of the nature column.
                case "PL_BadD":
                    {
                        grbITRDetails.Text = "Bad Debts (specify PAN and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "PAN";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Ten columns: a name, an address split over five text fields plus state, country
                // and PIN, and the amount. The amount column gets no width and keeps its previous
                // width. The group box is widened to 912 by 193 to hold the extra columns.
                case "PL_OthBadD":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 10;
                        grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";
                        sprITRDetails_Sheet1.Columns[0].Label = "Name";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
                        sprITRDetails_Sheet1.Columns[1].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
                        sprITRDetails_Sheet1.Columns[2].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
                        sprITRDetails_Sheet1.Columns[3].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;

                        sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
                        sprITRDetails_Sheet1.Columns[4].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;

                        sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
                        sprITRDetails_Sheet1.Columns[5].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;

                        sprITRDetails_Sheet1.Columns[6].Label = "State";
                        ComboBoxCellType combostate3 = new ComboBoxCellType();
                        combostate3.Items = TPITRMod1.arrStateList;
                        combostate3.MaxDrop = 10;
                        combostate3.ListOffset = 0;
                        combostate3.ListWidth = 0;
                        combostate3.Editable = true;
                        sprITRDetails_Sheet1.Columns[6].CellType = combostate3;
                        sprITRDetails_Sheet1.Columns[6].Width = 100f;

                        sprITRDetails_Sheet1.Columns[7].Label = "Country";
                        // Country uses TPITRMod1.arrCountryList with the same editable, ten-entry
                        // drop-down settings as the state combo.
                        ComboBoxCellType combocountry = new ComboBoxCellType();
                        combocountry.Items = TPITRMod1.arrCountryList;
                        combocountry.MaxDrop = 10;
                        combocountry.ListOffset = 0;
                        combocountry.ListWidth = 0;
                        combocountry.Editable = true;
                        sprITRDetails_Sheet1.Columns[7].CellType = combocountry;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;

                        sprITRDetails_Sheet1.Columns[8].Label = "PIN";
                        sprITRDetails_Sheet1.Columns[8].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[8].Width = 50f;

                        sprITRDetails_Sheet1.Columns[9].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[9].CellType = numbercell1;
                        grbITRDetails.Size = new Size(912, 193);
                        grbITRDetails.Location = new Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // This is the only case that shows the salary/remuneration label and text box.
                // Every other path leaves them hidden by the reset at the start.
                case "PL_44AE":
                    {
                        lbl44AESal.Visible = true;
                        txtSalRemrtnToPartnerFirm.Visible = true;
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                        sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
                        // Ownership is chosen from three fixed values: OWN, LEASE and HIRED.
                        string[] slipdt7 = new[] { "OWN", "LEASE", "HIRED" };
                        ComboBoxCellType cellcombo7 = new ComboBoxCellType();
                        cellcombo7.Items = slipdt7;
                        sprITRDetails_Sheet1.Columns[1].CellType = cellcombo7;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                        sprITRDetails_Sheet1.Columns[2].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[2].Width = 110f;

                        sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                        sprITRDetails_Sheet1.Columns[3].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[3].Width = 180f;

                        // The label only describes the 44AE rate rule; nothing here computes it,
                        // and the column is a plain whole-number entry. The 370-pixel width and
                        // the 60-high header give this long label room.
                        sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
                        sprITRDetails_Sheet1.Columns[4].CellType = numbercell1;
                        sprITRDetails_Sheet1.Columns[4].Width = 370f;
                        // This group box is 912 by 210, taller than the other layouts, matching
                        // the taller header row.
                        grbITRDetails.Size = new Size(912, 210);
                        grbITRDetails.Location = new Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60f;
                        break;
                    }

                case "BP_Exempt":
                    {
                        grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = textcell1;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Two fixed rows, one per income kind. Column 0 is locked and pre-filled with the
                // row captions, so the user enters only the amount in column 1. Column 0 gets no
                // cell type here, so it keeps the cell type it last had.
                case "BP_IncCredited":
                    {
                        grbITRDetails.Text = "Income Creadited to Other Sources";
                        sprITRDetails_Sheet1.RowCount = 2;
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].Locked = true;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = numbercell1;
                        // The row captions are written after RowCount is set to 2, so cells 0,0
                        // and 1,0 already exist when their text is set.
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

            }

            // Fits the spreadsheet inside whichever group box size the case chose, 10 pixels
            // narrower. For example, 540 gives 530, 840 gives 830 and 912 gives 902. For an
            // unmatched tag the group box keeps its prior size, so the spreadsheet does too.
            sprITRDetails.Width = (int)(grbITRDetails.Width - 10);
            // Called last, so it runs against the final column count, cell types and row count set
            // above.
            ITRDetailsLoad();
        }
    }
}
