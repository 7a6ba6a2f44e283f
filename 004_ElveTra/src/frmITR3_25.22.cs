/*
 * Event handlers for the form's spreadsheet grids. Advance handlers add a row when the user moves
 * forward past the end of a sheet. ComboCloseUp and key handlers split a "code - description"
 * entry across two columns. Button handlers copy a text box value into a fixed cell and hide a
 * panel. The menu handlers insert or delete rows in the spread held in TPITRMod1.activeSpread and
 * then rerun that grid's Change handler so its totals are recomputed.
 */
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Splits column 0 of the active row at the first "-": the trimmed part before it goes to
        /// column 1 and the part after it stays in column 0. For example, "A1 - Rent" gives column
        /// 1 "A1" and column 0 "Rent". Any text after a second "-" is dropped. Split always returns
        /// at least two parts here because the text contains "-", so index 1 exists.
        /// </summary>
        private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
        {
            string text = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
            }
        }

        /// <summary>
        /// On a forward advance (AdvanceNext), the sheet grows by one row so typing can go on; a
        /// backward advance leaves it alone. All three locals point to the same sheet. The checked
        /// block throws OverflowException if RowCount is already int.MaxValue.
        /// </summary>
        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprITR2SchFAG_Sheet1;
                SheetView obj = sheetView;
                SheetView sheetView2 = sheetView;
                checked
                {
                    obj.RowCount = sheetView2.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// Same split as the key handlers, but on the row from the event and with the halves the
        /// other way round: the code before "-" stays in column 0 and the text after it goes to
        /// column 1.
        /// </summary>
        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
            }
        }

        /// <summary>
        /// Places the code in column 0 and the description in column 1, the opposite of
        /// sprITR2SchFAG_KeyUp. If this handler splits "A1 - Rent" first, column 0 no longer
        /// contains "-", so KeyUp on the same key press finds nothing to split.
        /// </summary>
        private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
        {
            string text = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
            }
        }

        /// <summary>
        /// Writes the part before "-" to column 1 and the part after it to column 0. This handler
        /// only acts if column 0 still contains "-" when the key is released.
        /// </summary>
        private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
        {
            string text = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
            }
        }

        /// <summary>
        /// Adds one row to sprSTCG4 on a forward advance, the same as the other Advance handlers.
        /// </summary>
        private void sprSTCG4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprSTCG4_Sheet1;
                SheetView obj = sheetView;
                SheetView sheetView2 = sheetView;
                checked
                {
                    obj.RowCount = sheetView2.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// Here the combo is in column 2, so the code stays in column 2 and the description goes to
        /// column 3. The active cell then moves back to column 1 of the same row, whether or not a
        /// split happened.
        /// </summary>
        private void sprSTCG4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-")[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-")[1]);
            }
            sprSTCG4_Sheet1.SetActiveCell(e.Row, 1);
        }

        /// <summary>
        /// Adds one row to spr80RA on a forward advance.
        /// </summary>
        private void spr80RA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = spr80RA_Sheet1;
                SheetView obj = sheetView;
                SheetView sheetView2 = sheetView;
                checked
                {
                    obj.RowCount = sheetView2.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// Adds one row to sprDeduct9 on a forward advance.
        /// </summary>
        private void sprDeduct9_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprDeduct9_Sheet1;
                SheetView obj = sheetView;
                SheetView sheetView2 = sheetView;
                checked
                {
                    obj.RowCount = sheetView2.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// The part before "-" goes to column 1 and the part after it to column 0. Focus then moves
        /// to column 2 of the row, even when the text has no "-".
        /// </summary>
        private void sprDeduct9_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            if (sprDeduct9_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                text = sprDeduct9_Sheet1.Cells[e.Row, 0].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
            }
            sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Shows the DTAA amount as the caption of a button cell at row 60, column 4 of sprSTCG.
        /// The cell's value comes from Conversion.Val, so "1500abc" stores 1500 and non-numeric
        /// text stores 0. The panel is hidden, and then sprSTCG_Change is called with null
        /// arguments so the sheet's totals take in the new value.
        /// </summary>
        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            ButtonCellType buttonCellType = new ButtonCellType();
            buttonCellType.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[60, 4].CellType = buttonCellType;
            sprSTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            sprSTCG_Change(null, null);
        }

        /// <summary>
        /// Works like btnSTCG4_Click for sprLTCG at row 163, column 4, except that the panel is
        /// hidden before the cell is updated.
        /// </summary>
        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            pnlLTCG9.Visible = false;
            ButtonCellType buttonCellType = new ButtonCellType();
            buttonCellType.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[163, 4].CellType = buttonCellType;
            sprLTCG_Sheet1.Cells[163, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
            sprLTCG_Change(null, null);
        }

        /// <summary>
        /// Adds one row to sprOSOther on a forward advance.
        /// </summary>
        private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprOSOther_Sheet1;
                SheetView obj = sheetView;
                SheetView sheetView2 = sheetView;
                checked
                {
                    obj.RowCount = sheetView2.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// Adds one row to sprOSSI on a forward advance.
        /// </summary>
        private void sprOSSI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprOSSI_Sheet1;
                SheetView obj = sheetView;
                SheetView sheetView2 = sheetView;
                checked
                {
                    obj.RowCount = sheetView2.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// Adds one row to sprOSPTI on a forward advance.
        /// </summary>
        private void sprOSPTI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprOSPTI_Sheet1;
                SheetView obj = sheetView;
                SheetView sheetView2 = sheetView;
                checked
                {
                    obj.RowCount = sheetView2.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// Adds one row to sprOS2 on a forward advance.
        /// </summary>
        private void sprOS2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprOS2_Sheet1;
                SheetView obj = sheetView;
                SheetView sheetView2 = sheetView;
                checked
                {
                    obj.RowCount = sheetView2.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// Rebuilds the total in txtDTAA from column 0 of sprOS2. The running total is kept as text
        /// and parsed again with Conversion.Val on each row.
        /// </summary>
        private void sprOS2_Change(object sender, ChangeEventArgs e)
        {
            txtDTAA.Text = Conversions.ToString(0);
            // On an empty sheet this is -1, so the loop is skipped and the total stays 0. The
            // checked cast throws if the row count does not fit in a short.
            short num = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
            short num2 = 0;
            while (true)
            {
                short num3 = num2;
                short num4 = num;
                if (num3 > num4)
                {
                    break;
                }
                // Both string comparisons are case-sensitive, and because of the non-short-circuit
                // & both are always evaluated. A row is added when the status is "Non-Resident"
                // and column 6 is "Yes".
                if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[num2, 6].Text, "Yes", false) == 0)
                {
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[num2, 0].Value)));
                }
                else if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[num2, 6].Text, "No", false) == 0)
                {
                    // For a non-resident, a "No" row resets the running total and drops the rows
                    // already summed. Tracing Non-Resident rows (100, Yes), (50, No), (30, Yes)
                    // gives 100, then 0, then 30.
                    txtDTAA.Text = Conversions.ToString(0);
                }
                else
                {
                    // Reached when the status is not "Non-Resident", or when column 6 is neither
                    // "Yes" nor "No". Every such row's column 0 value is added.
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[num2, 0].Value)));
                }
                checked
                {
                    num2 = (short)unchecked((ushort)(num2 + 1));
                }
            }
        }

        /// <summary>
        /// Splits a "code - description" entry in column 2: the code stays in column 2 and the
        /// description goes to column 3.
        /// </summary>
        private void sprOS2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprOS2_Sheet1.Cells[e.Row, 2].Text;
                sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-")[0]);
                sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-")[1]);
            }
        }

        /// <summary>
        /// Inserts rows into whichever spread TPITRMod1.activeSpread currently refers to, so that
        /// field must already be set before this menu is used.
        /// </summary>
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        /// <summary>
        /// Deletes from the spread in TPITRMod1.activeSpread and then reruns that grid's Change
        /// handler so its totals match the remaining rows.
        /// </summary>
        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // sprHouseProperty keeps its entries as columns, so columns are deleted here instead
            // of rows. The last column header is then relabelled as ColumnCount - 1; with 4
            // columns left, column index 3 is labelled "3". The method returns early, so no Change
            // handler runs for this grid.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                Column column = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1));
                double columnCount = sprHouseProperty_Sheet1.ColumnCount;
                int num = 1;
                column.Label = Conversions.ToString(columnCount - Conversions.ToDouble(num.ToString()));
                return;
            }
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            // The switch matches names exactly and case-sensitively. Spreads not listed here get
            // their rows deleted but nothing recalculated.
            string name = TPITRMod1.activeSpread.Name;
            switch (name)
            {
                case "sprSalary":
                    sprSalary_Change(null, null);
                    break;
                case "sprOtherAllowanceDetails":
                    sprOtherAllowanceDetails_Change(null, null);
                    break;
                // The spread named sprDTAA is recalculated through sprOS2_Change, the same handler
                // used for sprOS2.
                case "sprDTAA":
                    sprOS2_Change(null, null);
                    break;
                case "sprDeduction":
                    sprDeduction_Change(null, null);
                    break;
                case "spr80GA":
                    spr80GA_Change(null, null);
                    break;
                case "spr80GB":
                    spr80GB_Change(null, null);
                    break;
                case "spr80GC":
                    spr80GC_Change(null, null);
                    break;
                case "spr80GD":
                    spr80GD_Change(null, null);
                    break;
                case "spr80GGA":
                    spr80GGA_Change(null, null);
                    break;
                case "sprIncChargebleIT3":
                    sprIncChargebleIT3_Change(null, null);
                    break;
                case "sprAdvanceTax":
                    sprAdvanceTax_Change(null, null);
                    break;
                case "sprTDS16":
                    sprTDS16_Change(null, null);
                    break;
                case "sprTDS16A":
                    sprTDS16A_Change(null, null);
                    break;
                case "sprTDS26QB":
                    sprTDS26QB_Change(null, null);
                    break;
                case "sprTCS":
                    sprTCS_Change(null, null);
                    break;
                case "sprITR2SchdTR":
                    sprITR2SchdTR_Change(null, null);
                    break;
                case "sprOSOther":
                    sprOSOther_Change(null, null);
                    break;
                case "sprOS2":
                    sprOS2_Change(null, null);
                    break;
                case "sprSchUD":
                    sprSchUD_Change(null, null);
                    break;
                case "sprOtherExemptDetails":
                    sprOtherExemptDetails_Change(null, null);
                    break;
                case "sprSch10AA":
                    sprSch10AA_Change(null, null);
                    break;
                case "sprSchIFPartenerDetail":
                    sprSchIFPartenerDetail_Change(null, null);
                    break;
                case "sprCG112A":
                    sprCG112A_Change(null, null);
                    break;
                case "sprCG115AD":
                    sprCG115AD_Change(null, null);
                    break;
                case "spr80RA":
                    spr80RA_Change(null, null);
                    break;
                case "sprPTI":
                    sprPTI_Change(null, null);
                    break;
                case "sprVDA":
                    sprVDA_Change(null, null);
                    break;
            }
        }
    }
}
