/*
 * Event handlers for the spreadsheet grids and controls of a tax-return form. They recompute
 * derived cells and totals whenever a grid's contents change. Every cell is read through
 * Conversion.Val, so blank or non-numeric text counts as zero. Running totals are built up as text
 * in the matching text boxes. The Advance handlers grow their grids one row at a time, and the
 * MouseDown handlers record the last-clicked grid in the shared TPITRMod1.activeSpread field.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using System.Runtime.CompilerServices;


namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// Rebuilds the whole HRA column (column 1) on any change, working top to bottom because
        /// later rows read the rows written above them. Example, non-Metro: rows 4 and 5 are 30000
        /// and 10000, so row 3 is 40000 and the deduction is 4000. With row 2 at 15000, row 6 is
        /// 11000 and row 7 is 16000. Row 8 then gets TPITRMod1.GetMinimum of row 1, 11000 and
        /// 16000.
        /// </summary>
        private void sprHRACalculation_Change(object sender, ChangeEventArgs e)
        {
            // Stays 0 unless row 3 is positive, so a zero or negative base subtracts nothing from
            // row 2.
            double var_HRA = 0D;
            // Row 3 is the sum of rows 4 and 5; both the 10% figure and the 50%/40% figure below
            // are taken from it.
            sprHRACalculation_Sheet1.Cells[3, 1].Text = Convert.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Text) + Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Text));
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0D)
            {
                // Math.Round with no mode rounds halves to the even neighbour, so 4000.5 becomes
                // 4000.
                var_HRA = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1D);
            }

            // Row 2 is read from Value rather than Text, unlike the other input rows.
            sprHRACalculation_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value)) - var_HRA;
            // Clamps a negative difference to zero, so row 6 never goes below 0 and the minimum
            // taken on row 8 cannot go negative through it.
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0D)
            {
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Convert.ToString(0);
            }

            // Binary, case-sensitive comparison: only the exact text "Metro" selects 50%; anything
            // else, including a blank cell, gets 40%.
            if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", false) == 0)
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Convert.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5D));
            }
            else
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Convert.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4D));
            }

            // The result is written as text, and the next line parses it again for the text box.
            sprHRACalculation_Sheet1.Cells[8, 1].Text = Convert.ToString(TPITRMod1.GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));
            // Goes through Conversion.Val so a blank row 8 shows as "0" rather than empty.
            txtTotalHRA.Text = Convert.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text));
        }

        /// <summary>
        /// Adds one row whenever the grid reports a forward advance (AdvanceNext), so the user can
        /// keep tabbing into fresh rows without a fixed row limit. The other Advance handlers below
        /// do the same for their own grids.
        /// </summary>
        private void sprInt80EEB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EEB_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80EEA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EEA_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80EE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EE_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80E_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80E_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Stores this grid in the shared TPITRMod1.activeSpread field; each MouseDown handler here
        /// overwrites it, so it always holds the grid clicked last.
        /// </summary>
        private void sprInt80E_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80E;
        }

        private void sprInt80EE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EE;
        }

        private void sprInt80EEA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEA;
        }

        private void sprInt80EEB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEB;
        }

        /// <summary>
        /// Re-adds column 6 of every row up to NonEmptyRowCount into txtTot80E. Example: cells
        /// 1500, blank and 2500 give "4000".
        /// </summary>
        private void sprInt80E_Change(object sender, ChangeEventArgs e)
        {
            // Clearing first matters: Conversion.Val of "" is 0, so the first addition starts from
            // zero instead of a stale total.
            txtTot80E.Text = "";
            var loopTo = sprInt80E_Sheet1.NonEmptyRowCount - 1;
            // The running total lives in the text box itself and is re-parsed on each pass; the
            // counter is a short, cast from the row count.
            for (short i = 0, loopTo1 = (short)loopTo; i <= loopTo1; i++)
                txtTot80E.Text = Convert.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[i, 6].Value)));
        }

        /// <summary>
        /// Same summing pattern over column 6, totalled into txtTot80EE.
        /// </summary>
        private void sprInt80EE_Change(object sender, ChangeEventArgs e)
        {
            txtTot80EE.Text = "";
            var loopTo = sprInt80EE_Sheet1.NonEmptyRowCount - 1;
            for (short i = 0, loopTo1 = (short)loopTo; i <= loopTo1; i++)
                txtTot80EE.Text = Convert.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[i, 6].Value)));
        }

        /// <summary>
        /// Same summing pattern over column 6, totalled into txtTot80EEA.
        /// </summary>
        private void sprInt80EEA_Change(object sender, ChangeEventArgs e)
        {
            txtTot80EEA.Text = "";
            var loopTo = sprInt80EEA_Sheet1.NonEmptyRowCount - 1;
            for (short i = 0, loopTo1 = (short)loopTo; i <= loopTo1; i++)
                txtTot80EEA.Text = Convert.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[i, 6].Value)));
        }

        /// <summary>
        /// Same summing pattern over column 6, totalled into txtTot80EEB.
        /// </summary>
        private void sprInt80EEB_Change(object sender, ChangeEventArgs e)
        {
            txtTot80EEB.Text = "";
            var loopTo = sprInt80EEB_Sheet1.NonEmptyRowCount - 1;
            for (short i = 0, loopTo1 = (short)loopTo; i <= loopTo1; i++)
                txtTot80EEB.Text = Convert.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[i, 6].Value)));
        }

        private void spr80DHealthIns1a_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns1a_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns1b_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns1b_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns2a_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns2a_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns2b_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns2b_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Each of the four health-insurance grids registers itself as the active spread when
        /// clicked.
        /// </summary>
        private void spr80DHealthIns1a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1a;
        }

        private void spr80DHealthIns2a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2a;
        }

        private void spr80DHealthIns1b_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1b;
        }

        private void spr80DHealthIns2b_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2b;
        }

        /// <summary>
        /// The health-insurance grids are summed from column 2, not column 6; each of the four
        /// writes to its own text box.
        /// </summary>
        private void spr80DHealthIns1a_Change(object sender, ChangeEventArgs e)
        {
            txtHealthInsPremSlfFam.Text = "";
            var loopTo = spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1;
            for (short i = 0, loopTo1 = (short)loopTo; i <= loopTo1; i++)
                txtHealthInsPremSlfFam.Text = Convert.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1a_Sheet1.Cells[i, 2].Value)));
        }

        private void spr80DHealthIns2a_Change(object sender, ChangeEventArgs e)
        {
            txtHlthInsPremParents.Text = "";
            var loopTo = spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1;
            for (short i = 0, loopTo1 = (short)loopTo; i <= loopTo1; i++)
                txtHlthInsPremParents.Text = Convert.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2a_Sheet1.Cells[i, 2].Value)));
        }

        private void spr80DHealthIns1b_Change(object sender, ChangeEventArgs e)
        {
            txtHlthInsPremSlfFamSrCtzn.Text = "";
            var loopTo = spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1;
            for (short i = 0, loopTo1 = (short)loopTo; i <= loopTo1; i++)
                txtHlthInsPremSlfFamSrCtzn.Text = Convert.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1b_Sheet1.Cells[i, 2].Value)));
        }

        private void spr80DHealthIns2b_Change(object sender, ChangeEventArgs e)
        {
            txtHlthInsPremParentsSrCtzn.Text = "";
            var loopTo = spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1;
            for (short i = 0, loopTo1 = (short)loopTo; i <= loopTo1; i++)
                txtHlthInsPremParentsSrCtzn.Text = Convert.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2b_Sheet1.Cells[i, 2].Value)));
        }

        /// <summary>
        /// Grows the 80C grid one row per forward advance, like the handlers above.
        /// </summary>
        private void spr80CDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80CDetails_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Sums column 0 of the 80C grid into txtTot80C, clearing the box first so a blank starts
        /// the sum at zero.
        /// </summary>
        private void spr80CDetails_Change(object sender, ChangeEventArgs e)
        {
            txtTot80C.Text = "";
            var loopTo = spr80CDetails_Sheet1.NonEmptyRowCount - 1;
            for (short i = 0, loopTo1 = (short)loopTo; i <= loopTo1; i++)
                txtTot80C.Text = Convert.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80CDetails_Sheet1.Cells[i, 0].Value)));
        }

        private void spr80CDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80CDetails;
        }

        /// <summary>
        /// Grows the house-property interest grid on forward advance; no Change handler for it
        /// appears here.
        /// </summary>
        private void sprHPInterest_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprHPInterest_Sheet1.RowCount += 1;
            }
        }

        private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHPInterest;
        }

        /// <summary>
        /// When a combo in column 0 closes on a non-empty choice, looks up the tax rate for that
        /// label and writes it as a fraction into column 1 of the same row.
        /// </summary>
        private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Stays 0 for any label not matched below, so an unlisted choice writes "0" into the
            // rate cell.
            short IncomeTaxRate = 0;
            // Choices in other columns and empty selections leave column 1 untouched.
            if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 && e.Column == 0)
            {
                // Matching is exact on the full label text; a single differing character falls
                // through to the 0 rate.
                switch (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text ?? "")
                {
                    case "111A (STCG on shares where STT paid)":
                        {
                            IncomeTaxRate = 15;
                            break;
                        }

                    case "115AD (STCG for FIIs on securities where STT not paid)":
                        {
                            IncomeTaxRate = 30;
                            break;
                        }

                    case "112 proviso (LTCG on listed securities/ units without indexation)":
                        {
                            IncomeTaxRate = 10;
                            break;
                        }

                    case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                        {
                            IncomeTaxRate = 10;
                            break;
                        }

                    case "115AC (LTCG for non-resident on bonds/GDR)":
                        {
                            IncomeTaxRate = 10;
                            break;
                        }

                    case "115ACA (LTCG for an employee of specified company on GDR)":
                        {
                            IncomeTaxRate = 10;
                            break;
                        }

                    case "115AD (LTCG for FIIs on securities)":
                        {
                            IncomeTaxRate = 10;
                            break;
                        }

                    case "115E(b) - Income by way of long term capital gains":
                        {
                            IncomeTaxRate = 10;
                            break;
                        }

                    case "112 (LTCG on others)":
                        {
                            IncomeTaxRate = 20;
                            break;
                        }

                    case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                        {
                            IncomeTaxRate = 30;
                            break;
                        }

                    case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                        {
                            IncomeTaxRate = 10;
                            break;
                        }

                    case "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)":
                        {
                            IncomeTaxRate = 30;
                            break;
                        }

                    case "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)":
                        {
                            IncomeTaxRate = 30;
                            break;
                        }
                }

                // Dividing as double turns the percent into a fraction, e.g. 15 becomes "0.15" and
                // 30 becomes "0.3".
                sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Convert.ToString((double)IncomeTaxRate / 100);
            }
        }

        /// <summary>
        /// Toggles the co-owner group box; hiding it keeps its last position and size.
        /// </summary>
        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            if (grpITR2CoOwnProperty.Visible == true)
            {
                grpITR2CoOwnProperty.Visible = false;
            }
            else
            {
                grpITR2CoOwnProperty.Visible = true;
                // When shown, the box is placed at a fixed position and size and brought to the
                // front so other controls do not cover it.
                grpITR2CoOwnProperty.Location = new Point(85, 168);
                grpITR2CoOwnProperty.Size = new Size(731, 229);
                grpITR2CoOwnProperty.BringToFront();
            }
        }

        /// <summary>
        /// Recomputes rows 3, 6, 9, 11 and 15 for value columns 2 to 7 on any change, then copies
        /// column 1 and calls Cal_DEP_DCG. Example: row 0 is 100000, row 1 is 0 and row 2 is
        /// 150000, so row 3 is 0 and the leftover loss is 50000. With rows 4 and 5 at 80000 and
        /// 10000, row 6 becomes 70000 − 50000 = 20000.
        /// </summary>
        private void sprDOA_Change(object sender, ChangeEventArgs e)
        {
            // Inclusive upper bound: the do-while covers columns 2 to 7, six columns, and always
            // runs at least once.
            var loopTo = (short)7;
            short i = 2;
            double dblLossBFADj;
            do
            {
                // Row 3 is row 0 plus row 1 minus row 2, clamped at zero just below.
                sprDOA_Sheet1.Cells[3, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[1, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, i].Value));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, i].Value)) < 0d)
                {
                    sprDOA_Sheet1.Cells[3, i].Value = 0;
                }

                // This is the negation of the unclamped row 3. A positive value means row 2
                // exceeded rows 0 and 1, and that excess is carried into row 6.
                dblLossBFADj = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[1, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, i].Value));
                // Interaction.IIf evaluates both branches before choosing. If row 4 minus row 5 is
                // negative, row 6 is 0. Otherwise it is that difference, less the carried excess
                // when one exists.
                sprDOA_Sheet1.Cells[6, i].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, i].Value)) < 0d, 0, dblLossBFADj > 0d ? Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, i].Value)) - dblLossBFADj : Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, i].Value))));
                // Clamps the case where the carried excess is larger than row 4 minus row 5.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[6, i].Value)) < 0d)
                {
                    sprDOA_Sheet1.Cells[6, i].Value = 0;
                }

                // Runs inside the loop, so with the box checked and an active column above 0,
                // DOACalculation gets the changed column once per pass, up to six times. Rows 9,
                // 11 and 15 are computed after it, so they read the cells as it leaves them.
                if (chkAutoCalculatrDEM.Checked == true & sprDOA_Sheet1.ActiveColumnIndex > 0)
                    DOACalculation(e.Column);
                // Row 9 is the sum of rows 7 and 8, and is subtracted in both row 11 and row 15.
                sprDOA_Sheet1.Cells[9, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[8, i].Value));
                // Row 11 is not clamped and can go negative.
                sprDOA_Sheet1.Cells[11, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[10, i].Value));
                // Any non-zero row 14 forces row 15 to 0 for that column.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, i].Value)) == 0d)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[6, i].Value)) == 0d)
                    {
                        // With no row 6 figure, row 15 is row 3 plus row 4 minus row 5 minus row
                        // 9, floored at zero.
                        sprDOA_Sheet1.Cells[15, i].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, i].Value)) < 0d, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, i].Value))));
                    }
                    else
                    {
                        // With a row 6 figure, it replaces row 4 minus row 5. Continuing the
                        // example: 0 + 20000 − row 9, floored at zero.
                        sprDOA_Sheet1.Cells[15, i].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[6, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, i].Value)) < 0d, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[6, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, i].Value))));
                    }
                }
                else
                {
                    sprDOA_Sheet1.Cells[15, i].Value = 0;
                }

                // Checked arithmetic: a short overflow here would throw rather than wrap.
                i = checked((short)(i + 1));
            }
            while (i <= loopTo);

            // Column 1 is outside the loop. Only row 15 is set there, copied from row 0.
            sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, 1].Value));
            // Called only after all six columns are recomputed, so it sees the finished row
            // values.
            Cal_DEP_DCG();
        }
    }
}
