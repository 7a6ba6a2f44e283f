/*
 * Event handlers for a tax-return form that keep total text boxes in step with the rows of several
 * FarPoint spreadsheets. They also add a row when the user advances past a sheet's last cell,
 * record the last-clicked sheet in the shared TPITRMod1.activeSpread field, and enlarge or shrink
 * sheets as focus enters or leaves them. Totals flow in a chain: editing the VDA sheet rebuilds
 * its two totals, may copy the business total into the BP schedule, and then reruns that
 * schedule's change handler. Text boxes whose values depend on others are rewritten in their
 * TextChanged handlers, so one edit can cascade through several boxes.
 */
namespace ElveTra
{
    using ElvaTec;
    using FarPoint.CalcEngine;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Microsoft.VisualBasic.Devices;
    using MySql.Data.MySqlClient;
    using Newtonsoft.Json;
    using System;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// When the user advances forward past the current cell, one empty row is appended so entry
        /// can continue without adding rows by hand.
        /// </summary>
        private void sprVDA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sprVDA_Sheet = this.sprVDA_Sheet1;
                sprVDA_Sheet.RowCount++;
            }
        }

        /// <summary>
        /// Rebuilds both VDA totals from scratch on every edit rather than adjusting them. Clearing
        /// them to an empty string works as a zero start because Conversion.Val of "" is 0. Only
        /// rows 0 to NonEmptyRowCount-1 are visited. With no filled rows the bound is -1, so the
        /// loop is skipped and both totals stay empty.
        /// </summary>
        private void sprVDA_Change(object sender, ChangeEventArgs e)
        {
            this.txtTotalVDABP.Text = "";
            this.txtTotalVDACG.Text = "";
            int num = checked(this.sprVDA_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                // Column 5 is column 4 minus column 3. Conversion.Val turns an empty or
                // non-numeric cell into 0, so a blank cost counts as zero.
                this.sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[i, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[i, 3].Value));
                // A loss is clamped to zero. For example, 150000 minus 100000 gives 50000, but
                // 100000 minus 200000 gives -100000, which is stored as 0.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[i, 5].Value)) < 0.0)
                {
                    this.sprVDA_Sheet1.Cells[i, 5].Value = (object)0;
                }
                // The category text in column 2 must match exactly and case-sensitively. A row
                // with any other text still gets column 5 computed but is added to neither total.
                if (Operators.CompareString(this.sprVDA_Sheet1.Cells[i, 2].Text, "BI:Business Income", false) == 0)
                {
                    TextBox txtTotalVDABP = this.txtTotalVDABP;
                    double num2 = Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[i, 5].Value));
                    string left = Conversions.ToString(num2);
                    txtTotalVDABP.Text = left;
                }
                else if (Operators.CompareString(this.sprVDA_Sheet1.Cells[i, 2].Text, "CG:Capital Gain", false) == 0)
                {
                    TextBox txtTotalVDACG = this.txtTotalVDACG;
                    double num2 = Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[i, 5].Value));
                    string left = Conversions.ToString(num2);
                    txtTotalVDACG.Text = left;
                }
            }
            // The business total is copied into the BP schedule's cell at row 10, column 5 only
            // when it is positive. A zero total leaves whatever that cell already held.
            if (Conversion.Val(this.txtTotalVDABP.Text) > 0.0)
            {
                this.sprSchBP_Sheet1.Cells[10, 5].Value = Conversion.Val(this.txtTotalVDABP.Text);
            }
            // The BP schedule's recalculation is called directly with null for both arguments, so
            // it runs after the copy above on every VDA edit.
            this.sprSchBP_Change(null, null);
        }

        /// <summary>
        /// Whatever is typed into txtCGC2 is replaced by the VDA capital-gain total and then passed
        /// on to txtBTI4d. Assigning Text raises TextChanged again only when the value changes, so
        /// the self-update settles after at most one extra call.
        /// </summary>
        private void txtCGC2_TextChanged(object sender, EventArgs e)
        {
            this.txtCGC2.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
            this.txtBTI4d.Text = Conversions.ToString(Conversion.Val(this.txtCGC2.Text));
        }

        /// <summary>
        /// txtCGC3 is the sum of two boxes. For example, a txtTotalCG of 40000 and a txtCGC2 of
        /// 50000 give 90000.
        /// </summary>
        private void txtTotalCG_TextChanged(object sender, EventArgs e)
        {
            this.txtCGC3.Text = Conversions.ToString(Conversion.Val(this.txtTotalCG.Text) + Conversion.Val(this.txtCGC2.Text));
        }

        /// <summary>
        /// After the column 0 combo closes, the chosen text decides which cells are shaded grey.
        /// The match is exact and case-sensitive. The two grey branches only add shading; they do
        /// not clear cells shaded by an earlier choice.
        /// </summary>
        private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(this.sprTCS_Sheet1.Cells[e.Row, 0].Text, "2 - Spouse or Other Person", false) == 0)
            {
                this.sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(0xe0, 0xe0, 0xe0);
                this.sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(0xe0, 0xe0, 0xe0);
                this.sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(0xe0, 0xe0, 0xe0);
            }
            else if (Operators.CompareString(this.sprTCS_Sheet1.Cells[e.Row, 0].Text, "1 - Self", false) == 0)
            {
                this.sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(0xe0, 0xe0, 0xe0);
                this.sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(0xe0, 0xe0, 0xe0);
            }
            else
            {
                this.sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.Transparent;
                this.sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.Transparent;
                this.sprTCS_Sheet1.Cells[e.Row, 3].BackColor = Color.Transparent;
                this.sprTCS_Sheet1.Cells[e.Row, 4].BackColor = Color.Transparent;
                this.sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.Transparent;
                this.sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.Transparent;
                this.sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.Transparent;
                this.sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.Transparent;
                this.sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.Transparent;
            }
        }

        /// <summary>
        /// txtBTI4e is recomputed as txtCGIncome plus txtBTI4d whenever txtBTI4d changes. Edits to
        /// txtCGIncome alone do not pass through this handler.
        /// </summary>
        private void txtBTI4d_TextChanged(object sender, EventArgs e)
        {
            this.txtBTI4e.Text = Conversions.ToString(Conversion.Val(this.txtCGIncome.Text) + Conversion.Val(this.txtBTI4d.Text));
        }

        /// <summary>
        /// Stores this sheet as the shared active spreadsheet on any mouse press. The same one-line
        /// pattern repeats below for the 80GGA, VDA, 80GGC, 80DD and 80U sheets.
        /// </summary>
        private void sprTPSAPaymentDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprTPSAPaymentDetails;
        }

        private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GGA;
        }

        private void sprVDA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprVDA;
        }

        /// <summary>
        /// The other-sources total is reset to "0" and column 1 of each filled row is added to it.
        /// For example, rows of 1200 and 800 give 2000.
        /// </summary>
        private void sprOSPTI_Change(object sender, ChangeEventArgs e)
        {
            this.txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            // The checked cast to short throws OverflowException if NonEmptyRowCount minus 1
            // exceeds 32767.
            short num = checked((short)(this.sprOSPTI_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= num; i = checked((short)(i + 1)))
            {
                this.txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSPTI_Sheet1.Cells[i, 1].Value)));
            }
        }

        /// <summary>
        /// Same row-append behaviour as the VDA sheet, applied to the 80GGC sheet.
        /// </summary>
        private void spr80GGC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView spr80GGC_Sheet = this.spr80GGC_Sheet1;
                spr80GGC_Sheet.RowCount++;
            }
        }

        private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GGC;
        }

        /// <summary>
        /// Each sheet from here on has an Enter/Leave pair: Enter calls MaximiseSpread and Leave
        /// calls MinimisedSprad on that same sheet.
        /// </summary>
        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.spr80GGC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.spr80GGC);
        }

        private void sprCGDeduction54_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.sprCGDeduction54);
        }

        private void sprCGDeduction54_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.sprCGDeduction54);
        }

        private void sprCGDeduction54B_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.sprCGDeduction54B);
        }

        private void sprCGDeduction54B_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.sprCGDeduction54B);
        }

        private void sprCGDeduction54D_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.sprCGDeduction54D);
        }

        private void sprCGDeduction54D_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.sprCGDeduction54D);
        }

        private void sprCGDeduction54EC_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.sprCGDeduction54EC);
        }

        private void sprCGDeduction54EC_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.sprCGDeduction54EC);
        }

        private void sprCGDeduction54F_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.sprCGDeduction54F);
        }

        private void sprCGDeduction54F_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.sprCGDeduction54F);
        }

        private void sprCGDeduction54GA_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.sprCGDeduction54GA);
        }

        private void sprCGDeduction54GA_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.sprCGDeduction54GA);
        }

        private void sprCGDeduction54G_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.sprCGDeduction54G);
        }

        private void sprCGDeduction54G_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.sprCGDeduction54G);
        }

        private void sprCGDeduction115F_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.sprCGDeduction115F);
        }

        private void sprCGDeduction115F_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.sprCGDeduction115F);
        }

        /// <summary>
        /// All four 80GGC totals are reset to "0" and rebuilt from every filled row on each edit.
        /// The counter uses the same checked short cast as the other-sources handler.
        /// </summary>
        private void spr80GGC_Change(object sender, ChangeEventArgs e)
        {
            this.txt80GGCCash.Text = Conversions.ToString(0);
            this.txt80GGCOther.Text = Conversions.ToString(0);
            this.txt80GGCTotal.Text = Conversions.ToString(0);
            this.txt80GGCeligibleamt.Text = Conversions.ToString(0);
            short num = checked((short)(this.spr80GGC_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= num; i = checked((short)(i + 1)))
            {
                // The row total in column 3 is written first, using late-bound addition of the
                // cash and other columns. For example, 2000 cash and 3000 other give 5000. The
                // column 3 sum below then reads these freshly written values.
                this.spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(this.spr80GGC_Sheet1.Cells[i, 1].Value, this.spr80GGC_Sheet1.Cells[i, 2].Value);
                TextBox txt80GGCCash = this.txt80GGCCash;
                double num2 = Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGC_Sheet1.Cells[i, 1].Value));
                string left = Conversions.ToString(num2);
                txt80GGCCash.Text = left;
                TextBox txt80GGCOther = this.txt80GGCOther;
                num2 = Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGC_Sheet1.Cells[i, 2].Value));
                left = Conversions.ToString(num2);
                txt80GGCOther.Text = left;
                TextBox txt80GGCTotal = this.txt80GGCTotal;
                num2 = Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGC_Sheet1.Cells[i, 3].Value));
                left = Conversions.ToString(num2);
                txt80GGCTotal.Text = left;
                // The eligible amount in column 4 is only summed here and is never derived from
                // the other columns.
                TextBox txt80GGCeligibleamt = this.txt80GGCeligibleamt;
                num2 = Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGC_Sheet1.Cells[i, 4].Value));
                left = Conversions.ToString(num2);
                txt80GGCeligibleamt.Text = left;
            }
        }

        /// <summary>
        /// Asks for confirmation and enables both regime combo boxes only on Yes. Any other answer
        /// leaves their enabled state as it was.
        /// </summary>
        private void piclocknewregime_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == DialogResult.Yes)
            {
                this.cboNewTaxRegime.Enabled = true;
                this.cboOutNewTax.Enabled = true;
            }
        }

        /// <summary>
        /// Enlarges and shrinks the 80DD and 80U sheets on focus changes, following the same
        /// pattern as the deduction sheets above.
        /// </summary>
        private void spr80DD_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.spr80DD);
        }

        private void spr80DD_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.spr80DD);
        }

        private void spr80U_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(this.spr80U);
        }

        private void spr80U_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(this.spr80U);
        }

        /// <summary>
        /// Records 80DD, and below 80U, as the active spreadsheet on a mouse press.
        /// </summary>
        private void spr80DD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80DD;
        }

        private void spr80U_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80U;
        }
    }
}
