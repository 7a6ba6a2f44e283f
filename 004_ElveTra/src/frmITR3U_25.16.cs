/*
 * Event handlers for the form's FarPoint Spread grids. Advance handlers add a row when the user
 * moves forward past the grid's end. Combo and key handlers split a cell holding "code - text"
 * into two columns. The two button handlers copy a panel's textbox into a button cell on a
 * capital-gains sheet, then re-run that sheet's Change handler. The row menu inserts or deletes in
 * TPITRMod1.activeSpread, then calls the matching Change handler so totals are recomputed.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
        {
            string text = "";
            // The Contains check guarantees that Split returns at least two parts, so index [1] is
            // in range. Any text after a second dash is dropped. In this handler the parts go the
            // other way round from the FAG combo handler: "A01 - Land" puts "A01" in column 1 and
            // "Land" in column 0.
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true when the user moves forward out of the last cell. The sheet then
            // grows by one row, so entry can continue without a separate insert step.
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprITR2SchFAG_Sheet1;
                // Both variables refer to the same sheet, so this is simply RowCount + 1. The
                // checked context throws on overflow instead of wrapping.
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            // Column 0 gets the part before the first dash and column 1 the part after it, each
            // trimmed. For example, "A01 - Land" becomes "A01" and "Land".
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
        {
            string text = "";
            // KeyDown and KeyUp both fire for one key press. Once KeyDown has split "A01 - Land"
            // into "A01" and "Land", column 0 has no dash left, so KeyUp leaves it alone. KeyUp
            // only acts if column 0 still contains a dash.
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
        {
            string text = "";
            // This writes the reverse layout to KeyDown: the part before the dash goes to column 1
            // and the part after it to column 0.
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSTCG4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprSTCG4_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprSTCG4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            // Here the combo sits in column 2, and its split goes into columns 2 and 3.
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }

            // This runs whether or not a split happened. It puts the cursor back on column 1 of
            // the edited row.
            sprSTCG4_Sheet1.SetActiveCell(e.Row, 1);
        }

        private void spr80RA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = spr80RA_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprDeduct9_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprDeduct9_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprDeduct9_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            // The code part goes to column 1 and the text after the dash replaces column 0. The
            // active cell then moves to column 2 of the same row.
            if (sprDeduct9_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                text = sprDeduct9_Sheet1.Cells[e.Row, 0].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }

            sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            // The button cell shows the textbox text as its caption, while Value holds its numeric
            // reading from Val. That reading keeps only the leading number, so "12abc" gives 12
            // and "" gives 0.
            ButtonCellType buttonCellType = new ButtonCellType();
            buttonCellType.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[60, 4].CellType = buttonCellType;
            sprSTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            // This recomputes the STCG sheet with the new value in row 60, column 4. The sender
            // and event arguments are null because the handler is called directly, not by the
            // grid.
            sprSTCG_Change(null, null);
        }

        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            // The panel is hidden before the cell is updated here. The order has no effect on the
            // values written to row 163, column 4.
            pnlLTCG9.Visible = false;
            ButtonCellType buttonCellType = new ButtonCellType();
            buttonCellType.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[163, 4].CellType = buttonCellType;
            sprLTCG_Sheet1.Cells[163, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
            sprLTCG_Change(null, null);
        }

        private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprOSOther_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprOSSI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprOSSI_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprOSPTI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprOSPTI_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprOS2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprOS2_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprOS2_Change(object sender, ChangeEventArgs e)
        {
            // The total is rebuilt from zero on every call, so repeated calls do not accumulate.
            // With no non-empty rows, lastRow is -1 and the result stays 0.
            txtDTAA.Text = Conversions.ToString(0);
            // The checked short cast throws if the non-empty row count goes past the range of a
            // short.
            short lastRow = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
            for (short row = 0; row <= lastRow; row = checked((short)(row + 1)))
            {
                // For a "Non-Resident" status, column 6 decides each row. "Yes" adds column 0, and
                // "No" resets the running total to 0, discarding the rows before it. Any other
                // status, or other column 6 text, falls through to the else branch and adds column
                // 0. Example for a non-resident: Yes 100, No 50, Yes 30 gives 100, then 0, then
                // 30.
                if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[row, 6].Text, "Yes", false) == 0)
                {
                    // The running total is kept as text in txtDTAA. Each step reads it back with
                    // Val, adds the row's value and writes the result back.
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(sprOS2_Sheet1.Cells[row, 0].Value));
                }
                else if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[row, 6].Text, "No", false) == 0)
                {
                    txtDTAA.Text = Conversions.ToString(0);
                }
                else
                {
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(sprOS2_Sheet1.Cells[row, 0].Value));
                }
            }
        }

        private void sprOS2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            // This splits the combo text the same way as the other handlers, writing into columns
            // 2 and 3 of the edited row.
            if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprOS2_Sheet1.Cells[e.Row, 2].Text;
                sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            // The rows go into whichever grid TPITRMod1.activeSpread refers to when the menu is
            // clicked.
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // For sprHouseProperty, the delete command removes columns rather than rows. The last
            // remaining column header is then relabelled to ColumnCount - 1; with 4 columns left
            // it reads "3".
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                FarPoint.Win.Spread.Column column = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1));
                double num = sprHouseProperty_Sheet1.ColumnCount;
                int num2 = 1;
                // num2 makes a round trip through its string form only to yield 1.0, so the label
                // is the column count minus one.
                column.Label = Conversions.ToString(num - Conversions.ToDouble(num2.ToString()));
            }
            else
            {
                // After rows are deleted from the active grid, the handler for that grid's name is
                // called so totals that depend on it are recomputed. A grid name not listed here
                // is only reduced, with no recalculation.
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
                string name = TPITRMod1.activeSpread.Name;
                switch (name)
                {
                    // Deleting from sprDTAA recomputes through sprOS2_Change, which reads
                    // sprOS2_Sheet1.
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
                    // sprOS2 routes to the same handler as sprDTAA, so both names refresh txtDTAA.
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
                    case "sprSalary":
                        sprSalary_Change(null, null);
                        break;
                    case "sprOtherAllowanceDetails":
                        sprOtherAllowanceDetails_Change(null, null);
                        break;
                }
            }
        }
    }
}
