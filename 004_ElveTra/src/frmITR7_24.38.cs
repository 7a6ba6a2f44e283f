/*
 * Event handlers for a tax-return form that recompute grid cells and totals, route a computed
 * total to one of several fields, and fill the verification section of a JSON return object. The
 * handlers share no state except form controls and the form-level counter i, which the Schedule D
 * handler reuses as its loop variable. Text is parsed with Conversion.Val, so blank or non-numeric
 * input counts as zero.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.MyServices;
using MySql.Data.MySqlClient;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR7_24
    {
        private void sprScheduleD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var withBlock = sprScheduleD_Sheet1;
            // All totals are reset first so each change rebuilds them from the grid instead of
            // adding to earlier results.
            txtTotAmountAppliedPY.Text = Conversions.ToString(0);
            txtTotAmountToBeApplied.Text = Conversions.ToString(0);
            txtTotAmountAppliedCurrAY.Text = Conversions.ToString(0);
            txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(0);
            txtTotBalanceAmount.Text = Conversions.ToString(0);
            txtoutofdeemed.Text = Conversions.ToString(0);
            txtAmtEalierAY.Text = Conversions.ToString(0);

            // When the grid has no non-empty rows, loopTo is -1, the loop body never runs and
            // every total stays 0.
            int loopTo = checked(withBlock.NonEmptyRowCount - 1);
            // i is a field of the form, not a local, so this loop overwrites whatever value it
            // held.
            i = 0;
            while (i <= loopTo)
            {
                // Column 9 gets column 4 minus column 6, floored at zero: 1000 and 300 give 700,
                // while 300 and 1000 give 0.
                if (Conversion.Val((sprScheduleD_Sheet1.Cells[i, 4].Value)) - Conversion.Val((sprScheduleD_Sheet1.Cells[i, 6].Value)) < 0d)
                {
                    sprScheduleD_Sheet1.Cells[i, 9].Value = 0;
                }
                else
                {
                    sprScheduleD_Sheet1.Cells[i, 9].Value = Conversion.Val((sprScheduleD_Sheet1.Cells[i, 4].Value)) - Conversion.Val((sprScheduleD_Sheet1.Cells[i, 6].Value));
                }

                // Column 8 gets column 6 minus column 7, floored at zero: 500 and 200 give 300.
                if (Conversion.Val((sprScheduleD_Sheet1.Cells[i, 6].Value)) - Conversion.Val((sprScheduleD_Sheet1.Cells[i, 7].Value)) < 0d)
                {
                    sprScheduleD_Sheet1.Cells[i, 8].Value = 0;
                }
                else
                {
                    sprScheduleD_Sheet1.Cells[i, 8].Value = Conversion.Val((sprScheduleD_Sheet1.Cells[i, 6].Value)) - Conversion.Val((sprScheduleD_Sheet1.Cells[i, 7].Value));
                }
                //FY
                txtTotAmountAppliedPY.Text = Conversions.ToString(Conversion.Val(txtTotAmountAppliedPY.Text) + Conversion.Val((sprScheduleD_Sheet1.Cells[i, 1].Value)));
                //In Which YEAR
                txtoutofdeemed.Text = Conversions.ToString(Conversion.Val(txtoutofdeemed.Text) + Conversion.Val((sprScheduleD_Sheet1.Cells[i, 4].Value)));
                //Amt of app earlier AY-PAST YEAR
                txtAmtEalierAY.Text = Conversions.ToString(Conversion.Val(txtAmtEalierAY.Text) + Conversion.Val((sprScheduleD_Sheet1.Cells[i, 5].Value)));

                //Amt of PRest Ret
                txtTotAmountToBeApplied.Text = Conversions.ToString(Conversion.Val(txtTotAmountToBeApplied.Text) + Conversion.Val((sprScheduleD_Sheet1.Cells[i, 6].Value)));
                //Curr Year Applied
                txtTotAmountAppliedCurrAY.Text = Conversions.ToString(Conversion.Val(txtTotAmountAppliedCurrAY.Text) + Conversion.Val((sprScheduleD_Sheet1.Cells[i, 7].Value)));
                //Cur Yr Not
                txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text) + Conversion.Val((sprScheduleD_Sheet1.Cells[i, 8].Value)));
                // The column 8 and 9 totals read the values written earlier in this same pass, so
                // the clamping steps must stay above these sums.
                txtTotBalanceAmount.Text = Conversions.ToString(Conversion.Val(txtTotBalanceAmount.Text) + Conversion.Val((sprScheduleD_Sheet1.Cells[i, 9].Value)));

                // The match is an exact, case-sensitive text comparison. When several rows match,
                // the last one wins; when none match, the field keeps its previous value.
                if (Operators.CompareString(sprScheduleD_Sheet1.Cells[i, 0].Text, TPITRMod1.strFY, false) == 0)
                {
                    txtAmtDeemedToBeApplied.Text = Conversions.ToString(Conversion.Val((sprScheduleD_Sheet1.Cells[i, 1].Value)));
                }

                checked
                {
                    i += 1;
                }
            }
            // The recomputed balance total is copied into the fixed cell at row 6, column 6 of the
            // balance sheet grid.
            sprBalanceSheet_Sheet1.Cells[6, 6].Value = Conversion.Val(txtTotBalanceAmount.Text);
        }

        private void sprScheduleD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Only forward movement past the end adds a row, which gives the user a fresh blank
            // row to type into.
            if (e.AdvanceNext)
            {
                var withBlock = sprScheduleD_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void txtTotalContriFund_TextChanged(object sender, EventArgs e)
        {
            // Contains("v") is case-sensitive. Example: 10000 - 2000 - 1000 + 500 gives 7500, with
            // the other-donation amount added, not subtracted.
            if (Operators.CompareString(cboSecExemptionClaimed.Text, "11:Section 11", false) == 0 | cboSecExemptionClaimed.Text.ToString().Contains("v")==true)
            {
                txtVolContribution.Text = Conversions.ToString(Conversion.Val(txtTotalContriFund.Text) - Conversion.Val(txtCorpusFundDonation.Text) - Conversion.Val(txtFCorpusFundDonation.Text) + Conversion.Val(txtDonationOther.Text));
            }
        }

        private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
        {
            // Only one target field is written. Exempt income above zero takes priority over the
            // "Yes" flag, and the fields that are not chosen keep their old values.
            if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0d | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0d)
            {
                txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
            }
            else
            {
                if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
                {
                    txtPartB310.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
                }
                else
                {
                    txtSpecialRateIncome.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
                }
            }
        }

        /// <summary>
        /// A new Verification object is assigned to the ref parameter, so any earlier verification
        /// data on ITR7 is replaced.
        /// </summary>
        private void Verification(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            // *** Verification ***
            ITR7.Verification = new BriteRex.API21.ITR7_24MainJson.ITR7Json.VerificationJson();
            ITR7.Verification.Declaration = new BriteRex.API21.ITR7_24MainJson.ITR7Json.VerificationJson.DeclarationJson();
            ITR7.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
            ITR7.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
            ITR7.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerfPAN.Text);
            if (Operators.CompareString(cboCapacity.Text, "", false) != 0)
            {
                // Only the first two characters of the combo text are kept, upper-cased, so "ab
                // Something" becomes "AB".
                ITR7.Verification.Declaration.Capacity = Strings.UCase(cboCapacity.Text.Substring(0, 2)).ToString();
            }
            else
            {
                ITR7.Verification.Declaration.Capacity = "";
            }

            // The date is written in ISO yyyy-MM-dd form, and today's date is used whenever the
            // masked text is not a valid date.
            if (Information.IsDate(mskDate.Text))
            {
                ITR7.Verification.Date = Conversions.ToDate(mskDate.Text).ToString("yyyy-MM-dd");
            }
            else
            {
                ITR7.Verification.Date = DateTime.Today.ToString("yyyy-MM-dd");
            }

            ITR7.Verification.Place = Strings.Trim(txtVerfPlace.Text);
        }

        private void sprTCS_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprTCS_Sheet1;
            // Only rows whose first column reads exactly "S - Self" are recalculated. Column 10 is
            // not floored, so 300 minus 800 stores -500.
            if (Operators.CompareString(withBlock.Cells[e.Row, 0].Text, "S - Self", false) == 0)
            {
                withBlock.Cells[e.Row, 10].Value = Conversion.Val((withBlock.Cells[e.Row, 5].Value)) - Conversion.Val((withBlock.Cells[e.Row, 7].Value));
            }
        }

    }
}
