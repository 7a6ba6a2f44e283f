/*
 * Event handlers for one form that keep totals and derived cells in step with what the user types
 * into FarPoint spreads and text boxes. Most Change and EditChange handlers reset a total box,
 * then walk rows 0 to NonEmptyRowCount-1 and add one column parsed with Conversion.Val, so blank
 * or non-numeric cells count as zero. TextChanged handlers recompute chains of dependent boxes,
 * often clamping negatives to zero. Advance handlers grow a sheet by one row when the user moves
 * forward past its end. MouseDown handlers record the clicked spread in the shared
 * TPITRMod1.activeSpread field.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        private void cboNewTaxRegimeAY2122_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The compare is binary and so case-sensitive; only the exact text "Yes" clears both
            // radio buttons, and any other choice leaves them as they were.
            if (Operators.CompareString(cboNewTaxRegimeAY2122.Text, "Yes", false) == 0)
            {
                rdoNotOpt.Checked = false;
                rdoOptNow.Checked = false;
            }
        }

        private void sprVDA_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true only for forward movement, so moving backward past the first
            // cell adds nothing.
            if (e.AdvanceNext)
            {
                // The new row is inserted right after the last non-empty row rather than appended
                // at RowCount, so it lands directly below the data even when empty rows already
                // trail it.
                sprVDA_Sheet1.AddRows(sprVDA_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprVDA_Change(object sender, ChangeEventArgs e)
        {
            // The totals start as empty strings, which Val reads as 0, so each change rebuilds
            // both sums from scratch instead of adding to the old ones.
            txtTotalVDABP.Text = "";
            txtTotalVDACG.Text = "";
            // With no filled rows the bound is -1 and the loop body never runs, leaving both
            // totals blank.
            int loopTo = Conversions.ToInteger(sprVDA_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // Column 5 holds column 4 minus column 3, floored at zero below. For example, 1000
                // in column 4 and 1500 in column 3 give -500, which is stored as 0 and adds
                // nothing to either total.
                sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
                if (Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0d)
                {
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;
                }

                // Only rows whose column-2 text exactly matches one of the two labels feed a
                // total; rows with any other text still get column 5 computed but are counted in
                // neither sum.
                if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI : Business Income", false) == 0)
                {
                    txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
                else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG : Capital Gain", false) == 0)
                {
                    txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
            }

            // The business-income total is copied into row 9, column 5 of sprSchBP, so that
            // schedule follows every edit here. The capital-gain total is not copied.
            sprSchBP_Sheet1.Cells[9, 5].Value = Conversion.Val(txtTotalVDABP.Text);
        }

        private void txtTotalCG_TextChanged(object sender, EventArgs e)
        {
            // txtCGC3 is the sum of txtTotalCG and txtCGC2, recomputed only when txtTotalCG
            // changes.
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
        }

        private void txtCGC2_TextChanged(object sender, EventArgs e)
        {
            // Overwrites its own text with the value of txtTotalVDACG, so whatever is typed here
            // is replaced by that total.
            txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        }

        private void txtVDACG_TextChanged(object sender, EventArgs e)
        {
            // Like the handler above, this box is reset to the capital-gain total whenever its
            // text changes.
            txtVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        }

        private void sprTCS_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // The match is case-sensitive against "S-self". Only matching rows get column 10 set
            // to column 5 minus column 7, with no floor at zero.
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S-self", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 7].Value);
            }
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            // Entering the spread passes it to MaximiseSpread, and leaving it passes it to
            // MinimisedSprad below.
            MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprTCS);
        }

        private void sprTDS26QB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
        }

        private void sprTDS16A_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
        }

        private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Column 0 decides which cells are shaded light gray. Only the final branch clears
            // shading, so switching straight from one listed option to the other keeps the cells
            // grayed by the first.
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
                // Any other column-0 text, including empty, resets columns 1 to 9 to transparent.
                // Column 0 itself is never recoloured.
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
                // Unlike sprVDA, these sheets grow by appending one row after the current last
                // row.
                sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
            }
        }

        private void sprVDA_MouseDown(object sender, MouseEventArgs e)
        {
            // Stores this spread in the shared TPITRMod1.activeSpread field, so that field always
            // names the spread most recently clicked among those with such a handler.
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1;
            }
        }

        private void sprTPSAPaymentDetails_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // The loop uses a short index, so ToShort throws OverflowException if the non-empty
            // row count ever exceeds what a short can hold.
            txtTaxesPaid.Text = "";
            short loopTo = Conversions.ToShort(sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value));
            // Net payable is the total additional tax minus taxes paid and is not clamped, so
            // overpayment shows as a negative number. The same formula is repeated at the end of
            // txtAmtPrimaryAdjUs92CE_2A_TextChanged.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
        {
            // The steps run in order because each reads the box the previous step just wrote. For
            // example, 10000 gives 1800, then 216, then Round((216 + 1800) * 0.04) = Round(80.64)
            // = 81, and a total of 2097. Math.Round uses banker's rounding, so 2.5 becomes 2.
            txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18d));
            txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12d));
            txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04d)));
            txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void sprTPSAPaymentDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTPSAPaymentDetails_Sheet1.RowCount = sprTPSAPaymentDetails_Sheet1.RowCount + 1;
            }
        }

        private void sprManagingCompany_Change(object sender, ChangeEventArgs e)
        {
            // The total starts at "0" and sums column 4 over every non-empty row.
            txtTotalRenumeration2.Text = Conversions.ToString((long)0);
            int loopTo = Conversions.ToInteger(sprManagingCompany_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                txtTotalRenumeration2.Text = Conversions.ToString(Conversion.Val(txtTotalRenumeration2.Text) + Conversion.Val(sprManagingCompany_Sheet1.Cells[i, 4].Value));
        }

        private void txtVerificationPAN_TextChanged(object sender, EventArgs e)
        {
        }

        private void chksec160_CheckedChanged(object sender, EventArgs e)
        {
            // Only unchecking clears the sheet. Rows 0 to 2 and 4 to 7 of column 1 are blanked,
            // and row 3 keeps its text. Checking the box changes nothing.
            if (!chksec160.Checked)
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
                sprPartnerInFirm_Sheet1.RowCount = sprPartnerInFirm_Sheet1.RowCount + 1;
            }
        }

        private void sprPartnerInFirm_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPartnerInFirm;
        }

        private void sprOSPTI_Change(object sender, ChangeEventArgs e)
        {
            // Rebuilt from zero on each change by summing column 1 of every non-empty row.
            txtOS_SI_PassIncome.Text = Conversions.ToString((long)0);
            short loopTo = Conversions.ToShort(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[i, 1].Value));
        }

        private void sprOSPTI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSPTI_Sheet1.RowCount = sprOSPTI_Sheet1.RowCount + 1;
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
                sprSch80IAC_Sheet1.RowCount = sprSch80IAC_Sheet1.RowCount + 1;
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
                sprsch80LA_Sheet1.RowCount = sprsch80LA_Sheet1.RowCount + 1;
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
                spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
            }
        }

        private void spr80GGC_Change(object sender, ChangeEventArgs e)
        {
            // All four totals are zeroed before the loop so each change recalculates them fully.
            txt80GGCCash.Text = Conversions.ToString((long)0);
            txt80GGCOther.Text = Conversions.ToString((long)0);
            txt80GGCTotal.Text = Conversions.ToString((long)0);
            txt80GGCeligibleamt.Text = Conversions.ToString((long)0);
            short loopTo = Conversions.ToShort(spr80GGC_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                // Column 3 is written before it is summed in the same pass, so the total uses the
                // fresh value. AddObject is late-bound, so its result depends on the runtime types
                // of the two cell values. Column 4 is only summed here and never computed.
                spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Value));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Value));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Value));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Value));
            }
        }

        private void sprsch80LA_Change(object sender, ChangeEventArgs e)
        {
            // Sums column 7 of each non-empty row into the total, starting from an empty string
            // that Val reads as 0.
            txtsch80LATotal.Text = "";
            short loopTo = Conversions.ToShort(sprsch80LA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(txtsch80LATotal.Text) + Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Value));
        }

        private void spr115TDPaymentDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr115TDPaymentDetails_Sheet1.RowCount = spr115TDPaymentDetails_Sheet1.RowCount + 1;
            }
        }

        private void spr115TDPaymentDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr115TDPaymentDetails;
        }

        private void spr115TDPaymentDetails_Change(object sender, ChangeEventArgs e)
        {
            // The column-4 sum goes into txt115TD_11, which txt115TD_1_TextChanged then subtracts
            // from txt115TD_10.
            txt115TD_11.Text = "";
            short loopTo = Conversions.ToShort(spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(txt115TD_11.Text) + Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value));
        }

        private void txt115TD_1_TextChanged(object sender, EventArgs e)
        {
            // Each line reads boxes set by the lines before it, so the order matters. txt115TD_6
            // uses the fresh txt115TD_3 and txt115TD_4iv, and txt115TD_12 uses the fresh
            // txt115TD_10.
            txt115TD_3.Text = Conversions.ToString(Conversion.Val(txt115TD_1.Text) + Conversion.Val(txt115TD_2.Text));
            txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(txt115TD_4i.Text) + Conversion.Val(txt115TD_4ii.Text) + Conversion.Val(txt115TD_4iii.Text));
            txt115TD_6.Text = Conversions.ToString(Conversion.Val(txt115TD_3.Text) - Conversion.Val(txt115TD_4iv.Text) - Conversion.Val(txt115TD_5.Text));
            txt115TD_10.Text = Conversions.ToString(Conversion.Val(txt115TD_7.Text) + Conversion.Val(txt115TD_8.Text));
            txt115TD_12.Text = Conversions.ToString(Conversion.Val(txt115TD_10.Text) - Conversion.Val(txt115TD_11.Text));
            // A negative balance is floored at zero. For example, txt115TD_10 = 500 and
            // txt115TD_11 = 700 give -200, which is shown as 0.
            if (Conversion.Val(txt115TD_12.Text) < 0d)
            {
                txt115TD_12.Text = Conversions.ToString((long)0);
            }

            // Writing txtNetTaxpay115TD raises its own TextChanged, which splits the amount into
            // payable and refund.
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(txt115TD_12.Text));
        }

        private void sprschGST_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // This handler grows sprGST_Sheet1, even though its name refers to sprschGST.
                sprGST_Sheet1.RowCount = sprGST_Sheet1.RowCount + 1;
            }
        }

        private void txtOS562XII_TextChanged(object sender, EventArgs e)
        {
            // Reruns the sprOSOther_Change recalculation, passing null for both the sender and the
            // event args.
            sprOSOther_Change(null, null);
        }

        private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The shared flag is set only when "Yes" is chosen. Picking another value later does
            // not reset TPITRMod1.strTaxAudit44AB.
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
            {
                TPITRMod1.strTaxAudit44AB = "Yes";
            }
        }

        private void txtNetTaxpay115TD_TextChanged(object sender, EventArgs e)
        {
            // Payable and refund are mirror differences, each floored at zero, so at most one is
            // positive. For example, a net of 300 with a refund of 100 gives 200 payable and 0
            // refund.
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(txtNetTaxpay115TD.Text) - Conversion.Val(txtRefund.Text));
            if (Conversion.Val(txtTaxPay115TD.Text) < 0d)
            {
                txtTaxPay115TD.Text = Conversions.ToString((long)0);
            }

            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(txtRefund.Text) - Conversion.Val(txtNetTaxpay115TD.Text));
            if (Conversion.Val(txtNetRefund115TD.Text) < 0d)
            {
                txtNetRefund115TD.Text = Conversions.ToString((long)0);
            }
        }

        private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
        {
            // Negative net income is shown as 0. IIf evaluates both branches, which is harmless
            // here because both are plain values.
            txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0d, 0, Conversion.Val(txtNetAgriIncome.Text)));
        }

        private void sprEmtDTAA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprEmtDTAA_Sheet1.RowCount = sprEmtDTAA_Sheet1.RowCount + 1;
            }
        }

        private void sprEmtDTAA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // This runs on EditChange, so the sum of column 0 is rebuilt as each keystroke changes
            // a cell.
            txtExemptDTAA.Text = Conversions.ToString((long)0);
            short loopTo = Conversions.ToShort(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));
        }

        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            // The head total is the plain sum of five boxes. Only edits to txtITRUSal trigger it
            // here.
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }

        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            // The base formula is payable plus refund claimed, minus the sum of the last valid
            // return's payable, regular SA and refundable. For example, 5000 + 1000 - (2000 + 500
            // + 0) = 3500.
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString((long)0);
            }

            // When both refund boxes are positive this branch runs last and wins. The
            // issued-refund figure is kept and the not-issued one is zeroed. If neither box is
            // positive, txtITRUAggTaxLiaRefundIssue is left unchanged.
            if (Conversion.Val(txtITRURefundIssue.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString((long)0);
            }
        }

        private void sprReturn_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // The handler name says sprReturn, but it grows sprITRUReturn_Sheet1.
                sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1;
            }
        }

        private void sprReasons_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // The handler name says sprReasons, but it grows sprITRUReasons_Sheet1.
                sprITRUReasons_Sheet1.RowCount = sprITRUReasons_Sheet1.RowCount + 1;
            }
        }

        private void sprITRUTxPayment_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUTxPayment_Sheet1.RowCount = sprITRUTxPayment_Sheet1.RowCount + 1;
            }
        }

        private void sprITRUTxPayment2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Handled apart from sprITRUTxPayment so each payment sheet grows on its own.
                sprITRUTxPayment2_Sheet1.RowCount = sprITRUTxPayment2_Sheet1.RowCount + 1;
            }
        }
    }
}
