/*
 * Event handlers for the return-entry form that keep derived grid cells and total boxes in step
 * with what the user types. The grid Change and EditChange handlers clear a total box and then
 * re-sum one column over the sheet's NonEmptyRowCount rows. The Advance handlers add a row when
 * the user moves forward off the end of a grid. The MouseDown handlers record the clicked grid in
 * the shared TPITRMod1.activeSpread field. Figures are passed between boxes as text and read back
 * with Conversion.Val, so a blank or non-numeric box counts as zero in every sum.
 */
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using System;
using System.Drawing;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private void cboNewTaxRegimeAY2122_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Binary, case-sensitive match on "Yes": both regime radio buttons are cleared. Any
            // other text leaves them as they are.
            if (Operators.CompareString(cboNewTaxRegimeAY2122.Text, "Yes", false) == 0)
            {
                rdoNotOpt.Checked = false;
                rdoOptNow.Checked = false;
            }
        }

        private void sprVDA_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true only when the grid advances forward. Moving backward off the
            // start adds nothing.
            if (e.AdvanceNext)
            {
                // Inserts the new row at index NonEmptyRowCount, which is just after the last row
                // holding data, instead of raising RowCount as the other grids do.
                sprVDA_Sheet1.AddRows(sprVDA_Sheet1.NonEmptyRowCount, 1);

            }
        }

        private void sprVDA_Change(object sender, ChangeEventArgs e)
        {
            // Both totals start as empty text, which Val reads as 0. This lets each pass rebuild
            // them from scratch rather than add onto the previous result.
            txtTotalVDABP.Text = ("");
            txtTotalVDACG.Text = "";
            var loopTo = sprVDA_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                // Column 5 is the gain, column 4 minus column 3, floored at zero by the next
                // check. Example: 1000 and 1200 give -200, which is stored as 0; 5000 and 3000
                // give 2000.
                sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
                if (Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0d)
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;
                // Column 2 must match one of the two labels exactly (binary comparison). A row
                // with any other label still gets its column 5 computed but adds to neither total.
                if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI : Business Income", false) == 0)
                {
                    txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
                else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG : Capital Gain", false) == 0)
                {
                    txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
            }

        
                // Pushes the business-income total into row 9, column 5 of the business schedule
                // grid. If no row is labelled business income, the total box is still empty and
                // this writes 0.
                sprSchBP_Sheet1.Cells[9, 5].Value =  Conversion.Val(txtTotalVDABP.Text);
            
        }

        private void txtTotalCG_TextChanged(object sender, EventArgs e)
        {

            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
        }

        private void txtCGC2_TextChanged(object sender, EventArgs e)
        {
            // Whenever this box's text changes, it is overwritten with the VDA capital-gain total.
            // Its value therefore always comes from that total rather than from what the user
            // typed.
            txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        }

        private void txtVDACG_TextChanged(object sender, EventArgs e)
        {
            // Same pattern: the box is reset to the VDA capital-gain total on every text change.
            txtVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        }

        private void sprTCS_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // The exact text "S-self" is required here; this is binary-compared and differs in
            // spacing and case from the "S - Self" used in the close-up handler.
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S-self", false) == 0)
            {
                // Column 10 becomes column 5 minus column 7 for the edited row only. It is not
                // floored, so it can go negative.
                sprTCS_Sheet1.Cells[e.Row, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 7].Value);
            }
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            // Focus entering the TCS grid hands it to the form's MaximiseSpread helper; the Leave
            // handler below calls MinimisedSprad when focus goes.
            this.MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprTCS);
        }

        private void sprTDS26QB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {

        }

        private void sprTDS16A_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {

        }

        private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e)

        {
            // Shades cells with the grey 224,224,224 depending on the chosen collector type. Only
            // the final branch resets columns 1 to 9 to transparent, so grey set here stays until
            // a non-matching type is picked.
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other Person", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
            }
            else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            }
            else
            {
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 3].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 4].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.Transparent;
            }

        }

        private void sprCGDeduction54D_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Grows the deduction grid by one blank row on a forward advance; the 54EC and 54G
                // handlers below do the same for their grids.
                sprCGDeduction54D_Sheet1.RowCount += 1;

            }
        }

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount += 1;

            }
        }

        private void sprVDA_MouseDown(object sender, MouseEventArgs e)
        {
            // Stores this grid in a static field shared across forms. Code that reads activeSpread
            // acts on whichever grid was clicked last.
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54G_Sheet1.RowCount += 1;

            }
        }

        private void sprTPSAPaymentDetails_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // Taxes paid are re-summed from column 4 of every non-empty payment row, starting from
            // an empty box read as 0.
            txtTaxesPaid.Text = "";
            var loopTo = (short)(sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1);
            for (short s = 0; s <= loopTo; s = (short)unchecked(s + 1))
                txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[s, 4].Value));
            // Net payable is total additional tax minus taxes paid. It is not floored, so
            // overpayment shows as a negative figure.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));

        }

        private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
        {
            // Each line reads the box written on the line before it, so the order matters.
            // Math.Round uses banker's rounding, so an exact .5 goes to the even whole number.
            // Example: 100000 gives tax 18000, surcharge 2160, cess round(20160 × 0.04 = 806.4) =
            // 806, total 20966.
            txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18d));
            txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12d));
            txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04d)));
            txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
            // Repeats the payable calculation from the payment grid handler so that either input
            // changing refreshes the net figure.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));


        }

        private void sprTPSAPaymentDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTPSAPaymentDetails_Sheet1.RowCount += 1;

            }
        }


        private void sprManagingCompany_Change(object sender, ChangeEventArgs e)
        {
            // The total box starts at "0", then column 4 of each non-empty row is added in turn.
            txtTotalRenumeration2.Text = Conversions.ToString(0);
            var loopTo = sprManagingCompany_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtTotalRenumeration2.Text = Conversions.ToString(Conversion.Val(txtTotalRenumeration2.Text) + Conversion.Val(sprManagingCompany_Sheet1.Cells[i, 4].Value));

        }

        private void txtVerificationPAN_TextChanged(object sender, EventArgs e)
        {

        }

        private void chksec160_CheckedChanged(object sender, EventArgs e)
        {
            // Only unchecking clears the entries. Column 1 is blanked in rows 0 to 2 and 4 to 7;
            // row 3 is left untouched.
            if (chksec160.Checked == false)
            {
                sprSec160_Sheet1.Cells[0, 1].Text = "";
                sprSec160_Sheet1.Cells[1, 1].Text = "";
                sprSec160_Sheet1.Cells[2, 1].Text = "";
                sprSec160_Sheet1.Cells[4, 1].Text = "";
                sprSec160_Sheet1.Cells[5, 1].Text = "";
                sprSec160_Sheet1.Cells[6, 1].Text = "";
                sprSec160_Sheet1.Cells[7, 1].Text = "";
            }
        }

        private void sprPartnerInFirm_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprPartnerInFirm_Sheet1.RowCount += 1;

            }
        }

        private void sprPartnerInFirm_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPartnerInFirm;
        }

        private void sprOSPTI_Change(object sender, ChangeEventArgs e)
        {
            // Pass-through income total is the sum of column 1 over the non-empty rows.
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            var loopTo = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
            for (short s = 0; s <= loopTo; s = (short)unchecked(s + 1))
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[s, 1].Value));
        }

        private void sprOSPTI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSPTI_Sheet1.RowCount += 1;

            }
        }

        private void sprOSPTI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTI;
        }

        private void sprSch80IAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSch80IAC;
        }

        private void sprSch80IAC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSch80IAC_Sheet1.RowCount += 1;

            }
        }

        private void sprSch80LA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprsch80LA;
        }

        private void sprsch80LA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprsch80LA_Sheet1.RowCount += 1;

            }
        }

        private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80GGC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGC_Sheet1.RowCount += 1;

            }
        }
        private void spr80GGC_Change(object sender, ChangeEventArgs e)
        {
            // All four totals restart at "0" before the rows are re-added.
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            var loopTo = (short)(spr80GGC_Sheet1.NonEmptyRowCount - 1);
            for (short s = 0; s <= loopTo; s = (short)unchecked(s + 1))
            {
        	// Column 3 is the late-bound VB sum of cash (column 1) and other (column 2), and it is
        	// then fed into the overall total. The eligible amount in column 4 is only summed
        	// here, not derived.
        	spr80GGC_Sheet1.Cells[s, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[s, 1].Value, spr80GGC_Sheet1.Cells[s, 2].Value);
        	txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[s, 1].Value));
        	txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[s, 2].Value));
        	txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[s, 3].Value));
        	txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[s, 4].Value));
            }
        }

        private void sprsch80LA_Change(object sender, ChangeEventArgs e)
        {
            // The 80LA total is the sum of column 7 over the non-empty rows.
            txtsch80LATotal.Text = "";
            var loopTo = (short)(sprsch80LA_Sheet1.NonEmptyRowCount - 1);
            for (short s = 0; s <= loopTo; s = (short)unchecked(s + 1))
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(txtsch80LATotal.Text) + Conversion.Val(sprsch80LA_Sheet1.Cells[s, 7].Value));
        }

        private void spr115TDPaymentDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr115TDPaymentDetails_Sheet1.RowCount += 1;

            }
        }

        private void spr115TDPaymentDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr115TDPaymentDetails;
        }

        private void spr115TDPaymentDetails_Change(object sender, ChangeEventArgs e)
        {
            txt115TD_11.Text = "";
            var loopTo = (short)(spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1);
            for (short s = 0; s <= loopTo; s = (short)unchecked(s + 1))
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(txt115TD_11.Text) + Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[s, 4].Value));
        }


        private void txt115TD_1_TextChanged(object sender, EventArgs e)
        {
            txt115TD_3.Text = Conversions.ToString(Conversion.Val(txt115TD_1.Text) + Conversion.Val(txt115TD_2.Text));
            txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(txt115TD_4i.Text) + Conversion.Val(txt115TD_4ii.Text) + Conversion.Val(txt115TD_4iii.Text));
            txt115TD_6.Text = Conversions.ToString(Conversion.Val(txt115TD_3.Text) - Conversion.Val(txt115TD_4iv.Text) - Conversion.Val(txt115TD_5.Text));
            txt115TD_10.Text = Conversions.ToString(Conversion.Val(txt115TD_7.Text) + Conversion.Val(txt115TD_8.Text));
            txt115TD_12.Text = Conversions.ToString(Conversion.Val(txt115TD_10.Text) - Conversion.Val(txt115TD_11.Text));
            if (Conversion.Val(txt115TD_12.Text) < 0d)
            {
                txt115TD_12.Text = Conversions.ToString(0);
            }
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(txt115TD_12.Text));
        }

        private void sprschGST_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Although the handler is named for the GST schedule grid, it grows sprGST_Sheet1.
                sprGST_Sheet1.RowCount += 1;

            }
        }


        private void txtOS562XII_TextChanged(object sender, EventArgs e)
        {
            // Reruns the sprOSOther_Change recalculation with null sender and arguments. That
            // handler must not read either argument.
            sprOSOther_Change(null, null);
        }

        private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Sets the shared audit flag only when "Yes" is chosen; any other choice leaves the
            // field with its earlier value.
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
            {
                TPITRMod1.strTaxAudit44AB = "Yes";
            }
        }

        private void txtNetTaxpay115TD_TextChanged(object sender, EventArgs e)
        {
            // Payable is the net tax minus the refund, and refund is the reverse, each floored at
            // zero, so at most one of them is positive. Example: net 5000 and refund 2000 give
            // payable 3000 and refund 0.
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(txtNetTaxpay115TD.Text) - Conversion.Val(txtRefund.Text));
            if (Conversion.Val(txtTaxPay115TD.Text) < 0d)
            {
                txtTaxPay115TD.Text = Conversions.ToString(0);
            }
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(txtRefund.Text) - Conversion.Val(txtNetTaxpay115TD.Text));
            if (Conversion.Val(txtNetRefund115TD.Text) < 0d)
            {
                txtNetRefund115TD.Text = Conversions.ToString(0);
            }
        }

        private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
        {
            // IIf evaluates both branches before choosing. A negative net agricultural income is
            // shown as 0.
            txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0d, 0, Conversion.Val(txtNetAgriIncome.Text)));
        }

        private void sprEmtDTAA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprEmtDTAA_Sheet1.RowCount += 1;

            }
        }

        private void sprEmtDTAA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // The DTAA exempt total is summed from column 0 of each non-empty row.
            txtExemptDTAA.Text = Conversions.ToString(0);
            var loopTo = (short)(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
            for (short s = 0; s <= loopTo; s = (short)unchecked(s + 1))
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[s, 0].Value));
        }

        private void sprHPInterest_Change(object sender, ChangeEventArgs e)
        {
            // The housing-interest total is the sum of column 7 over the non-empty rows.
            txttotHPInt.Text = "";
            var loopTo = (short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
            for (short s = 0; s <= loopTo; s = (short)unchecked(s + 1))
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(sprHPInterest_Sheet1.Cells[s, 7].Value));
        }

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

        private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            // The link reruns the capital-gain set-off recalculation on demand, passing null
            // arguments; the BFLA link below does the same for current-year set-off.
            sprCGSetOffLOsses_Change(null, null);
        }

        private void LinkRefBFLA_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            sprCurrYearSetoff_Change(null, null);
        }

        private void txtTotLTCGBF23July_TextChanged(object sender, EventArgs e)
        {
            // Total long-term gain on immovable property is the sum of the two period totals.
            txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(txtTotLTCGAF23July.Text));
        }

        private void cboSec115UB_SelectedIndexChanged(object sender, EventArgs e)
        {

        }

        private void cboSubStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The panel is disabled first, so it ends up enabled only when the test below passes.
            // Because | binds tighter than &&, the test reads: sub-status lacks "COOPERATIVE" and
            // (status contains "AOP/BOI" in upper case, or contains "Artificial juridical person"
            // exactly). Example: status "AOP/BOI" with a non-cooperative sub-status enables it.
            PanelNewTR.Enabled = false;
            if (Strings.UCase(cboSubStatus.Text).Contains("COOPERATIVE") == false && Strings.UCase(cboStatus.Text).Contains("AOP/BOI") | cboStatus.Text.Contains("Artificial juridical person"))
            {
                PanelNewTR.Enabled = true;
            }
        }

        private void sprOtherExemptDetails_EditChange(object sender, EditorNotifyEventArgs e)
        {
            txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0d, 0, Conversion.Val(txtNetAgriIncome.Text)));
            // The exempt-income total adds interest, other, DTAA, pass-through and net
            // agricultural income. It reads txtNetAgriIncome directly, not the floored
            // txtAgriIncome.
            txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtNetAgriIncome.Text));
        }

        private void txtExpenditureIncome_TextChanged(object sender, EventArgs e)
        {
            // Net agricultural income is gross minus expenditure minus unabsorbed agricultural
            // loss, plus the Rule 7 portion, floored at zero. Example: 100000 - 30000 - 10000 +
            // 5000 = 65000.
            txtNetAgriIncome.Text = Conversions.ToString(Conversion.Val(txtGrossAgri.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text) + Conversion.Val(txtNetAgriIncRelateToRule7.Text));
            if (Conversion.Val(txtNetAgriIncome.Text) < 0d)
            {
                txtNetAgriIncome.Text = Conversions.ToString(0);
            }
        }

        private void sprSchIFPartenerDetail_Advance(object sender, AdvanceEventArgs e)
        {
            // Adds one row to the partner-detail grid on a forward advance.
            if (e.AdvanceNext)
            {
                sprSchIFPartenerDetail_Sheet1.RowCount += 1;

            }
        }


    }



}
