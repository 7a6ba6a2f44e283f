/*
 * Recalculates the Schedule D grid's derived columns and its running totals, then copies the
 * balance total into the balance-sheet grid. The handlers also add a Schedule D row on each
 * forward advance, derive the voluntary contribution and special-rate income boxes from other
 * fields, and compute column 10 for self TCS rows. Verification fills the verification block of
 * the return object it is given. Each handler recomputes from the current control text through
 * Val, so a blank or non-numeric entry counts as 0.
 */
using System;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Every change rebuilds all totals from scratch; the seven total boxes go back to 0 first
        /// so this pass's running sums don't add onto the previous pass.
        /// </summary>
        private void sprScheduleD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {

            txtTotAmountAppliedPY.Text = 0.ToString();
            txtTotAmountToBeApplied.Text = 0.ToString();
            txtTotAmountAppliedCurrAY.Text = 0.ToString();
            txtTotAmountNotAppliedCurrAY.Text = 0.ToString();
            txtTotBalanceAmount.Text = 0.ToString();
            txtoutofdeemed.Text = 0.ToString();
            txtAmtEalierAY.Text = 0.ToString();
            // NonEmptyRowCount bounds the loop, so trailing blank rows added by the Advance
            // handler are left out.
            for (i = 0; i <= sprScheduleD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                //Balance as on 31.03.2021 = Amount Deemed to be Applied (as per Sch CG) +  Amount of Application out of 
                //             Deemed Application (Total A2) + Amount of earlier app,allocated to concerned yr upto 
                //             31.03.20 (Total B4)-Amt Applied in CY-Amt appl in CY out of earlier yr Funds
                if ((Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Value) - Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value)) < 0D)
                    sprScheduleD_Sheet1.Cells[i, 9].Value = 0;
                else
                    sprScheduleD_Sheet1.Cells[i, 9].Value = Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Value) - Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value);

                //08/08/2019 not allowable to be deducted
                if ((Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value)) < 0D)
                    sprScheduleD_Sheet1.Cells[i, 8].Value = 0;
                else
                    sprScheduleD_Sheet1.Cells[i, 8].Value = Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value);

                // Column 9 now holds column 4 minus column 6, and column 8 holds column 6 minus
                // column 7, each floored at 0. For example, 4 = 500, 6 = 700 and 7 = 300 give 9 =
                // 0 and 8 = 400. The sums below therefore pick up this row's fresh values. Each
                // total is kept as text and re-read with Val on every row.
                txtTotAmountAppliedPY.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotAmountAppliedPY.Text) + Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
                txtoutofdeemed.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtoutofdeemed.Text) + Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Value));
                txtAmtEalierAY.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtAmtEalierAY.Text) + Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 5].Value));
                txtTotAmountToBeApplied.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotAmountToBeApplied.Text) + Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value));
                txtTotAmountAppliedCurrAY.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotAmountAppliedCurrAY.Text) + Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value));
                txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotAmountNotAppliedCurrAY.Text) + Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 8].Value));
                // Once the loop ends, this column 9 total is also written to balance-sheet cell
                // row 6, column 6.
                txtTotBalanceAmount.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotBalanceAmount.Text) + Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 9].Value));

                // Only a row whose column 0 text matches the current year string exactly
                // (case-sensitive) sets the deemed amount. With no match the box keeps its old
                // value, and with several matches the last one wins.
                if (Microsoft.VisualBasic.Strings.StrComp(sprScheduleD_Sheet1.Cells[i, 0].Text, TPITRMod1.strFY, Microsoft.VisualBasic.CompareMethod.Binary) == 0) //get current year
                    txtAmtDeemedToBeApplied.Text = Conversions.ToString(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
            }
            //Balance as on 31.03.2021
            sprBalanceSheet_Sheet1.Cells[6, 6].Value = Microsoft.VisualBasic.Conversion.Val(txtTotBalanceAmount.Text);
        }

        private void sprScheduleD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Each forward advance appends one empty row so entry can continue below the last row;
            // a backward advance changes nothing.
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = sprScheduleD_Sheet1;
                sheet.RowCount = sheet.RowCount + 1;
            }
        }


        private void txtTotalContriFund_TextChanged(object sender, System.EventArgs e)
        {
            // Applies only when the exemption text is exactly "11:Section 11" or contains a
            // lowercase v, since Contains is case-sensitive; otherwise the voluntary contribution
            // keeps its value. For example, total 1000, corpus 200, foreign corpus 100 and other
            // donation 50 give 750.
            if (cboSecExemptionClaimed.Text == "11:Section 11" | cboSecExemptionClaimed.Text.Contains("v"))
                txtVolContribution.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotalContriFund.Text) - Microsoft.VisualBasic.Conversion.Val(txtCorpusFundDonation.Text) - Microsoft.VisualBasic.Conversion.Val(txtFCorpusFundDonation.Text) + Microsoft.VisualBasic.Conversion.Val(txtDonationOther.Text));
        }
        private void txtSchdSITotal_TextChanged(object sender, System.EventArgs e)
        {
            // Exactly one target receives the Schedule SI total, checked in order: positive exempt
            // income in either field wins, then a provision flag of exactly "Yes", else
            // special-rate income. The two targets not chosen keep whatever they held.
            if ((Microsoft.VisualBasic.Conversion.Val(txtExmpIncomeUS1021.Text) > 0D | Microsoft.VisualBasic.Conversion.Val(txtExmptIncomeUS1023C.Text) > 0D))
                txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchdSITotal.Text));
            else if (Microsoft.VisualBasic.Strings.StrComp(cbo22provisionFlag.Text, "Yes", Microsoft.VisualBasic.CompareMethod.Binary) == 0)
            {
                txtPartB310.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
            }
            else
                txtSpecialRateIncome.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
        }

        private void Verification(ref ITR7_26MainJson.ITR7Json ITR7)
        {

            // Replaces any earlier verification block on the passed object, so fields from a
            // previous call don't carry over.
            ITR7.Verification = new ITR7_26MainJson.ITR7Json.VerificationJson();
            ITR7.Verification.Declaration = new ITR7_26MainJson.ITR7Json.VerificationJson.DeclarationJson();
            ITR7.Verification.Declaration.AssesseeVerName = txtFullName.Text.Trim();
            ITR7.Verification.Declaration.FatherName = txtFatherName.Text.Trim();
            ITR7.Verification.Declaration.AssesseeVerPAN = txtVerfPAN.Text.Trim();

            // Capacity keeps the first two characters of the combo text in upper case, so "ab..."
            // becomes "AB"; an empty combo gives an empty capacity.
            if (Microsoft.VisualBasic.Strings.StrComp(cboCapacity.Text, "", Microsoft.VisualBasic.CompareMethod.Binary) != 0)
                ITR7.Verification.Declaration.Capacity = cboCapacity.Text.Substring(0, 2).ToString().ToUpper();
            else
                ITR7.Verification.Declaration.Capacity = "";
            // A blank or unparseable date falls back to today; either way the date is written as
            // yyyy-MM-dd.
            if (Information.IsDate(mskDate.Text))
                ITR7.Verification.Date = Conversions.ToDate(mskDate.Text).ToString("yyyy-MM-dd");
            else
                ITR7.Verification.Date = System.DateTime.Today.ToString("yyyy-MM-dd");
            ITR7.Verification.Place = txtVerfPlace.Text.Trim();
        }

        private void sprTCS_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Only rows whose column 0 reads exactly "S - Self" get column 10 set to column 5
            // minus column 7, with no floor at 0, so 100 and 150 give -50. Other rows are left
            // alone.
            if (Microsoft.VisualBasic.Strings.StrComp(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", Microsoft.VisualBasic.CompareMethod.Binary) == 0)
                sprTCS_Sheet1.Cells[e.Row, 10].Value = (Microsoft.VisualBasic.Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 5].Value)) - (Microsoft.VisualBasic.Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 7].Value));
        }

    }
}
