/*
 * Reconfigures one reusable detail grid on the form so it can capture a different kind of
 * schedule, chosen by the string in ITRDetailsTag. ITRDetailsSheet first resets the grid to a
 * two-column default and hides the 44AE-only controls. A switch on the tag then sets the column
 * count, header labels, cell editors and widths, plus the caption, size and position of the
 * grbITRDetails group box. After the switch the grid width follows the group box width and
 * ITRDetailsLoad runs, so the tag must be set before this call and the load step always sees the
 * finished layout.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing.Drawing2D;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Lays out sprITRDetails for the current ITRDetailsTag and then hands off to
        /// ITRDetailsLoad. Cases that set no column count rely on the two-column reset made before
        /// the switch. An unmatched or null tag leaves only that reset, then still sizes the grid
        /// and loads. Row count, header height and group box location are set only in some cases
        /// and are not restored here, so in the other cases they keep whatever value the sheet and
        /// group box already had.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // Plain text editor shared by every text column in the chosen layout; one instance
            // serves several columns at once.
            FarPoint.Win.Spread.CellType.TextCellType objStextCell = new FarPoint.Win.Spread.CellType.TextCellType();
            // Single numeric editor reused by all amount, count and index columns in every case,
            // so any change to its limits or decimals affects all of them together.
            FarPoint.Win.Spread.CellType.NumberCellType objNumbercell = new FarPoint.Win.Spread.CellType.NumberCellType();
            // Bounds are parsed from strings through the Visual Basic conversion helper. The cell
            // accepts values from -999999999999 to 999999999999, which covers twelve-digit whole
            // amounts.
            objNumbercell.MaximumValue = Conversions.ToDouble("999999999999");
            objNumbercell.MinimumValue = Conversions.ToDouble("-999999999999");
            // Zero decimal places makes every numeric column whole-number only, including the
            // percentage share columns in the property layouts.
            objNumbercell.DecimalPlaces = 0;

            objNumbercell.DecimalPlaces = 0;

            // Baseline of two columns. The PL_TR_OOR, PL_TR_ODE, PL_AOI, PL_OthEx, PL_BadD,
            // BP_Exempt, BP_IncCredited and STCG_6FDed cases set no count of their own and depend
            // on this line.
            sprITRDetails_Sheet1.Columns.Count = 2;
            // Hidden by default so that the label and text box appear only when the PL_44AE case
            // turns them back on; every other tag leaves them hidden.
            lbl44AESal.Visible = false;

            txtSalRemrtnToPartnerFirm.Visible = false;
            // A null tag becomes an empty string, which matches no case, so the grid keeps the
            // two-column reset and is still sized and loaded after the switch.
            switch (ITRDetailsTag ?? "")
            {
                // Two columns: a section picked from a fixed three-item list and a whole-number
                // amount.
                case "LTCG_9dDed":
                    {
                        // Repeats the two-column baseline, so this layout does not depend on the
                        // reset above.
                        sprITRDetails_Sheet1.Columns.Count = 2;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section of LTCG Sr No.9d";
                        string[] arrLCTGSec9d = { "54D", "54G", "54GA" };
                        // A new combo editor is built on each call and bound to its own item
                        // array, so the choices come from this code rather than from a shared
                        // list.
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objLTCGCombo9d = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objLTCGCombo9d.Items = arrLCTGSec9d;
                        sprITRDetails_Sheet1.Columns[0].CellType = objLTCGCombo9d;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        // The amount column uses the shared whole-number editor with its
                        // twelve-digit limits.
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        // Every case with a 540-wide group box ends up with a grid 530 wide after
                        // the width step at the end of the method.
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Four columns. The first gets no editor here, so it keeps whatever cell type the
                // column already has.
                case "LTCG_Improve":
                    {
                        // Masked editor for the improvement year column. The mask takes four
                        // digits, a hyphen and then two digits, e.g. 2019-20.
                        var objMaskcell = new FarPoint.Win.Spread.CellType.MaskCellType();
                        objMaskcell.Mask = "####-##";
                        grbITRDetails.Text = "LTCG Improvement Details";
                        // Raising the count from the two-column reset adds columns 2 and 3 before
                        // they are configured below.
                        sprITRDetails_Sheet1.Columns.Count = 4;
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                        sprITRDetails_Sheet1.Columns[0].Width = 50f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                        sprITRDetails_Sheet1.Columns[2].CellType = objMaskcell;
                        sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                        sprITRDetails_Sheet1.Columns[3].CellType = objNumbercell;
                        // Only the last column gets an explicit width here; columns 1 and 2 keep
                        // their current widths.
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Six columns, the last being a Yes/No choice. The taller header row set at the
                // end of this case gives room for the long labels.
                case "LTCG_DeemedInc":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 6;
                        grbITRDetails.Text = "LTCG - Deemed CG Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        string[] arrLCTGSec9d = { "54D", "54G", "54GA" };
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objLTCGCombo = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objLTCGCombo.Items = arrLCTGSec9d;
                        sprITRDetails_Sheet1.Columns[1].CellType = objLTCGCombo;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
                        // A second fixed list, used only by the final column of this case.
                        string[] arrYesOrNo = { "Yes", "No" };
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objYesNoCombo = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objYesNoCombo.Items = arrYesOrNo;
                        sprITRDetails_Sheet1.Columns[5].CellType = objYesNoCombo;
                        sprITRDetails_Sheet1.Columns[5].Width = 15f;

                        // An 840-wide box lets the six columns fit; the grid becomes 830 wide
                        // after the final width step.
                        grbITRDetails.Size = new System.Drawing.Size(840, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        // Header height is changed here and in a few other cases. This method does
                        // not reset it in the remaining cases, so it is left as the sheet already
                        // has it.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Nine-column layout for immovable property transfers, with buyer identity, share,
                // amount and address fields and an editable state picker.
                case "LTCG_Land":
                    {
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objStateCombo = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        // Items come from the shared TPITRMod1.arrStateList. Editable lets the
                        // user type a value not in the list, and MaxDrop limits the drop-down to
                        // 10 visible rows.
                        objStateCombo.Items = TPITRMod1.arrStateList;
                        objStateCombo.MaxDrop = 10;
                        objStateCombo.ListOffset = 0;
                        objStateCombo.ListWidth = 0;
                        objStateCombo.Editable = true;

                        // The count is set after the state editor is built but before any column
                        // is touched, so columns 2 to 8 exist when they are configured below.
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "LTCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 100;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[1].Width = 100;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[2].Width = 100;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[3].Width = 100;
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[4].Width = 100;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[5].Width = 100;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[6].Width = 150;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[7].Width = 100;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = objStateCombo;
                        sprITRDetails_Sheet1.Columns[8].Width = 100;
                        grbITRDetails.Size = new System.Drawing.Size(840, 196);
                        // 114 + 107 evaluates to 221, the same point the other cases use.
                        grbITRDetails.Location = new System.Drawing.Point(391, 114 + 107);
                        break;
                    }

                // Three columns: a property number as a whole number, a section from a four-item
                // list that adds 54EC to the three-item list used elsewhere, and an amount.
                case "LTCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        // PropertyNo uses the numeric editor here, while the property layouts take
                        // the same number in a text column.
                        sprITRDetails_Sheet1.Columns[0].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section";
                        string[] arrLCTGSec9dd = { "54D", "54EC", "54G", "54GA" };
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objLTCGCombold = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objLTCGCombold.Items = arrLCTGSec9dd;
                        sprITRDetails_Sheet1.Columns[1].CellType = objLTCGCombold;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Both tags share one slump-sale layout of two fair-value columns.
                case "STCG_2a":
                case "LTCG_2a":
                    {
                        sprITRDetails_Sheet1.ColumnCount = 2;
                        // Fixes the grid to a single entry row for this layout. Cases that do not
                        // set RowCount leave the existing count unchanged.
                        sprITRDetails_Sheet1.RowCount = 1;
                        grbITRDetails.Text = "From slump sale";
                        sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                        sprITRDetails_Sheet1.Columns[0].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[1].Width = 120f;

                        // No Location is set in this case, so the group box stays where it was. A
                        // width of 440 gives a 430-wide grid.
                        grbITRDetails.Size = new System.Drawing.Size(440, 196);

                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Same first five columns as LTCG_DeemedInc without the final Yes/No column; the
                // group box keeps the 840 width.
                case "STCG_DeemedCG":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "STCG Deemed CG Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        string[] arrLTCGSec = { "54D", "54G", "54GA" };
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objLTCGComboA = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objLTCGComboA.Items = arrLTCGSec;
                        sprITRDetails_Sheet1.Columns[1].CellType = objLTCGComboA;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;

                        grbITRDetails.Size = new System.Drawing.Size(840, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);

                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // Sets no column count and relies on the two-column reset. The section list has
                // three items.
                case "STCG_6FDed":
                    {
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section";
                        string[] arrLCTGSecC = { "54D", "54G", "54GA" };
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objLTCGComboc = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objLTCGComboc.Items = arrLCTGSecC;
                        sprITRDetails_Sheet1.Columns[0].CellType = objLTCGComboc;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Same shape as LTCG_LandDed, but its section list leaves out 54EC.
                case "STCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        sprITRDetails_Sheet1.Columns[0].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section";
                        string[] arrLCTGSec30dd = { "54D", "54G", "54GA" };
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objLTCGComb = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objLTCGComb.Items = arrLCTGSec30dd;
                        sprITRDetails_Sheet1.Columns[1].CellType = objLTCGComb;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Nine-column property layout matching LTCG_Land except for the caption. Here the
                // count is set first and the state combo is built afterwards, with the same
                // settings.
                case "STCG_Land":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objStateComboo = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objStateComboo.Items = TPITRMod1.arrStateList;
                        objStateComboo.MaxDrop = 10;
                        objStateComboo.ListOffset = 0;
                        objStateComboo.ListWidth = 0;
                        objStateComboo.Editable = true;

                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 100;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[1].Width = 100;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[2].Width = 100;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[3].Width = 100;
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[4].Width = 100;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[5].Width = 100;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[6].Width = 150;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[7].Width = 100;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = objStateComboo;
                        sprITRDetails_Sheet1.Columns[8].Width = 100;
                        grbITRDetails.Size = new System.Drawing.Size(840, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // A nature-and-amount pair in the two-column default. The amount column sets no
                // width here, so it keeps the width it already has.
                case "PL_TR_OOR":
                    {
                        grbITRDetails.Text = "Other operating revenues (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Same two-column nature and amount shape as PL_TR_OOR, with a different caption.
                case "PL_TR_ODE":
                    {
                        grbITRDetails.Text = "Other direct expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Nature comes from an editable combo, so the user may pick one of the four listed
                // natures or type another one.
                case "PL_AOI":
                    {
                        grbITRDetails.Text = "Any Other Income (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        string[] arrAOI = { "Other", "Liabilities written back", "Amount of interest due or received from partnership firm", "Amount of remuneration due or received from partnership firm" };
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objAOICombo = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objAOICombo.Items = arrAOI;
                        objAOICombo.ListOffset = 0;
                        objAOICombo.ListWidth = 0;
                        // MaxDrop of 20 lets all four items show without scrolling.
                        objAOICombo.MaxDrop = 20;
                        objAOICombo.Editable = true;
                        sprITRDetails_Sheet1.Columns[0].CellType = objAOICombo;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;

                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Text nature and numeric amount, the same shape as the other PL_ nature cases.
                case "PL_OthEx":
                    {
                        grbITRDetails.Text = "Other Expenses (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // The first column holds a PAN as free text; the cell type set here applies no
                // format check.
                case "PL_BadD":
                    {
                        grbITRDetails.Text = "Bad Debts (specify PAN and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "PAN";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Ten columns for entries without a PAN: a name, a six-part address, state and
                // country pickers, a PIN and an amount.
                case "PL_OthBadD":
                    {
                        // Raising the count to ten creates columns 2 to 9 before they are labelled
                        // below.
                        sprITRDetails_Sheet1.Columns.Count = 10;
                        grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";
                        sprITRDetails_Sheet1.Columns[0].Label = "Name";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
                        sprITRDetails_Sheet1.Columns[1].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
                        sprITRDetails_Sheet1.Columns[2].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
                        sprITRDetails_Sheet1.Columns[3].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
                        sprITRDetails_Sheet1.Columns[4].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
                        sprITRDetails_Sheet1.Columns[5].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;

                        sprITRDetails_Sheet1.Columns[6].Label = "State";
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objComboState = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objComboState.Items = TPITRMod1.arrStateList;
                        objComboState.MaxDrop = 10;
                        objComboState.ListOffset = 0;
                        objComboState.ListWidth = 0;
                        objComboState.Editable = true;
                        sprITRDetails_Sheet1.Columns[6].CellType = objComboState;

                        sprITRDetails_Sheet1.Columns[6].Width = 100f;

                        sprITRDetails_Sheet1.Columns[7].Label = "Country";
                        // Country items come from the shared TPITRMod1.arrCountryList and, like
                        // the state column, accept typed values.
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objComboCntry = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objComboCntry.Items = TPITRMod1.arrCountryList;
                        objComboCntry.MaxDrop = 10;
                        objComboCntry.ListOffset = 0;
                        objComboCntry.ListWidth = 0;
                        objComboCntry.Editable = true;
                        sprITRDetails_Sheet1.Columns[7].CellType = objComboCntry;

                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "PIN";
                        sprITRDetails_Sheet1.Columns[8].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[8].Width = 50f;
                        sprITRDetails_Sheet1.Columns[9].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[9].CellType = objNumbercell;

                        // A 912 by 193 group box gives a 902-wide grid after the final width step.
                        grbITRDetails.Size = new System.Drawing.Size(912, 193);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);

                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                // The only case that shows the label and text box hidden at the top of the method.
                case "PL_44AE":
                    {
                        lbl44AESal.Visible = true;

                        txtSalRemrtnToPartnerFirm.Visible = true;
                        // Five columns for the goods-carriage schedule.
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                        sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
                        // The ownership choice is limited to three fixed values.
                        string[] arrSalMeth = { "OWN", "LEASE", "HIRED" };
                        FarPoint.Win.Spread.CellType.ComboBoxCellType objSalMethComb = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objSalMethComb.Items = arrSalMeth;
                        sprITRDetails_Sheet1.Columns[1].CellType = objSalMethComb;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                        sprITRDetails_Sheet1.Columns[2].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[2].Width = 110f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                        sprITRDetails_Sheet1.Columns[3].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[3].Width = 180f;
                        // The header only describes the presumptive rule, and the column is a
                        // plain numeric cell, so this method computes nothing from tonnage or
                        // months. Under the rule in the label, 15 MT for 12 months gives 1000 × 15
                        // × 12 = 180000, while a carriage of 12 MT or less held for 12 months
                        // gives 7500 × 12 = 90000.
                        sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
                        sprITRDetails_Sheet1.Columns[4].CellType = objNumbercell;
                        sprITRDetails_Sheet1.Columns[4].Width = 370f;

                        grbITRDetails.Size = new System.Drawing.Size(912, 210);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);

                        // A taller header of 60, since this case carries the longest labels.
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60f;

                        break;
                    }

                // A nature-and-amount pair like the PL_ cases.
                case "BP_Exempt":
                    {
                        grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = objStextCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                // Two fixed rows with the nature text prefilled and the nature column locked, so
                // only the amounts are entered.
                case "BP_IncCredited":
                    {
                        grbITRDetails.Text = "Income Creadited to Other Sources";
                        // The row count must be 2 before the two Cells assignments below, since
                        // they write rows 0 and 1.
                        sprITRDetails_Sheet1.RowCount = 2;
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        // No cell type is set for column 0 here. Locking keeps the prefilled texts
                        // from being edited.
                        sprITRDetails_Sheet1.Columns[0].Locked = true;

                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = objNumbercell;
                        // Prefills the two fixed natures, so both rows carry their text before
                        // ITRDetailsLoad runs.
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";

                        grbITRDetails.Size = new System.Drawing.Size(540, 196);

                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }
            }
            // Grid width follows the group box width minus 10: 540 gives 530, 840 gives 830 and
            // 912 gives 902. An unmatched tag sets no size, so the grid matches the box's current
            // width.
            sprITRDetails.Width = Conversions.ToInteger(grbITRDetails.Width - 10);

            // Called after all layout, so the load step works against the columns and cell types
            // set above. It runs for every tag, including unmatched ones.
            ITRDetailsLoad();
        }


    }
}
