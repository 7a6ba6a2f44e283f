/*
 * Event handlers of a Windows Forms tax-return form that keep derived figures in step as the user
 * edits text boxes, combo boxes and spreadsheet grids, plus a method that fills the verification
 * block of the return's JSON object model. Several handlers call one another directly with null
 * arguments, so one edit runs through a chain: the return choice or the DIN box reruns the
 * additional-liability calculation, which then refreshes net amount payable and tax due. Grid
 * Change handlers reset their totals to zero and re-sum the grid's rows. The MouseDown handlers
 * record the last clicked grid in the shared field TPITRMod1.activeSpread. Every amount is parsed
 * with Conversion.Val, so blank text, or text that does not start with a number, reads as zero.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElvaTec;
using System.Data.SqlClient;
using System.Security.Cryptography;
using System.Xml.Serialization;
using BriteRex.API21;
using System.Runtime;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Sets the additional tax liability as a percentage of the base (refund not issued +
        /// refund issued − the 234F amount). The rate depends on the return choice's index and on
        /// whether the DIN box holds text. Example: a base of 10000 at index 1 gives 5000 with a
        /// blank DIN and 6000 with a DIN.
        /// </summary>
        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            txtITRUAddiTaxLia.Text = "0";
            txtITRUNetAmtPayable.Text = "0";

            // The variable is named aggIncome but holds the liability base described above; the
            // 234F amount lowers it.
            double aggIncome = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);

            // A zero or negative base gives zero additional liability instead of a negative
            // figure.
            if (aggIncome > 0)
            {
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    txtITRUAddiTaxLia.Text = System.Convert.ToString(Math.Round(aggIncome * 0.25));
                    // When a DIN is present this overwrites the rate just applied; the same
                    // pattern follows in each branch.
                    if ((txtDINNo.Text.Trim() != ""))
                    {
                        txtITRUAddiTaxLia.Text = System.Convert.ToString(Math.Round(aggIncome * 0.35));
                    }
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = System.Convert.ToString(Math.Round(aggIncome * 0.5));
                    if ((txtDINNo.Text.Trim() != ""))
                    {
                        txtITRUAddiTaxLia.Text = System.Convert.ToString(Math.Round(aggIncome * 0.6));
                    }
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = System.Convert.ToString(Math.Round(aggIncome * 0.6));
                    if ((txtDINNo.Text.Trim() != ""))
                    {
                        txtITRUAddiTaxLia.Text = System.Convert.ToString(Math.Round(aggIncome * 0.7));
                    }
                }
                else
                {
                    txtITRUAddiTaxLia.Text = System.Convert.ToString(Math.Round(aggIncome * 0.7));
                    if ((txtDINNo.Text.Trim() != ""))
                    {
                        txtITRUAddiTaxLia.Text = System.Convert.ToString(Math.Round(aggIncome * 0.8));
                    }
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = System.Convert.ToString(0);
            }

            // The order matters: the first call rebuilds net amount payable from the new
            // additional liability, and the second reads that net amount to work out tax due.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// A DIN changes which rate applies, so the whole additional-liability chain is rerun.
        /// </summary>
        private void txtDINNo_TextChanged(object sender, EventArgs e)
        {

            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        private void txtITRU140B_TextChanged(object sender, EventArgs e)
        {

            // Passing the text through Val normalises it, e.g. "12abc" becomes "12".
            txtITRUTax140B.Text = Convert.ToString(Conversion.Val(txtITRU140B.Text));

        }
        /// <summary>
        /// Tax due is net amount payable minus the tax paid under 140B, floored at zero; e.g. 8000
        /// payable with 10000 paid gives 0.
        /// </summary>
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTaxDue.Text = Convert.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));

            if (Conversion.Val(txtITRUTaxDue.Text) < 0)
            {
                txtITRUTaxDue.Text = Convert.ToString(0);
            }
        }
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            txtITRUNetAmtPayable.Text = Convert.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }
        private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
        {

            // On "Yes" the income in the last valid return is recomputed; any other text zeroes
            // it.
            if (cboITRUAssyr.Text == "Yes")
            {
                txtITRUTotHead_TextChanged(null, null);
            }
            else
            {
                txtITRUtotInconLastValidRet.Text = Convert.ToString(0);
            }

            txtITRUTotIncPartBTI.Text = Convert.ToString(Conversion.Val(txtBalanceTotalIncome.Text));

            // Copied as raw text, not passed through Val like the total income above.
            txtITRUAmtPayable.Text = txtTaxPayable.Text;
            txtITRUAmtRefundable.Text = txtRefund.Text;
        }

        private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
        {
            // The result can be negative; no floor is applied here.
            txtITRUtotInconLastValidRet.Text = Convert.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
        }
        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        private void sprSchjA2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchjA2;
        }

        /// <summary>
        /// Aggregate income is gross total income minus special-rate income, anonymous donations
        /// and the 115BBI income, floored at zero.
        /// </summary>
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            txtAggregateBTI17.Text = Convert.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtSpecialRateIncome.Text) - Conversion.Val(txtAnonymousDonations.Text) - Conversion.Val(txtIncCharge115BBI.Text));

            if (Conversion.Val(txtAggregateBTI17.Text) < 0)
            {
                txtAggregateBTI17.Text = Convert.ToString(0);
            }
        }

        private void cboSecExemptionClaimed_SelectedIndexChanged(object sender, EventArgs e)
        {
            Applicability_PartBTIB1();
        }

        private void txtCorpusFundDonation_TextChanged(object sender, EventArgs e)
        {
            txtVoluntaryContriFund.Text = Convert.ToString((Conversion.Val(txtOthCurpusTotal.Text) + Conversion.Val(txtCorpusFundDonation.Text)));

        }

        /// <summary>
        /// Recomputes Schedule D: for each row, column 9 = max(col4 − col6, 0) and column 8 =
        /// max(col6 − col7, 0), then the totals boxes sum columns 1, 4, 5, 6, 7, 8 and 9. Example:
        /// col4 = 500, col6 = 300, col7 = 100 gives col9 = 200 and col8 = 200.
        /// </summary>
        private void sprScheduleD_Change(object sender, ChangeEventArgs e)
        {
            // The totals are zeroed first because the loop below adds onto their current text.
            txtTotAmountAppliedPY.Text = Convert.ToString(0);
            txtTotAmountToBeApplied.Text = Convert.ToString(0);
            txtTotAmountAppliedCurrAY.Text = Convert.ToString(0);
            txtTotAmountNotAppliedCurrAY.Text = Convert.ToString(0);
            txtTotBalanceAmount.Text = Convert.ToString(0);

            txtoutofdeemed.Text = Convert.ToString(0);
            txtAmtEalierAY.Text = Convert.ToString(0);

            // Visits rows 0 through NonEmptyRowCount − 1.
            for (i = 0; i <= sprScheduleD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                if ((Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value)) < 0)
                {
                    sprScheduleD_Sheet1.Cells[i, 9].Value = 0;
                }
                else
                {
                    sprScheduleD_Sheet1.Cells[i, 9].Value = Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value);
                }

                if ((Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value) - Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value)) < 0)
                {
                    sprScheduleD_Sheet1.Cells[i, 8].Value = 0;
                }
                else
                {
                    sprScheduleD_Sheet1.Cells[i, 8].Value = Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value) - Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value);
                }


                // Each total is carried through its text box, read back with Val and rewritten for
                // each row.
                txtTotAmountAppliedPY.Text = Convert.ToString(Conversion.Val(txtTotAmountAppliedPY.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));


                txtoutofdeemed.Text = Convert.ToString(Conversion.Val(txtoutofdeemed.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Value));

                txtAmtEalierAY.Text = Convert.ToString(Conversion.Val(txtAmtEalierAY.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 5].Value));

                txtTotAmountToBeApplied.Text = Convert.ToString(Conversion.Val(txtTotAmountToBeApplied.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value));
                txtTotAmountAppliedCurrAY.Text = Convert.ToString(Conversion.Val(txtTotAmountAppliedCurrAY.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value));
                txtTotAmountNotAppliedCurrAY.Text = Convert.ToString(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 8].Value));
                txtTotBalanceAmount.Text = Convert.ToString(Conversion.Val(txtTotBalanceAmount.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 9].Value));

                // A row whose first column equals the current financial year sets the
                // deemed-applied amount. With no match the box keeps its old value, and with
                // several matches the last one wins.
                if ((sprScheduleD_Sheet1.Cells[i, 0].Text) == TPITRMod1.strFY)
                {
                    txtAmtDeemedToBeApplied.Text = Convert.ToString(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
                }
            }

            // The balance total is also written into cell (6, 6) of the balance sheet grid.
            sprBalanceSheet_Sheet1.Cells[6, 6].Value = Conversion.Val(txtTotBalanceAmount.Text);

        }

        private void sprScheduleD_Advance(object sender, AdvanceEventArgs e)
        {
            // When the user moves past the last cell, a row is added so entry can go on.
            if (e.AdvanceNext == true)
            {
                sprScheduleD_Sheet1.RowCount += 1;
            }
        }

        private void txtTotalContriFund_TextChanged(object sender, EventArgs e)
        {


            // Only exactly "11:Section 11", or any text containing a lowercase "v", updates
            // voluntary contribution; otherwise the box keeps its old value.
            if (cboSecExemptionClaimed.Text == "11:Section 11" | cboSecExemptionClaimed.Text.Contains("v"))
            {
                // Total contributions minus both corpus donation amounts, plus other donations.
                txtVolContribution.Text = Convert.ToString(Conversion.Val(txtTotalContriFund.Text) - Conversion.Val(txtCorpusFundDonation.Text) - Conversion.Val(txtFCorpusFundDonation.Text) + Conversion.Val(txtDonationOther.Text));
            }
        }

        private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
        {
            // Sends the Schedule SI total to one of three boxes: the special-rate box in part 2 if
            // either 10(21) or 10(23C) exempt income is positive, otherwise part B 3(10) when the
            // provision flag is "Yes", otherwise special-rate income.
            if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0 | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0)
            {
                txtt2IncChargeableTaxSplRates.Text = Convert.ToString(Conversion.Val(txtSchdSITotal.Text));
            }
            else
            {
                if (cbo22provisionFlag.Text == "Yes")
                {
                    txtPartB310.Text = Convert.ToString(Conversion.Val(txtSchdSITotal.Text));
                }
                else
                {
                    txtSpecialRateIncome.Text = Convert.ToString(Conversion.Val(txtSchdSITotal.Text));

                }
            }
        }

        /// <summary>
        /// Replaces any existing Verification on the passed object with a new one, filled from the
        /// form's name, father's name, PAN, capacity, date and place fields.
        /// </summary>
        private void Verification(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {

            ITR7.Verification = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.VerificationJson();
            ITR7.Verification.Declaration = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.VerificationJson.DeclarationJson();

            ITR7.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
            ITR7.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
            ITR7.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerfPAN.Text);

            if (cboCapacity.Text != "")
            {
                // Capacity is the first two characters of the combo text in upper case, so any
                // non-empty selection needs at least two characters.
                ITR7.Verification.Declaration.Capacity = Strings.UCase(cboCapacity.Text.Substring(0, 2).ToString());
            }
            else
            {
                ITR7.Verification.Declaration.Capacity = "";
            }
            // A date the mask box cannot parse is replaced by today's date; either way it is
            // written as yyyy-MM-dd.
            if (Information.IsDate(mskDate.Text) == true)
            {
                ITR7.Verification.Date = Convert.ToDateTime(mskDate.Text).ToString("yyyy-MM-dd");
            }
            else
            {
                ITR7.Verification.Date = DateTime.Today.ToString("yyyy-MM-dd");
            }

            ITR7.Verification.Place = Strings.Trim(txtVerfPlace.Text);

        }

        private void sprTCS_EditChange(object sender, EditorNotifyEventArgs e)
        {
           
            // Only rows marked "S-self" get column 10 = column 5 − column 7. The result is not
            // floored, and other rows are left as they are.
            if (sprTCS_Sheet1.Cells[e.Row, 0].Text == "S-self")
            {
                sprTCS_Sheet1.Cells[e.Row, 10].Value = (Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 7].Value));
            }
        }

        private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
        {
            // Restarts the 140B total from zero, then adds column 3 of each row.
            txtITRU140B.Text = Convert.ToString(0);

            for (short i = 0; i <= (sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1); i++)
            {
                // The total lands in txtITRU140B, whose handler above copies it into the 140B tax
                // figure used for tax due.
                txtITRU140B.Text = Convert.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value));
            }
        }

        private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
        {
            // Same summing of column 3 as the first payment grid, but into the second 140B total
            // box.
            txtITRU140B2.Text = Convert.ToString(0);

            for (short i = 0; i <= (sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtITRU140B2.Text = Convert.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value));
            }
        }
        private void sprITRUReasons_MouseDown(object sender, MouseEventArgs e)
        {
            // Like the other MouseDown handlers, records this grid as the active one in the shared
            // module field.
            TPITRMod1.activeSpread = sprITRUReasons;
        }
        private void sprITRUReturn_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUReturn;
        }

        private void sprITRUTxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment;
        }

        private void sprITRUTxPayment2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment2;
        }
    }
}
