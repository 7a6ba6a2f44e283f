/*
 * Event handlers that keep the form's derived text boxes and grid totals in step with what the
 * user types. Each text-changed handler rebuilds one total from the current values of other boxes,
 * and assigning a new Text raises that box's own TextChanged. So an edit can pass down a chain:
 * balance tax payable feeds total tax plus interest, which then splits into tax payable or refund.
 * MouseDown handlers store the clicked spread in TPITRMod1.activeSpread, and the context-menu
 * insert and delete handlers act on that spread. Deleting rows then re-runs the change handler
 * that matches the spread's name, so its totals drop the removed rows.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;

namespace ElveTra
{
    public partial class frmITR1_24
    {
        /// <summary>
        /// Sets the tooltip on txtFirstName by name, not on sender, so the tip stays fixed to that
        /// box whichever control raised the event.
        /// </summary>
        void TextBox2_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(txtFirstName, "First Name");
        }

        void TextBox3_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(txtMiddleName, "Middle Name");
        }

        void TextBox4_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(txtLastName, "Last Name");
        }

        /// <summary>
        /// Draws the tooltip with the default look. The background goes first so the border and
        /// text are painted on top of it.
        /// </summary>
        void ToolTip1_Draw(object sender, DrawToolTipEventArgs e)
        {
            e.DrawBackground();
            e.DrawBorder();
            e.DrawText();
        }

        void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Conversion.Val reads the leading numeric part of the text, so an empty or
            // non-numeric box counts as 0. For example, an empty gross income with a deduction of
            // 5000 gives -5000, which the check below turns into 0.
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtTotalDeduction.Text));

            // Total income is never shown as negative or left unrounded: zero or less becomes 0,
            // and a positive value goes through TPITRMod1.RoundNumberToNearest10.
            if (Conversion.Val(txtTotalIncome.Text) <= 0)
                txtTotalIncome.Text = Conversions.ToString(0);
            else
                txtTotalIncome.Text = Conversions.ToString(System.Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
        }

        void txtTotalDeduction_TextChanged(object sender, EventArgs e)
        {
            // Uses the same formula as the gross-income handler, so a change to either box yields
            // the same total income.
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtTotalDeduction.Text));
            txtTotalIncome.Text = Conversions.ToString(System.Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));

            if (Conversion.Val(txtTotalIncome.Text) <= 0)
                txtTotalIncome.Text = Conversions.ToString(0);
            else
                txtTotalIncome.Text = Conversions.ToString(System.Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
        }

        void txtTaxPayableIncome_TextChanged(object sender, EventArgs e)
        {
            // Subtracts the 87A amount from the tax on income. Unlike total income, this result is
            // not floored at zero.
            txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }

        void txtTaxPlusSCEduCess_TextChanged(object sender, EventArgs e)
        {
            // This handler and the relief handler below compute the same balance, so it is current
            // whichever of the two inputs was edited last.
            txtBalanceTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text));
        }

        void txtRelief89_TextChanged(object sender, EventArgs e)
        {
            txtBalanceTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text));
        }

        void txtInterest234C_TextChanged(object sender, EventArgs e)
        {
            // Adds up the 234A, 234B, 234C and 234F interest boxes. Only a change to the 234C box
            // triggers this sum here.
            txtTotIntrstPayable.Text = Conversions.ToString(Conversion.Val(txtInterest234A.Text) + Conversion.Val(txtInterest234B.Text) + Conversion.Val(txtInterest234C.Text) + Conversion.Val(txtInterest234F.Text));
        }

        void txtBalanceTaxPayable_TextChanged(object sender, EventArgs e)
        {
            // This handler and the next one both rebuild total tax plus interest, so a change to
            // either the balance or the interest updates it.
            txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
        }

        void txtTotIntrstPayable_TextChanged(object sender, EventArgs e)
        {
            txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
        }

        void txtTotTxplsIntrst_TextChanged(object sender, EventArgs e)
        {
            // Exactly one of payable and refund is non-zero. When total and paid are equal, the
            // else branch sets both to 0. For example, a total of 12000 against 10000 paid rounds
            // 2000 into tax payable and sets refund to 0.
            if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
            {
                txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
                txtRefund.Text = Conversions.ToString(0);
            }
            else
            {
                txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
                txtTaxPayable.Text = Conversions.ToString(0);
            }
        }

        void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            // Sums the four donation categories A to D for the cash column. The next three
            // handlers do the same for the other, amount and eligible columns.
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        void txtOthDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        void txtAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonat80G.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }

        void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotEligibleDonat80G.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        void spr80GA_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true when the user moves forward past the sheet's last cell. The new
            // row is inserted at NonEmptyRowCount, just after the last row with data. For example,
            // with 3 filled rows, a blank row goes in at index 3.
            if (e.AdvanceNext)
                spr80GA_Sheet1.AddRows(spr80GA_Sheet1.NonEmptyRowCount, 1);
        }

        void spr80GB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1);
        }

        void spr80GC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GC_Sheet1.AddRows(spr80GC_Sheet1.NonEmptyRowCount, 1);
        }

        void spr80GD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GD_Sheet1.AddRows(spr80GD_Sheet1.NonEmptyRowCount, 1);
        }

        void spr80DD_Advance(object sender, AdvanceEventArgs e)
        {
            // This grid grows by raising RowCount, which appends a row at the very end of the
            // sheet instead of after the last filled row.
            if (e.AdvanceNext)
                spr80DD_Sheet1.RowCount++;
        }

        void spr80DD_Enter(object sender, EventArgs e)
        {
            // Enter and Leave pair up to enlarge the spread while it has focus and shrink it
            // afterwards, through the module helpers.
            TPITRMod1.MaximiseSpread(spr80DD);
        }

        void spr80DD_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80DD);
        }

        void spr80DD_MouseDown(object sender, MouseEventArgs e)
        {
            // Records the clicked spread so the Insert Row and Delete Row menu items act on it.
            // The target is the last spread clicked, not necessarily the one with focus.
            TPITRMod1.activeSpread = spr80DD;
        }

        void spr80U_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80U_Sheet1.RowCount++;
        }

        void spr80U_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80U);
        }

        void spr80U_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80U);
        }

        void spr80U_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80U;
        }

        void spr80GGC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GGC_Sheet1.RowCount++;
        }

        void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        void spr80GGC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        void spr80GGC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }

        void spr80GGC_Change(object sender, ChangeEventArgs e)
        {
            // All four totals are reset before the rows are summed again, so edited or removed
            // rows are not counted twice.
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);

            // Walks rows 0 to NonEmptyRowCount - 1. On an empty sheet i is -1, the loop is skipped
            // and the totals stay 0.
            int i = spr80GGC_Sheet1.NonEmptyRowCount - 1;
            for (int r = 0; r <= i; r++)
            {
                // Column 3 holds the late-bound sum of columns 1 and 2. For example, 500 cash and
                // 300 other give 800.
                spr80GGC_Sheet1.Cells[r, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[r, 1].Value, spr80GGC_Sheet1.Cells[r, 2].Value);
                // Each running total reads its own text back through Val and adds this row's cell
                // to it.
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[r, 1].Value)));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[r, 2].Value)));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[r, 3].Value)));
                // The eligible total sums column 4 as entered; no column in this loop derives it.
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[r, 4].Value)));
            }
        }

        void mnuInsertRow_Click(object sender, EventArgs e)
        {
            // Inserts into the spread stored by the last MouseDown on a grid.
            InsertRows(TPITRMod1.activeSpread);
        }

        public object InsertRows(Control crActiveControl)
        {
            // Casts the control to FpSpread and stores its active sheet in the shared module field
            // TPITRMod1.sprSpreadSheet.
            TPITRMod1.sprSpreadSheet = ((FarPoint.Win.Spread.FpSpread)crActiveControl).ActiveSheet;

            // The return value is never assigned, so the method always returns null.
            object InsertRows = default;

            // Builds a one-row range just below the active row, so the new row is inserted beneath
            // the selected one. For example, active row 2 inserts a blank row at index 3 and moves
            // the later rows down.
            CellRange crsRow = new CellRange(TPITRMod1.sprSpreadSheet.ActiveRowIndex + 1, TPITRMod1.sprSpreadSheet.ActiveColumnIndex, 1, 1);
            TPITRMod1.sprSpreadSheet.AddRows(crsRow.Row, crsRow.RowCount);

            return InsertRows;
        }

        void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // The module removes the rows first; the matching change handler then recomputes the
            // totals from the rows that remain.
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);

            // Trigger recalculations for deleted rows
            string spreadName = TPITRMod1.activeSpread.Name;

            // Compares names ordinally against the spreads' control names. Spreads not listed
            // here, such as spr80GGC or spr80DD, get no recalculation after a delete.
            if (string.Equals(spreadName, "sprSalAllowance", StringComparison.Ordinal))
                sprSalAllowance_Change(null, null);
            else if (string.Equals(spreadName, "sprSal89A", StringComparison.Ordinal))
                sprSal89A_Change(null, null);
            else if (string.Equals(spreadName, "sprTDS16AB", StringComparison.Ordinal))
                sprTDS16AB_Change(null, null);
            else if (string.Equals(spreadName, "sprExemptIncome", StringComparison.Ordinal))
                sprExemptIncome_Change(null, null);
            else if (string.Equals(spreadName, "sprTxPayment", StringComparison.Ordinal))
                sprTxPayment_Change(null, null);
            else if (string.Equals(spreadName, "sprTDS16A", StringComparison.Ordinal))
                sprTDS16A_Change(null, null);
            else if (string.Equals(spreadName, "sprTCS", StringComparison.Ordinal))
                sprTCS_Change(null, null);
            else if (string.Equals(spreadName, "spr80GGA", StringComparison.Ordinal))
                spr80GGA_Change(null, null);
            else if (string.Equals(spreadName, "spr80GA", StringComparison.Ordinal))
            {
                // Deleting from spr80GA re-runs the change handlers of all four 80G sheets.
                // Deletions from spr80GB to spr80GD match none of the branches.
                spr80GA_Change(null, null);
                spr80GB_Change(null, null);
                spr80GC_Change(null, null);
                spr80GD_Change(null, null);
            }
        }

        /// <summary>
        /// Owner-draws the tab headers. The selected tab gets bold navy text, centred vertically in
        /// its bounds; the other tabs get black text.
        /// </summary>
        void ITRTab_DrawItem(object sender, DrawItemEventArgs e)
        {
            TabControl tb = (TabControl)sender;

            Graphics g = e.Graphics;

            string s = tb.TabPages[e.Index].Text;

            SizeF szText = g.MeasureString(s, tb.Font);

            int fLeft = e.Bounds.Left + 6;

            // Centres the text vertically in the tab. For example, with a top of 0, a height of 24
            // and a text height of 16, fTop is 4.
            int fTop = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - szText.Height) / 2.0F);

            if (tb.SelectedIndex == e.Index)
            {
                StringFormat sf = new StringFormat();
                sf.Alignment = StringAlignment.Near;
                sf.LineAlignment = StringAlignment.Center;
                var fnt = new Font(ITRTab.Font, FontStyle.Bold);

                e.Graphics.DrawString(ITRTab.TabPages[e.Index].Text, fnt, Brushes.Navy, e.Bounds, new StringFormat(sf));
                return;
            }

            // Unselected tabs are drawn 6 pixels in from the left edge, using the form's Font.
            g.DrawString(s, Font, Brushes.Black, fLeft, fTop);
        }

        void sprTDS16AB_Advance1(object sender, AdvanceEventArgs e)
        {
            // Adds a blank row after the last filled row when the user advances past the end, the
            // same pattern as the 80G sheets.
            if (e.AdvanceNext == true)
                sprTDS16AB_Sheet1.AddRows(sprTDS16AB_Sheet1.NonEmptyRowCount, 1);
        }

        void sprTDS16A_Advance1(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprTDS16A_Sheet1.AddRows(sprTDS16A_Sheet1.NonEmptyRowCount, 1);
        }

        void sprTxPayment_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprTxPayment_Sheet1.AddRows(sprTxPayment_Sheet1.NonEmptyRowCount, 1);
        }

        void sprTDS16AB_Sheet1_CellChanged1(object sender, SheetViewEventArgs e)
        {
            // The total is reset before summing, so each cell change rebuilds it from all rows.
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);

            for (int r = 0; r <= (sprTDS16AB_Sheet1.NonEmptyRowCount - 1); r++)
            {
                // Adds column 3 of each non-empty row to the running total. Val of the current
                // text keeps an empty box counting as 0.
                txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxDeductedFrmSal.Text), sprTDS16AB_Sheet1.Cells[r, 3].Value));
            }
        }
    }
}
