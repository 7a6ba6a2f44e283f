/*
 * Event handlers for a tax-return form that keep summary text boxes and spread cells in step with
 * what the user enters. Spread Change handlers reset their summary boxes to zero and add columns
 * up again across every non-empty row, while EditChange handlers first refresh a per-row total
 * column. TextChanged handlers compute values from other boxes, and because writing a box's Text
 * can raise that box's own TextChanged, results can ripple along chains such as gross tax, tax
 * payable, then net liability. Salary and capital-gains detail sheets are folded back into cells
 * of their parent sheets when their panels close, after which the parent's Change handler is
 * called directly. Advance handlers grow a sheet by one row when the user moves forward past its
 * end.
 */
using System;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using global::System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR2_24 : global::System.Windows.Forms.Form
    {

        #region Event Handlers

        // ==================== SPREAD 80GA (Donation) ====================
        private void spr80GA_Change(object sender, ChangeEventArgs e)
        {
            // The four totals are reset to "0" first because each loop step reads the running
            // total back from the box's own Text with Val and adds the next row's cell to it.
            txtAmtDonationA.Text = Convert.ToString(0);
            txtELgAmtDonationA.Text = Convert.ToString(0);
            txtCashDonationA.Text = Convert.ToString(0);
            txtOthDonationA.Text = Convert.ToString(0);

            // Rows 0 through NonEmptyRowCount - 1 are summed; columns 7, 8, 9 and 10 feed the
            // cash, other-mode, amount and eligible-amount boxes. With rows holding cash 1000 and
            // 500, txtCashDonationA ends at "1500".
            for (short j = 0; j <= spr80GA_Sheet1.NonEmptyRowCount - 1; j = (short)(j + 1))
            {
                txtCashDonationA.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[j, 7].Value));
                txtOthDonationA.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[j, 8].Value));
                txtAmtDonationA.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[j, 9].Value));
                txtELgAmtDonationA.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[j, 10].Value));
            }
        }

        /// <summary>
        /// Keeps column 9 of the edited row equal to column 7 plus column 8, so the amount total
        /// built in spr80GA_Change is made from the current cash and other-mode values; Val turns
        /// blank or non-numeric cells into 0.
        /// </summary>
        private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, 9].Value = (double)(Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 8].Value));
        }


        // ==================== SPREAD 80GB (Donation) ====================
        private void spr80GB_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationB.Text = Convert.ToString(0);
            txtELgAmtDonationB.Text = Convert.ToString(0);
            txtCashDonationB.Text = Convert.ToString(0);
            txtOthDonationB.Text = Convert.ToString(0);

            for (int i = 0; i <= spr80GB_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtCashDonationB.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
                txtOthDonationB.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
                txtAmtDonationB.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationB.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 10].Value));
            }
        }

        /// <summary>
        /// Row total for section B: column 9 becomes column 7 plus column 8.
        /// </summary>
        private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 9].Value = (double)(Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 8].Value));
        }


        // ==================== SPREAD 80GC (Donation) ====================
        private void spr80GC_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationC.Text = Convert.ToString(0);
            txtELgAmtDonationC.Text = Convert.ToString(0);
            txtCashDonationC.Text = Convert.ToString(0);
            txtOthDonationC.Text = Convert.ToString(0);

            for (int i = 0; i <= spr80GC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtCashDonationC.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                txtOthDonationC.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                txtAmtDonationC.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationC.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 10].Value));
            }
        }

        /// <summary>
        /// Row total for section C: column 9 becomes column 7 plus column 8.
        /// </summary>
        private void spr80GC_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, 9].Value = (double)(Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 8].Value));
        }


        // ==================== SPREAD 80GD (Donation) ====================
        private void spr80GD_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationD.Text = Convert.ToString(0);
            txtELgAmtDonationD.Text = Convert.ToString(0);
            txtCashDonationd.Text = Convert.ToString(0);
            txtOthDonationD.Text = Convert.ToString(0);

            for (int i = 0; i <= spr80GD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtCashDonationd.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }
        }

        /// <summary>
        /// Row total for section D: column 9 becomes column 7 plus column 8.
        /// </summary>
        private void spr80GD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = (double)(Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value));
        }


        // ==================== TextBox Calculations ====================
        private void txtAMTTotInc_TextChanged(object sender, EventArgs e)
        {
            // The adjusted total is income plus adjustments, and txtTI115JC simply mirrors it.
            txtAMTTotAdj.Text = Convert.ToString(Conversion.Val(txtAMTTotInc.Text) + Conversion.Val(txtAMTAdj.Text));
            txtTI115JC.Text = Convert.ToString(Conversion.Val(txtAMTTotAdj.Text));

            // The 18.5% amount applies only when the adjusted total exceeds 2000001 and the
            // adjustment is positive. Example: income 2900000 plus adjustment 100000 gives
            // 3000000, so txtAMTJC becomes 555000; with a zero adjustment it stays 0 whatever the
            // total.
            if (Conversion.Val(txtAMTTotAdj.Text) > 2000001.0 & Conversion.Val(txtAMTAdj.Text) > 0.0)
            {
                txtAMTJC.Text = Convert.ToString(Math.Round(Conversion.Val(txtAMTTotAdj.Text) * 0.185));
            }
            else
            {
                txtAMTJC.Text = Convert.ToString(0);
            }
        }

        private void txtDeemedSurcharge_TextChanged(object sender, EventArgs e)
        {
            // The 4% cess is charged on income plus surcharge, and Math.Round uses banker's
            // rounding here. The checked cast throws OverflowException if the result exceeds the
            // int range. Example: income 100000, surcharge 10000 gives 4400.
            txtdeemedEducation.Text = Convert.ToString(checked((int)Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04)));
            // The deemed tax is income + surcharge + cess, reading the cess just written above, so
            // it must come after that line: 100000 + 10000 + 4400 = 114400.
            txtdeemedTax.Text = Convert.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }


        // ==================== Spreads ====================
        private void sprSchAMTC_Change(object sender, ChangeEventArgs e)
        {
            // Whichever cell changed, the sheet's row 19, column 5 is copied into txtTaxPaid115JD.
            txtTaxPaid115JD.Text = Convert.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[19, 5].Value));
        }

        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            // Tax payable is gross minus tax paid, floored at zero: gross 50000 against paid 60000
            // gives 0, not -10000.
            if (Conversion.Val(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)) < 0.0)
            {
                txtTaxPayable115JD.Text = Convert.ToString(0);
            }
            else
            {
                txtTaxPayable115JD.Text = Convert.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
            }
        }

        /// <summary>
        /// Net liability is tax payable minus relief, floored at zero. Because
        /// txtGrossTaxPayable_TextChanged writes txtTaxPayable115JD.Text, this handler can run as
        /// the next link in that chain when wired to the box.
        /// </summary>
        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)) < 0.0)
            {
                txtNetTaxLiability.Text = Convert.ToString(0);
            }
            else
            {
                txtNetTaxLiability.Text = Convert.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
            }
        }

        /// <summary>
        /// When the user moves forward past the end of the sheet, one row is appended so entry can
        /// continue; moving backward adds nothing.
        /// </summary>
        private void spr80GGA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                spr80GGA_Sheet1.RowCount += 1;
        }

        private void spr80GGA_Change(object sender, ChangeEventArgs e)
        {
            // Same reset-then-sum shape as the donation sections, but each cell goes through Val,
            // so blank or non-numeric cells count as 0.
            txt80GGACash.Text = Convert.ToString(0);
            txt80GGADonation.Text = Convert.ToString(0);
            txt80GGAEligibleDon.Text = Convert.ToString(0);
            txt80GGAOthMode.Text = Convert.ToString(0);

            for (short i = 0; i <= spr80GGA_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                txt80GGACash.Text = Convert.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                txt80GGAOthMode.Text = Convert.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                txt80GGADonation.Text = Convert.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                txt80GGAEligibleDon.Text = Convert.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
            }
        }

        private void sprEmtDTAA_Change(object sender, ChangeEventArgs e)
        {
            // Both boxes are cleared, then only txtExemptDTAA is set to "0" and summed from column
            // 0; txtISchEITotal stays empty here.
            txtExemptDTAA.Text = "";
            txtISchEITotal.Text = "";
            txtExemptDTAA.Text = Convert.ToString(0);

            for (short i = 0; i <= sprEmtDTAA_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                txtExemptDTAA.Text = Convert.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));
            }
        }

        /// <summary>
        /// On losing focus the spread is handed to TPITRMod1.MinimisedSprad; sprOS2_Enter passes it
        /// to MaximiseSpread on gaining focus.
        /// </summary>
        private void sprOS2_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOS2);
        }

        private void sprOS2_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOS2);
        }

        /// <summary>
        /// Appends a row when the user advances forward past the end of sprOS2.
        /// </summary>
        private void sprOS2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprOS2_Sheet1.RowCount += 1;
        }


        // ==================== Donation Total TextBox Calcs ====================
        private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            // The grand total is rebuilt from all four section amount boxes, so the result is
            // current whichever section changed last.
            txtTotalDonations.Text = Convert.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }

        private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            // Eligible-donation grand total, rebuilt from all four section eligible-amount boxes.
            txtTotalElgDonation.Text = Convert.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }


        // ==================== Director Spread ====================
        private void sprDirector_Advance(object sender, AdvanceEventArgs e)
        {
            // Appends a director row when the user advances forward past the last cell.
            if (e.AdvanceNext == true)
                sprDirector_Sheet1.RowCount += 1;
        }


        // ==================== LTCG Panel ====================
        private void btnCGBuyer_Click(object sender, EventArgs e)
        {
            grbLTCGBuyer.Visible = false;
        }


        // ==================== Salary Calcs ====================
        private void txtNetSalary_TextChanged(object sender, EventArgs e)
        {
            // Salary income is net salary less the section 16 deductions. It is recomputed only
            // when net salary changes, and txtTotalGrossSalary_TextChanged feeds this by writing
            // txtNetSalary.
            txtSalaryIncome.Text = Convert.ToString(Conversion.Val(txtNetSalary.Text) - Conversion.Val(txtDeductionUS16.Text));
        }

        private void txtTotalGrossSalary_TextChanged(object sender, EventArgs e)
        {
            // Net salary is gross salary minus other allowances minus the 89A relief amount.
            // Example: 900000 - 50000 - 0 = 850000.
            txtNetSalary.Text = Convert.ToString(Conversion.Val(txtTotalGrossSalary.Text) - Conversion.Val(txtTotalOtherAllowance.Text) - Conversion.Val(txtIncreliefus89A.Text));
        }

        private void txtSal16ia_TextChanged(object sender, EventArgs e)
        {
            txtDeductionUS16.Text = Convert.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(txtSal16ii.Text) + Conversion.Val(txtSal16iii.Text));
        }

        /// <summary>
        /// Button columns 3, 5 and 7 open the matching detail box at one fixed position and size.
        /// Column 9 moves grbITRDetails onto TabPage4 and sets ITRDetailsTag before calling
        /// ITRDetailsSheet, so that call sees the "Sal_89A" value.
        /// </summary>
        private void sprSalary_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            switch (e.Column)
            {
                case 3:
                    grbSal171.Visible = true;
                    grbSal171.Location = new Point(3, 344);
                    grbSal171.Size = new Size(724, 181);
                    break;
                case 5:
                    grbSal172.Visible = true;
                    grbSal172.Location = new Point(3, 344);
                    grbSal172.Size = new Size(724, 181);
                    break;
                case 7:
                    grbSal173.Visible = true;
                    grbSal173.Location = new Point(3, 344);
                    grbSal173.Size = new Size(724, 181);
                    break;
                case 9:
                    TabPage4.Controls.Add((Control)grbITRDetails);
                    grbITRDetails.BringToFront();
                    grbITRDetails.Visible = true;
                    ITRDetailsTag = "Sal_89A";
                    ITRDetailsSheet();
                    break;
                default:
                    break;
            }
        }

        private void sprsal171_Change(object sender, ChangeEventArgs e)
        {
            // Column 2 of every salary row is zeroed first, so re-running this handler rebuilds
            // the sums instead of adding to old ones.
            for (short i = 0; i <= sprSalary_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                sprSalary_Sheet1.Cells[i, 2].Value = 0;
            }

            for (short i = 0; i <= sprsal171_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                // Column 0 holds a 1-based salary row number, so 1 maps to row 0. A blank or 0
                // gives -1 and the line is skipped; the checked cast throws OverflowException for
                // numbers beyond the short range.
                short srNo = checked((short)Math.Round(Conversion.Val(sprsal171_Sheet1.Cells[i, 0].Value) - 1.0));

                if (srNo >= 0)
                {
                    // Detail lines add into their salary row. Example: lines (1, 500), (1, 300)
                    // and (2, 100) leave row 0 at 800 and row 1 at 100.
                    sprSalary_Sheet1.Cells[srNo, 2].Value = Conversion.Val(sprSalary_Sheet1.Cells[srNo, 2].Value) + Conversion.Val(sprsal171_Sheet1.Cells[i, 2].Value);
                }
            }
            // The salary sheet's own Change handler is called directly with null arguments so it
            // processes the rebuilt column.
            sprSalary_Change(null, null);
        }

        private void sprsal172_Change(object sender, ChangeEventArgs e)
        {
            // Zeroes column 4 of every salary row before the 17(2) detail lines are summed back
            // into it.
            for (short i = 0; i <= sprSalary_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                sprSalary_Sheet1.Cells[i, 4].Value = 0;
            }

            for (short i = 0; i <= sprSal172_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                short srNo;

                // Unlike the 17(1) handler, a row number of 0 or one above the salary sheet's
                // non-empty row count is not skipped but added to row 0. With two salary rows, a
                // line numbered 5 lands in row 0.
                if ((Conversion.Val(sprSal172_Sheet1.Cells[i, 0].Value) == 0.0) | Conversion.Val(sprSal172_Sheet1.Cells[i, 0].Value) > sprSalary_Sheet1.NonEmptyRowCount)
                {
                    srNo = 0;
                }
                else
                {
                    srNo = checked((short)Math.Round(Conversion.Val(sprSal172_Sheet1.Cells[i, 0].Value) - 1.0));
                }

                // Adds the detail line's column 2 amount into column 4 of the chosen salary row.
                sprSalary_Sheet1.Cells[srNo, 4].Value = Conversion.Val(sprSalary_Sheet1.Cells[srNo, 4].Value) + Conversion.Val(sprSal172_Sheet1.Cells[i, 2].Value);
            }
            sprSalary_Change(null, null);
        }

        private void sprsal173_Change(object sender, ChangeEventArgs e)
        {
            // Zeroes column 6 of every salary row before the 17(3) detail lines are summed back
            // into it.
            for (short i = 0; i <= sprSalary_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                sprSalary_Sheet1.Cells[i, 6].Value = 0;
            }

            for (short i = 0; i <= sprSal173_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                short srNo;

                // A row number of 0 or above the salary sheet's non-empty row count is added to
                // row 0, as in the 17(2) handler.
                if ((Conversion.Val(sprSal173_Sheet1.Cells[i, 0].Value) == 0.0) | Conversion.Val(sprSal173_Sheet1.Cells[i, 0].Value) > sprSalary_Sheet1.NonEmptyRowCount)
                {
                    srNo = 0;
                }
                else
                {
                    srNo = checked((short)Math.Round(Conversion.Val(sprSal173_Sheet1.Cells[i, 0].Value) - 1.0));
                }

                sprSalary_Sheet1.Cells[srNo, 6].Value = Conversion.Val(sprSalary_Sheet1.Cells[srNo, 6].Value) + Conversion.Val(sprSal173_Sheet1.Cells[i, 2].Value);
            }
            sprSalary_Change(null, null);
        }

        /// <summary>
        /// Each close button hides all three salary detail boxes, not just its own, and then
        /// re-folds its sheet into the salary spread; the Change handlers do not use their
        /// arguments, so null is passed.
        /// </summary>
        private void btnSal171_Click(object sender, EventArgs e)
        {
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal171_Change(null, null);
        }

        private void btnSal172_Click(object sender, EventArgs e)
        {
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal172_Change(null, null);
        }

        private void btnSal173_Click(object sender, EventArgs e)
        {
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal173_Change(null, null);
        }


        // ==================== STCG Land ====================
        private void sprSTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // Only the button in row 13 opens the buyer box, at a fixed position and size in front
            // of other controls.
            if (e.Row == 13)
            {
                grbSTCGBuyer.BringToFront();
                grbSTCGBuyer.Visible = true;
                grbSTCGBuyer.Location = new Point(99, 94);
                grbSTCGBuyer.Size = new Size(945, 144);
            }
        }

        /// <summary>
        /// Hides the short-term buyer box; no values are recalculated here.
        /// </summary>
        private void btnSTCGLand_Click(object sender, EventArgs e)
        {
            grbSTCGBuyer.Visible = false;
        }


        // ==================== LTCG Deduction ====================
        private void sprLTCGDeduct1_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprLTCGDeduct1_Sheet1.RowCount += 1;
        }

        private void btnLTCG1_Click(object sender, EventArgs e)
        {
            // Columns from 4 onward of the land sheet pair with deduction lines whose column 0
            // equals the column index minus 3, so column 4 takes lines numbered 1 and column 5
            // takes lines numbered 2.
            for (short j = 4; j <= sprLTCGLand_Sheet1.ColumnCount - 1; j = (short)(j + 1))
            {
                // A new button type is created for each column because each cell gets its own
                // caption.
                ButtonCellType buttonCellType1 = new ButtonCellType();
                double sum = 0;

                for (short i = 0; i <= sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
                {
                    // Compares the cell's object value with the number using Visual Basic
                    // object-equality rules, with a binary text comparison.
                    if (Operators.ConditionalCompareObjectEqual(sprLTCGDeduct1_Sheet1.Cells[i, 0].Value, j - 3, false))
                    {
                        sum += Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[i, 2].Value);
                    }
                }

                // Row 12 shows "Details" with value 0 when nothing was entered, otherwise the sum
                // as both caption and value. Example: lines (1, 20000) and (1, 5000) give column 4
                // the caption "25000"; a column with no lines shows "Details".
                if (sum == 0)
                {
                    buttonCellType1.Text = "Details";
                    sprLTCGLand_Sheet1.Cells[12, j].CellType = buttonCellType1;
                    sprLTCGLand_Sheet1.Cells[12, j].Value = 0;
                }
                else
                {
                    buttonCellType1.Text = Convert.ToString(sum);
                    sprLTCGLand_Sheet1.Cells[12, j].CellType = buttonCellType1;
                    sprLTCGLand_Sheet1.Cells[12, j].Value = sum;
                }
            }

            // After the row 12 cells are updated, the panel is hidden and the land sheet's Change
            // handler is called so it picks up the new deduction values.
            pnlLTCG1.Visible = false;
            sprLTCGLand_Change(null, null);
        }

        #endregion
    }
}
