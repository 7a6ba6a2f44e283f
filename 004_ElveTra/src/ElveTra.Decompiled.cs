/*
 * Keeps this form's grids and total boxes in step with what the user enters. Combo and key
 * handlers split a chosen "code - description" entry at its hyphens into two neighbouring cells.
 * Mouse-down handlers store the grid last pressed in the static field TPITRMod1.activeSpread.
 * Advance handlers add a row when navigation runs forward off a sheet. Change handlers re-sum grid
 * columns into text boxes, and TextChanged handlers add text boxes into totals; txtTotalSTCG,
 * written by one handler, has its own handler that builds txtCGIncome. Most figures pass through
 * Conversion.Val, so blank or non-numeric text counts as 0.
 */
using System;
using System.CodeDom.Compiler;
using System.Drawing.Printing;
using System.IO.Compression;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using ElveTra.My;

namespace ElveTra
{
    [DesignerGenerated]
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Key-up split for the FAB grid, working on the active row. It runs on every key release,
        /// not only after a pick, so a hyphen typed or pasted into column 0 is split at once.
        /// </summary>
        private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                // Key-up handlers put the text before the first hyphen into column 1 and the text
                // after it into column 0, the reverse of the ComboCloseUp and KeyDown handlers.
                // With "A - B", column 1 becomes "A" and column 0 becomes "B". Split with limit -1
                // cuts at every hyphen and only pieces 0 and 1 are kept, so "A - B - C" loses "
                // C". Piece 1 always exists because the Contains check guarantees at least one
                // hyphen.
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this grid in the module-wide static field, so code reading
            // TPITRMod1.activeSpread sees the grid the user last pressed.
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }

        /// <summary>
        /// Uses e.Row, the row whose combo just closed, rather than ActiveRowIndex.
        /// </summary>
        private void sprSchITR2FAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                // The code before the first hyphen stays in column 0 and the trimmed text after it
                // goes to column 1. For example, "X - Y" gives "X" and "Y", because Trim drops the
                // spaces around the hyphen.
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            // Moves the active cell to column 2 of the same row, past the two filled cells,
            // whether or not a split happened.
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Key-down split in code-first order. Afterwards column 0 holds only the text before the
        /// first hyphen. A key-up check on the same cell would therefore find no hyphen and leave
        /// this order in place.
        /// </summary>
        private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Key-up counterpart for FAC, with the swapped column order described for FAB.
        /// </summary>
        private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        /// <summary>
        /// Same combo split as FAC, applied to the FAD grid, followed by the jump to column 2.
        /// </summary>
        private void sprSchITR2FAD_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Code-first key-down split for the FAD grid's active row.
        /// </summary>
        private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Description-first key-up split for FAD: piece 0 goes to column 1 and piece 1 to column
        /// 0.
        /// </summary>
        private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Combo split for the FAF grid, then focus moves to column 2.
        /// </summary>
        private void sprSchITR2FAF_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Code-first key-down split for FAF.
        /// </summary>
        private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Description-first key-up split for FAF.
        /// </summary>
        private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Combo split for FAG. Unlike its siblings, this handler does not call SetActiveCell, so
        /// the active cell stays where the combo was.
        /// </summary>
        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Code-first key-down split for FAG.
        /// </summary>
        private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Description-first key-up split for FAG.
        /// </summary>
        private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// The FAA handlers read and write sprSchITR2FAA_Sheet1. The same split is applied,
        /// followed by the jump to column 2.
        /// </summary>
        private void sprSchITR2FAA_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Description-first key-up split for FAA, with column 1 receiving the piece before the
        /// hyphen.
        /// </summary>
        private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
        {
            string source = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                source = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// The FA2, FA3 and FA4 grids have only this combo split here, on columns 0 and 1 of e.Row,
        /// followed by the move to column 2.
        /// </summary>
        private void sprSchITR2FA2_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA3_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA4_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                source = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// This grid's combo sits in column 10, so the code stays in column 10 and the text after
        /// the hyphen goes to column 11. Focus still moves to column 2, well left of the combo.
        /// </summary>
        private void sprITR2SchFAE_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string source = "";
            if (sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text.Contains("-"))
            {
                source = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(source, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAE_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Marks the FAA grid as the active spread for code that reads TPITRMod1.activeSpread.
        /// </summary>
        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

        /// <summary>
        /// Only forward advancing adds a row; moving backward past the edge leaves the row count
        /// alone. The checked addition throws OverflowException instead of wrapping if RowCount is
        /// already int.MaxValue.
        /// </summary>
        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16A_Sheet1.RowCount = checked(sprTDS16A_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Same row-append rule for the 26QB grid.
        /// </summary>
        private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS26QB_Sheet1.RowCount = checked(sprTDS26QB_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Same row-append rule for the TCS grid.
        /// </summary>
        private void sprTCS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTCS_Sheet1.RowCount = checked(sprTCS_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Recomputes the TCS total and, for each row, the figure in column 10 from the row's own
        /// amounts.
        /// </summary>
        private void sprTCS_Change(object sender, ChangeEventArgs e)
        {
            // Starts from a blank box, which Val reads as 0. If NonEmptyRowCount is 0, num is -1,
            // the loop never runs and the box stays blank.
            txtTotalTCS.Text = "";
            int num = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
            for (int index = 0; index <= num; index = checked(index + 1))
            {
                // The running sum lives in the text box itself: each pass parses the current Text,
                // adds columns 7 and 8 of this row and writes the result back. For rows (7=100,
                // 8=50) and (7=200, 8=0), the box ends at "350".
                txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 8].Value)));
                // CompareString with false compares in binary, case-sensitive form, so the label
                // must match exactly; "s - self" takes neither branch.
                if (Operators.CompareString(sprTCS_Sheet1.Cells[index, 0].Text, "S - Self", false) == 0)
                {
                    // For the "S - Self" label, column 10 = column 5 − column 7 − column 8. For
                    // example, 1000 − 300 − 200 gives 500.
                    sprTCS_Sheet1.Cells[index, 10].Value = RuntimeHelpers.GetObjectValue((object)(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 8].Value))));
                }
                if (Operators.CompareString(sprTCS_Sheet1.Cells[index, 0].Text, "O - Other Person", false) == 0)
                {
                    // For the "O - Other Person" label, only column 7 is taken from column 6;
                    // column 8 is not subtracted here.
                    sprTCS_Sheet1.Cells[index, 10].Value = RuntimeHelpers.GetObjectValue((object)(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 7].Value))));
                }
                // Negative results are clamped to 0, so 1000 − 900 − 200 = −100 is stored as 0.
                // Rows with neither label keep their existing column 10 value, but the clamp still
                // applies to it.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 10].Value)) < 0.0)
                {
                    sprTCS_Sheet1.Cells[index, 10].Value = RuntimeHelpers.GetObjectValue((object)0);
                }
            }
        }

        /// <summary>
        /// Sums column 9 of rows 0 to NonEmptyRowCount − 1 into txtTDS16A, using the same text-box
        /// accumulator, blank start and no clamp.
        /// </summary>
        private void sprTDS16A_Change(object sender, ChangeEventArgs e)
        {
            txtTDS16A.Text = "";
            int num = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            for (int index = 0; index <= num; index = checked(index + 1))
            {
                txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[index, 9].Value)));
            }
        }

        /// <summary>
        /// Unlike the other totals, this box starts at "0" rather than blank.
        /// </summary>
        private void sprTDS26QB_Change(object sender, ChangeEventArgs e)
        {
            txtSellerTDS.Text = Conversions.ToString(0);
            int num = checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
            for (int index = 0; index <= num; index = checked(index + 1))
            {
                // The cell value in column 10 is added as its stored object through late-bound
                // Operators.AddObject, not through Val, so the outcome depends on the type the
                // cell holds.
                txtSellerTDS.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(txtSellerTDS.Text), (object)sprTDS26QB_Sheet1.Cells[index, 10].Value));
            }
        }

        private void sprBBSDetail_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprBBSDetail_Sheet1.RowCount = checked(sprBBSDetail_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Rebuilds the business income from all five fields on every change, so whichever field
        /// raises this handler, the result is the same. The total is not clamped, so a loss in one
        /// field can make it negative.
        /// </summary>
        private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
        {
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text) + Conversion.Val(txtPFFromSpecifiedBusiness.Text) + Conversion.Val(txt115BBG.Text) + Conversion.Val(txtRawdiambusiness.Text));
        }

        /// <summary>
        /// Splits the house-property figure by sign between the income box and two cells of the
        /// current-year set-off grid, clearing the other side each time.
        /// </summary>
        private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            // Zero counts as income, so it is written to cell [1,1] and txtHPIncome, and the loss
            // cell [0,2] is cleared.
            if (Conversion.Val(txtHousePropIncome.Text) >= 0.0)
            {
                txtHPIncome.Text = Conversions.ToString(Conversion.Val(txtHousePropIncome.Text));
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = RuntimeHelpers.GetObjectValue((object)Conversion.Val(txtHousePropIncome.Text));
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = RuntimeHelpers.GetObjectValue((object)0);
            }
            else
            {
                // A loss is stored as a positive amount in cell [0,2]. For example, −20000 puts
                // 20000 there and sets both cell [1,1] and txtHPIncome to 0.
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = RuntimeHelpers.GetObjectValue((object)(-Conversion.Val(txtHousePropIncome.Text)));
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = RuntimeHelpers.GetObjectValue((object)0);
                txtHPIncome.Text = Conversions.ToString(0);
            }
            // Calls the set-off grid's Change handler directly after these writes so its figures
            // are recalculated; because both arguments are null, any use of sender or e in that
            // handler would meet null.
            sprCurrYearSetoff_Change(null, null);
        }

        /// <summary>
        /// Adds the other-income, special-rate and race-horse fields into txtTotalOtherSourceIncome
        /// without clamping.
        /// </summary>
        private void txtIncSplRate_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtTotalSch10AA_TextChanged(object sender, EventArgs e)
        {
            // Writes the value back through Val, so "12abc" becomes "12" and a blank box becomes
            // "0".
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text));
        }

        private void txtSTGCAppRate_TextChanged(object sender, EventArgs e)
        {
            // Adds the five short-term gain fields without clamping, so a negative total reaches
            // txtTotalSTCG and is only floored at 0 later in txtCGIncome.
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTGCAppRate.Text) + Conversion.Val(txtSTCGDTAARate.Text) + Conversion.Val(txtSTCG20Per.Text));
        }

        private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
        {
            // The sum of the four long-term fields is computed twice, once for the test and once
            // for the result. A total of zero or below shows "0"; for example, 5000 and −8000 give
            // −3000, which is shown as "0".
            if (Conversion.Val(txtLTCG15Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGDTAARate.Text) + Conversion.Val(txtLTCG125Per.Text) > 0.0)
            {
                txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG15Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGDTAARate.Text) + Conversion.Val(txtLTCG125Per.Text));
            }
            else
            {
                txtLTCG.Text = Conversions.ToString(0);
            }
        }

        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            // Combines the short-term and long-term totals under the same rule: only a positive
            // sum is shown, otherwise "0".
            if (Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text) > 0.0)
            {
                txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
            }
            else
            {
                txtCGIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtAmtTaxCredUs115JAA_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the credit amount into txtTaxPaid115JD through Val, so a blank source shows
            // "0".
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(txtAmtTaxCredUs115JAA.Text));
        }
    }
}
