/*
 * Event handlers for a data-entry form that keep derived totals in step with what the user types.
 * Each TextChanged handler reads several textboxes with Conversion.Val, adds or subtracts the
 * values and writes the result into another textbox. Setting Text raises that box's TextChanged,
 * so where a target box has a handler attached, later totals recompute in a chain (txtPartB37iiia
 * and txtPartB37iiib feed txtPartB37iiic). Grid handlers add rows when the user moves past the
 * end, split "code - text" combo picks into two cells, record the last clicked grid in
 * TPITRMod1.activeSpread, and resize grids as focus enters and leaves.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        /// <summary>
        /// Controls are exposed as internal virtual auto-properties; the handlers below read and
        /// write them by these names.
        /// </summary>
        internal virtual FpSpread sprFirm { get; set; }
        internal virtual FpSpread sprUnlisted { get; set; }
        /// <summary>
        /// Sheet whose column 8 is summed into txtIE4GrossAnnualReceipt by sprSchduleIE4_Change.
        /// </summary>
        internal virtual SheetView sprSchduleIE4_Sheet1 { get; set; }
        internal virtual TextBox txtAccumulate15 { get; set; }
        internal virtual FpSpread sprSchDA { get; set; }
        internal virtual FpSpread sprSchIA { get; set; }
        internal virtual FpSpread sprVDA { get; set; }
        internal virtual TextBox txtIncExp1BUS80G { get; set; }
        internal virtual TextBox txtIncExp3BUS80G { get; set; }
        internal virtual TextBox txt7Total { get; set; }
        internal virtual TextBox txtAmtDsllwblUs111RWS40AIA { get; set; }
        internal virtual TextBox txtAmtExemption11D2017 { get; set; }
        internal virtual TextBox txtTotalAddition { get; set; }
        internal virtual TextBox txtBusinessTrustIncome { get; set; }
        internal virtual CheckBox chkAuto6 { get; set; }
        internal virtual TextBox txtTotalDed { get; set; }
        internal virtual TextBox txtIE4GrossAnnualReceipt { get; set; }

        private void txtIncomeChargeable11B_TextChanged(object sender, EventArgs e)
        {
            // Rebuilds the whole sum from all eight fields rather than adding a delta, so the
            // result is the same whichever field changed. Conversion.Val reads empty or
            // non-numeric text as 0 and keeps only a leading number, so "12abc" counts as 12.
            txtTotalAddition.Text = Conversions.ToString(
                Conversion.Val(txtIncomeChargeable11B.Text)
                + Conversion.Val(txtIncomeExemptionUs11.Text)
                + Conversion.Val(txtIncomeChargeableUs12.Text)
                + Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text)
                + Conversion.Val(txtAmtExemption11D2017.Text)
                + Conversion.Val(txtIncExp3BUS80G.Text)
                + Conversion.Val(txtIncExp1BUS80G.Text)
                + Conversion.Val(txtExmpnotallowIT.Text)
            );
            // Writes the same value back through Val, so the mirrored box gets a plain number even
            // when the source text has trailing characters.
            txtIncCharge115BBI.Text = Conversions.ToString(Conversion.Val(txtIncomeChargeable11B.Text));
        }

        private void txtAmtDeemedToBeApplied_TextChanged(object sender, EventArgs e)
        {
            // Sum of the six application and accumulation amounts;
            // txtBusinessTrustIncome_TextChanged subtracts this total from the corpus figure.
            txtTotalDed.Text = Conversions.ToString(
                Conversion.Val(txtAmtApplied.Text)
                + Conversion.Val(txtRepaymentOfLoan.Text)
                + Conversion.Val(txtAmtAppliedSpecifiedMode.Text)
                + Conversion.Val(txtAmtDeemedToBeApplied.Text)
                + Conversion.Val(txtAmtAccumulatedAmtTotal.Text)
                + Conversion.Val(txtAmtAccumulated112.Text)
            );
        }

        private void txtBusinessTrustIncome_TextChanged(object sender, EventArgs e)
        {
            // Corpus minus deductions is floored at zero before anything is added. Example: corpus
            // 100, deductions 150 gives -50, which becomes 0; with additions 30 and business trust
            // income 20 the total is 50, not 0.
            double tempCal = Conversion.Val(txtCorpusNotExemption.Text) - Conversion.Val(txtTotalDed.Text);
            if (tempCal < 0) tempCal = 0;
            txt7Total.Text = Conversions.ToString(tempCal + Conversion.Val(txtTotalAddition.Text) + Conversion.Val(txtBusinessTrustIncome.Text));
            // The total can still be negative when an addition or the business trust income is
            // negative, so it is floored again after writing.
            if (Conversion.Val(txt7Total.Text) < 0)
            {
                txt7Total.Text = 0.ToString();
            }
        }

        private void sprVDA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Passes null for both arguments, so this path works only while sprVDA_Change does not
            // read them.
            sprVDA_Change(null, null);
        }

        private void chkAuto6_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAuto6.Checked == true)
            {
                // Accumulation is 15% of income held under trust, rounded to a whole number.
                // Example: 1000 gives 150. Math.Round by default sends exact halves to the even
                // neighbour.
                txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(Math.Round(Conversion.Val(txtIncomeHeldUnderTrust.Text) * 0.15));
            }
            else
            {
                // Unchecking writes 0 and replaces any amount typed by hand.
                txtAmtAccumulatedAmtTotal.Text = 0.ToString();
            }
        }

        private void sprSchjA2_Advance(object sender, AdvanceEventArgs e)
        {
            // Only a forward advance adds a row; moving backward leaves the row count unchanged.
            if (e.AdvanceNext)
            {
                sprSchjA2_Sheet1.RowCount += 1;
            }
        }

        private void sprschJB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprschJB_Sheet1.RowCount += 1;
            }
        }

        private void txtAccumulate15_TextChanged(object sender, EventArgs e)
        {
            // Copies the value into the fixed cell at row 0, column 1 of spr115BBI; row 1 is
            // filled by the next handler.
            spr115BBI_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(txtAccumulate15.Text));
        }

        private void txtTotAmountNotAppliedCurrAY_TextChanged(object sender, EventArgs e)
        {
            spr115BBI_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
        }

        private void txtPartB33ix_TextChanged(object sender, EventArgs e)
        {
            // Total of the nine Part B33 items; txtPartB35_TextChanged reads this total.
            txttotalPartB33x.Text = Conversions.ToString(
                Conversion.Val(txtPartB33i.Text)
                + Conversion.Val(txtPartB33ii.Text)
                + Conversion.Val(txtPartB33iii.Text)
                + Conversion.Val(txtPartB33iv.Text)
                + Conversion.Val(txtPartB33v.Text)
                + Conversion.Val(txtPartB33vi.Text)
                + Conversion.Val(txtPartB33vii.Text)
                + Conversion.Val(txtPartB33viii.Text)
                + Conversion.Val(txtPartB33ix.Text)
            );
        }

        private void txtPartB34v_TextChanged(object sender, EventArgs e)
        {
            // Adds txtIncTaxAct to the five Part B34 items.
            txttotalPartB34vi.Text = Conversions.ToString(
                Conversion.Val(txtPartB34i.Text)
                + Conversion.Val(txtPartB34ii.Text)
                + Conversion.Val(txtPartB34iii.Text)
                + Conversion.Val(txtPartB34iv.Text)
                + Conversion.Val(txtPartB34v.Text)
                + Conversion.Val(txtIncTaxAct.Text)
            );
        }

        private void txtPartB35_TextChanged(object sender, EventArgs e)
        {
            // Net of B31 less B32 plus the B33 total, added to B36 only when positive.
            double tempValue = Conversion.Val(txtPartB31.Text)
                - Conversion.Val(txtPartB32.Text)
                + Conversion.Val(txttotalPartB33x.Text);
            // A zero or negative net is dropped, not subtracted. Example: 100 - 300 + 50 = -150,
            // so B36 is just B34vi plus B35.
            if (tempValue > 0)
            {
                txtSumPartB36.Text = Conversions.ToString(
                    tempValue + Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text)
                );
            }
            else
            {
                txtSumPartB36.Text = Conversions.ToString(
                    Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text)
                );
            }
        }

        private void txtT3STCG30Per_TextChanged(object sender, EventArgs e)
        {
            txtPartB37iiia.Text = Conversions.ToString(
                Conversion.Val(txtT3STCGApp.Text) + Conversion.Val(txtT3STCG15Per.Text) + Conversion.Val(txtT3STCG30Per.Text) + Conversion.Val(txtT3STCGDTAA.Text)
            );
            // A negative short-term total is shown as 0.
            if (Conversion.Val(txtPartB37iiia.Text) < 0) txtPartB37iiia.Text = 0.ToString();
        }

        private void txtT3LTCGDTAA_TextChanged(object sender, EventArgs e)
        {
            // Long-term total from the 10%, 20% and DTAA fields, floored at zero like the
            // short-term one.
            txtPartB37iiib.Text = Conversions.ToString(
                Conversion.Val(txtT3LTCG10Per.Text) + Conversion.Val(txtT3LTCG20Per.Text) + Conversion.Val(txtT3LTCGDTAA.Text)
            );
            if (Conversion.Val(txtPartB37iiib.Text) < 0) txtPartB37iiib.Text = 0.ToString();
        }

        private void txtPartB37iiib_TextChanged(object sender, EventArgs e)
        {
            // Combines the two floored subtotals; the result is floored again.
            txtPartB37iiic.Text = Conversions.ToString(Conversion.Val(txtPartB37iiia.Text) + Conversion.Val(txtPartB37iiib.Text));
            if (Conversion.Val(txtPartB37iiic.Text) < 0) txtPartB37iiic.Text = 0.ToString();
        }

        private void txtPartB37iv_TextChanged(object sender, EventArgs e)
        {
            // Sums the i, ii, iiie and iv items into B37v.
            txtPartB37v.Text = Conversions.ToString(
                Conversion.Val(txtPartB37i.Text)
                + Conversion.Val(txtPartB37ii.Text)
                + Conversion.Val(txtPartB37iiie.Text)
                + Conversion.Val(txtPartB37iv.Text)
            );
        }

        private void txtPartB38_TextChanged(object sender, EventArgs e)
        {
            // B39 is B36 plus B37v minus B38, with no floor, so it can go negative.
            txtPartB39.Text = Conversions.ToString(Conversion.Val(txtSumPartB36.Text) + Conversion.Val(txtPartB37v.Text) - Conversion.Val(txtPartB38.Text));
        }

        private void txtPartB312_TextChanged(object sender, EventArgs e)
        {
            // Subtracts B310, B311 and B312 from B39, again with no floor.
            txtPartB313.Text = Conversions.ToString(
                Conversion.Val(txtPartB39.Text) - Conversion.Val(txtPartB310.Text) - Conversion.Val(txtPartB311.Text) - Conversion.Val(txtPartB312.Text)
            );
        }

        private void sprVDA_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            // Overwrites the shared TPITRMod1.activeSpread field, so it holds whichever grid was
            // clicked last.
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprSchIA_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = sprSchIA;
        }

        private void sprSchDA_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = sprSchDA;
        }

        private void txtCorpusDonationUS80G_TextChanged_1(object sender, EventArgs e)
        {
            // Voluntary corpus is the sum of the two corpus donation fields.
            txtVoluntryCorpus.Text = Conversions.ToString(Conversion.Val(txtCorpusDonationUS80G.Text) + Conversion.Val(txtCorpusOtherThan80G.Text));
        }

        private void sprDeduct9_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string temp = "";
            // The Contains check makes sure Split returns at least two pieces before index 1 is
            // read.
            if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                temp = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
                // Splits a "code - text" pick into code and text. Example: "80G - Donation" puts
                // "80G" in column 2 and "Donation" in column 3. Only the first two pieces are
                // kept, so text after a second hyphen is lost.
                sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Split(temp, "-")[0].Trim();
                sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Split(temp, "-")[1].Trim();
            }
            // Puts the active cell back on the code column of the edited row, whether or not a
            // split happened.
            sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSTCG4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string temp = "";
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                temp = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                // Same code and text split as sprDeduct9_ComboCloseUp, applied to the sprSTCG4
                // sheet.
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Split(temp, "-")[0].Trim();
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Split(temp, "-")[1].Trim();
            }
            sprSTCG4_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void txtFCorpusFundDonationOther80G2b_TextChanged(object sender, EventArgs e)
        {
            // Corpus fund donation is the sum of the two donation fields.
            txtFCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtFCorpusFundDonationOther80G2b.Text) + Conversion.Val(txtFCorpusFundDonationUS80G2b.Text));
        }

        private void sprSchduleIE4_Change(object sender, ChangeEventArgs e)
        {
            // Resets the total to 0 so the loop recomputes it from scratch and does not add to the
            // old value.
            txtIE4GrossAnnualReceipt.Text = 0.ToString();
            // The loop counter i is a class-level field, not a local. Rows from NonEmptyRowCount
            // onward are not read.
            for (i = 0; i <= sprSchduleIE4_Sheet1.NonEmptyRowCount - 1; i++)
            {
                // Adds each row's column 8 through the textbox text; blank cells count as 0.
                txtIE4GrossAnnualReceipt.Text = Conversions.ToString(
                    Conversion.Val(txtIE4GrossAnnualReceipt.Text) + Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Text)
                );
            }
        }

        private void sprFirm_Enter(object sender, EventArgs e)
        {
            // The grid grows while it has focus; the Leave handler shrinks it back.
            MaximiseSpread(sprFirm);
        }

        private void sprFirm_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprFirm);
        }

        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            // Same grow-on-enter and shrink-on-leave pairing as sprFirm.
            MaximiseSpread(sprUnlisted);
        }

        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprUnlisted);
        }
    }
}
