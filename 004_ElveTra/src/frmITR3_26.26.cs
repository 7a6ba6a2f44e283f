/*
 * Event handlers for a form's FarPoint Spread grids and its row context menu. Advance handlers add
 * a row whenever the user moves forward past a grid's edge, so entry can continue without a
 * separate insert. Combo and key handlers split a "code - text" entry into two neighbouring cells.
 * sprOS2_Change keeps txtDTAA as a running total of one grid column, and the two button handlers
 * copy a text box figure into a fixed cell of a summary grid. The menu handlers act on whichever
 * grid TPITRMod1.activeSpread points to and then rerun that grid's _Change handler so its totals
 * are recomputed.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// Splits column 0 at the dash: the part before goes to column 1 and the part after stays
        /// in column 0, so "12 - Rent" becomes column 1 "12" and column 0 "Rent". Pieces after a
        /// second dash are dropped, and the new column 0 holds no dash, so later key-ups leave the
        /// row alone until it is edited again.
        /// </summary>
        private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-")[1]);
            }
        }

        /// <summary>
        /// AdvanceNext is true only when the user moves forward off the grid's edge, so moving
        /// backward never adds rows; checked makes an int overflow throw instead of wrapping to a
        /// negative count.
        /// </summary>
        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAG_Sheet1.RowCount = checked(sprITR2SchFAG_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Same split as the FAF key handler but with the opposite cell order: the part before the
        /// dash stays in column 0 and the part after goes to column 1.
        /// </summary>
        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                val = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-")[1]);
            }
        }

        /// <summary>
        /// Uses the same order as the combo close-up handler, so a code typed or pasted into column
        /// 0 is split on the next key press.
        /// </summary>
        private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-")[1]);
            }
        }

        /// <summary>
        /// Puts the pieces the other way round from KeyDown: the part before the dash goes to
        /// column 1. If KeyDown has already split the same row, column 0 holds no dash and this
        /// handler does nothing.
        /// </summary>
        private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-")[1]);
            }
        }

        private void sprSTCG4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSTCG4_Sheet1.RowCount = checked(sprSTCG4_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// In this grid the combo is in column 2: the part before the dash stays there and the part
        /// after goes to column 3.
        /// </summary>
        private void sprSTCG4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                val = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(val, "-")[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(val, "-")[1]);
            }
            // Runs even when no dash was found, so focus always moves to column 1 of the row once
            // the list closes.
            sprSTCG4_Sheet1.SetActiveCell(e.Row, 1);
        }

        private void spr80RA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80RA_Sheet1.RowCount = checked(spr80RA_Sheet1.RowCount + 1);
            }
        }

        private void sprDeduct9_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDeduct9_Sheet1.RowCount = checked(sprDeduct9_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Part before the dash goes to column 1 and the part after stays in column 0, as in the
        /// FAF key handler; focus then moves to column 2 of the same row.
        /// </summary>
        private void sprDeduct9_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprDeduct9_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                val = sprDeduct9_Sheet1.Cells[e.Row, 0].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-")[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-")[1]);
            }
            sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// The cell at row 57, column 4 shows the typed text as a button caption, while its Value
        /// holds Conversion.Val of that text, which reads only the leading number, so "1500abc"
        /// stores 1500 and non-numeric text stores 0.
        /// </summary>
        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            var ButtonCellType = new ButtonCellType();
            ButtonCellType.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[57, 4].CellType = ButtonCellType;
            sprSTCG_Sheet1.Cells[57, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            // Null sender and args are passed, so sprSTCG_Change must not read them; it recomputes
            // the grid with the new cell value.
            sprSTCG_Change(null, null);
        }

        /// <summary>
        /// Same pattern as btnSTCG4_Click for the LTCG grid at row 69, column 4; hiding the panel
        /// first does not affect the values read, since the text box is still read afterwards.
        /// </summary>
        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            pnlLTCG9.Visible = false;
            var ButtonCellType = new ButtonCellType();
            ButtonCellType.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[69, 4].CellType = ButtonCellType;
            sprLTCG_Sheet1.Cells[69, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
            sprLTCG_Change(null, null);
        }

        private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSOther_Sheet1.RowCount = checked(sprOSOther_Sheet1.RowCount + 1);
            }
        }

        private void sprOSSI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSSI_Sheet1.RowCount = checked(sprOSSI_Sheet1.RowCount + 1);
            }
        }

        private void sprOSPTI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSPTI_Sheet1.RowCount = checked(sprOSPTI_Sheet1.RowCount + 1);
            }
        }

        private void sprOS2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOS2_Sheet1.RowCount = checked(sprOS2_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Rebuilds the total from "0" on every change, keeping the running sum as text and
        /// reparsing it with Val on each row. The short loop counter makes the checked cast throw
        /// if the grid has more than 32767 non-empty rows; with no rows the loop is skipped and the
        /// total stays 0.
        /// </summary>
        private void sprOS2_Change(object sender, ChangeEventArgs e)
        {
            txtDTAA.Text = Conversions.ToString(0);
            var loopTo = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                // Comparisons are exact and case-sensitive. For "Non-Resident", a row with "Yes"
                // in column 6 adds its column 0 value, while a "No" row resets the total, dropping
                // earlier rows: rows (100, Yes), (50, No), (30, Yes) give 100, 0, then 30.
                if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "Yes", false) == 0)
                {
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 0].Value)));
                }
                else if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "No", false) == 0)
                {
                    txtDTAA.Text = Conversions.ToString(0);
                }
                else
                {
                    // Any other residence status, or a column 6 that is neither "Yes" nor "No",
                    // adds the row's column 0 value unconditionally.
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 0].Value)));
                }
            }
        }

        /// <summary>
        /// The combo is in column 2: the part before the dash stays there and the part after goes
        /// to column 3.
        /// </summary>
        private void sprOS2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                val = sprOS2_Sheet1.Cells[e.Row, 2].Text;
                sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(val, "-")[0]);
                sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(val, "-")[1]);
            }
        }

        /// <summary>
        /// Works on whichever grid TPITRMod1.activeSpread holds at the time, and does not rerun any
        /// _Change handler.
        /// </summary>
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // For sprHouseProperty, the menu removes columns rather than rows, and the last header
            // is renumbered from the remaining count: with 4 columns left, the last header reads
            // "3".
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.ColumnCount) - Conversions.ToDouble(1.ToString()));
            }
            else
            {
                // After removing rows, the grid's own _Change handler is rerun by name so that
                // totals drop the deleted rows; a grid whose name is not listed gets no
                // recalculation.
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
                string name = TPITRMod1.activeSpread.Name;
                switch (name)
                {
                    case "sprSalary":
                        sprSalary_Change(null, null);
                        break;
                    case "sprOtherAllowanceDetails":
                        sprOtherAllowanceDetails_Change(null, null);
                        break;
                    // sprDTAA shares sprOS2_Change, so deleting from either grid recomputes
                    // txtDTAA.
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
                    case "spr80cccPensionfund":
                        spr80cccPensionfund_Change(null, null);
                        break;
                }
            }
        }
    }
}
