/*
 * Copies the rows of four spread sheets into the ScheduleIT, ScheduleTDS2, ScheduleTDS3 and
 * ScheduleTCS parts of an ITR7 JSON object. It also keeps several derived text boxes on the form
 * up to date. GenerateSchedule_IT_TDS2_TDS3_TCS fills the object passed by reference. Each
 * schedule is built only when its sheet has a non-empty row, so an empty sheet leaves that
 * property unassigned. Cells are read through Conversion.Val, which yields 0 for blank or
 * non-numeric text, and amounts are rounded to whole numbers. The event handlers recompute totals
 * from other boxes, rerun spread change handlers after a combo closes, or record the last clicked
 * spread.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {

        #region  GenerateJsonData 
        /// <summary>
        /// The four blocks run in order and do not depend on each other. Every loop uses the member
        /// i as its counter rather than a local, so the call overwrites that member's value.
        /// </summary>
        private void GenerateSchedule_IT_TDS2_TDS3_TCS(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {

            // Rows 0 through NonEmptyRowCount-1 are read; for example, a count of 3 reads rows 0,
            // 1 and 2.
            if ((sprAdvanceTax_Sheet1.NonEmptyRowCount > 0))
            {
                double TotAmt = 0.0;
                // A new schedule and list are created here, replacing any ScheduleIT the object
                // already held.
                ITR7.ScheduleIT = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleITJson();
                ITR7.ScheduleIT.TaxPayment = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson>();
                var loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var ScheduleIT = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson();

                    ScheduleIT.BSRCode = Conversions.ToString(sprAdvanceTax_Sheet1.Cells[i, 1].Value);
                    // Dates that IsDate accepts are rewritten as yyyy-MM-dd. Any other text, blank
                    // included, gives an empty DateDep instead of an exception.
                    if ((Information.IsDate(sprAdvanceTax_Sheet1.Cells[i, 2].Text)))
                        ScheduleIT.DateDep = Conversions.ToDate(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    else
                        ScheduleIT.DateDep = "";
                    // Val reads only the leading number, so 12abc gives 12. (long)Math.Round
                    // rounds half to even, so 2.5 gives 2 and 3.5 gives 4.
                    ScheduleIT.SrlNoOfChaln = (long)Math.Round(Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 3].Text));
                    // The Val result is turned into text and then into a long, which rounds it;
                    // for example, 1234.6 becomes 1235.
                    ScheduleIT.Amt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
                    // The total adds unrounded values and is rounded once at the end, so it can
                    // differ from the sum of the row amounts. For example, two rows of 10.4 each
                    // give Amt 10, but the total is 21.
                    TotAmt += Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value);
                    ITR7.ScheduleIT.TaxPayment.Add(ScheduleIT);

                }
                ITR7.ScheduleIT.TotalTaxPayments = Conversions.ToLong(Conversions.ToString(Math.Round(TotAmt)));
            }

            if ((sprTDS16A_Sheet1.NonEmptyRowCount > 0))
            {
                ITR7.ScheduleTDS2 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS2Json();
                ITR7.ScheduleTDS2.TDSOthThanSalaryDtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson>();
                var loopTo1 = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var ScheduleTDS2 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson();

                    // Only the first character of the column 0 text is kept, so text beginning
                    // with S gives S. Blank text gives an empty name.
                    if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 0].Text, "", false) != 0)
                    {
                        ScheduleTDS2.TDSCreditName = Strings.Left(sprTDS16A_Sheet1.Cells[i, 0].Text, 1);
                    }
                    else
                    {
                        ScheduleTDS2.TDSCreditName = "";
                    }
                    // PAN and Aadhaar are written only when the trimmed cell is non-blank.
                    // Conversions.ToLong throws InvalidCastException if the Aadhaar text is not
                    // numeric.
                    if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 1].Text.Trim(), "", false) != 0)
                        ScheduleTDS2.PANofOtherPerson = sprTDS16A_Sheet1.Cells[i, 1].Text.Trim();
                    if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 2].Text.Trim(), "", false) != 0)
                        ScheduleTDS2.AadhaarOfOtherPerson = Conversions.ToLong(sprTDS16A_Sheet1.Cells[i, 2].Text.Trim());
                    ScheduleTDS2.TANOfDeductor = sprTDS16A_Sheet1.Cells[i, 3].Text.Trim();
                    // The year and the brought-forward amount are written together, and only when
                    // column 5 is non-zero. The year then goes through Conversions.ToInteger,
                    // which throws on blank or non-numeric column 4 text.
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 5].Value) != 0.0)
                    {
                        ScheduleTDS2.DeductedYr = Conversions.ToInteger(sprTDS16A_Sheet1.Cells[i, 4].Text);
                        ScheduleTDS2.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 5].Value));
                    }

                    ScheduleTDS2.TaxDeductCreditDtls = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson.TaxDeductCreditDtlsJson();
                    // Zero deducted amounts are skipped and their properties left unassigned.
                    // TaxClaimedOwnHands below is always written, even when it is 0.
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 6].Value) != 0.0)
                        ScheduleTDS2.TaxDeductCreditDtls.TaxDeductedOwnHands = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 6].Value));
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 7].Value) != 0.0)
                        ScheduleTDS2.TaxDeductCreditDtls.TaxDeductedIncome = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 7].Value));
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 8].Value) != 0.0)
                        ScheduleTDS2.TaxDeductCreditDtls.TaxDeductedTDS = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 8].Value));

                    ScheduleTDS2.TaxDeductCreditDtls.TaxClaimedOwnHands = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 9].Value));
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 10].Value) != 0.0)
                        ScheduleTDS2.TaxDeductCreditDtls.TaxClaimedIncome = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 10].Value));
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 11].Value) != 0.0)
                        ScheduleTDS2.TaxDeductCreditDtls.TaxClaimedTDS = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 11].Value));
                    if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 12].Text, "", false) != 0)
                        ScheduleTDS2.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = sprTDS16A_Sheet1.Cells[i, 12].Text;

                    // Gross amount and head of income are written as a pair, and only for a
                    // non-zero gross amount. AmtCarriedFwd is written for every row.
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 13].Value) != 0.0)
                    {
                        ScheduleTDS2.GrossAmount = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 13].Value));
                        ScheduleTDS2.HeadOfIncome = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 14].Value);
                    }
                    ScheduleTDS2.AmtCarriedFwd = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 15].Value));
                    ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Add(ScheduleTDS2);

                }
                // The schedule total comes from the txtTDS16A box, not from the rows just read.
                ITR7.ScheduleTDS2.TotalTDSonOthThanSals = (long)Math.Round(Conversion.Val(txtTDS16A.Text));

            }

            // This block follows the TDS2 layout, but the buyer or tenant PAN and Aadhaar sit in
            // columns 3 and 4. Every later column is therefore one place further right: year in 5,
            // brought-forward amount in 6, carried-forward amount in 16.
            if ((sprTDS26QB_Sheet1.NonEmptyRowCount > 0))
            {
                ITR7.ScheduleTDS3 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS3Json();
                ITR7.ScheduleTDS3.TDS3onOthThanSalDtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson>();
                var loopTo2 = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var ScheduleTDS3 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson();
                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 0].Text, "", false) != 0)
                    {
                        ScheduleTDS3.TDSCreditName = Strings.Left(sprTDS26QB_Sheet1.Cells[i, 0].Text, 1);
                    }
                    else
                    {
                        ScheduleTDS3.TDSCreditName = "";
                    }
                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 1].Text.Trim(), "", false) != 0)
                        ScheduleTDS3.PANofOtherPerson = sprTDS26QB_Sheet1.Cells[i, 1].Text.Trim();
                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 2].Text.Trim(), "", false) != 0)
                        ScheduleTDS3.AadhaarOfOtherPerson = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 2].Text.Trim());
                    ScheduleTDS3.PANOfBuyerTenant = sprTDS26QB_Sheet1.Cells[i, 3].Text.Trim();
                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 4].Text.Trim(), "", false) != 0)
                        ScheduleTDS3.AadhaarOfBuyerTenant = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 4].Text.Trim());

                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 6].Value) != 0.0)
                    {
                        // DeductedYr is converted with Conversions.ToLong here, so blank or
                        // non-numeric column 5 text throws whenever column 6 is non-zero.
                        ScheduleTDS3.DeductedYr = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 5].Text);
                        ScheduleTDS3.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 6].Value));
                    }

                    ScheduleTDS3.TaxDeductCreditDtls = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson.Taxdeductcreditdtls1();
                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 7].Value) != 0.0)
                        ScheduleTDS3.TaxDeductCreditDtls.TaxDeductedOwnHands = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 7].Value));
                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 8].Value) != 0.0)
                        ScheduleTDS3.TaxDeductCreditDtls.TaxDeductedIncome = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 8].Value));
                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 9].Value) != 0.0)
                        ScheduleTDS3.TaxDeductCreditDtls.TaxDeductedTDS = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 9].Value));

                    ScheduleTDS3.TaxDeductCreditDtls.TaxClaimedOwnHands = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 10].Value));
                    // Unlike its neighbours, this field is written only for positive values, so a
                    // negative claimed income is left out.
                    if ((Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 11].Value) > 0.0))
                        ScheduleTDS3.TaxDeductCreditDtls.TaxClaimedIncome = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 11].Value));
                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 12].Value) != 0.0)
                        ScheduleTDS3.TaxDeductCreditDtls.TaxClaimedTDS = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 12].Value));
                    // This cell is converted with Conversions.ToLong, so any non-blank text in
                    // column 13 must be numeric or the conversion throws.
                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 13].Text, "", false) != 0)
                        ScheduleTDS3.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 13].Text);

                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 14].Value) != 0.0)
                    {
                        ScheduleTDS3.GrossAmount = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 14].Value));
                        ScheduleTDS3.HeadOfIncome = Conversions.ToString(sprTDS26QB_Sheet1.Cells[i, 15].Value);
                    }
                    ScheduleTDS3.AmtCarriedFwd = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 16].Value));
                    ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Add(ScheduleTDS3);

                }
                // The total comes from txtSellerTDS and does not depend on the row values.
                ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal = (long)Math.Round(Conversion.Val(txtSellerTDS.Text));

            }

            if ((sprTCS_Sheet1.NonEmptyRowCount > 0))
            {
                ITR7.ScheduleTCS = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTCSJson();
                ITR7.ScheduleTCS.TCSDetails = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson>();
                // The TCS total is set from txtTotalTCS before the rows are read, and the rows do
                // not change it.
                ITR7.ScheduleTCS.TotalSchTCS = (long)Math.Round(Conversion.Val(txtTotalTCS.Text));
                var loopTo3 = sprTCS_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var TCS = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson();
                    TCS.EmployerOrDeductorOrCollectDetl = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.EmployerOrDeductorOrCollectDetlJson();
                    // The cell text is copied first, then shortened to S or O when it matches one
                    // of the two listed options exactly. Any other text, blank included, is kept
                    // as typed.
                    TCS.EmployerOrDeductorOrCollectDetl.TCSCreditName = sprTCS_Sheet1.Cells[i, 0].Text;
                    if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "S - Self", false) == 0)
                        TCS.EmployerOrDeductorOrCollectDetl.TCSCreditName = "S";
                    else if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "O - Other Person", false) == 0)
                        TCS.EmployerOrDeductorOrCollectDetl.TCSCreditName = "O";
                    TCS.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 1].Text.Trim();
                    TCS.EmployerOrDeductorOrCollectDetl.PANofOtherPerson = sprTCS_Sheet1.Cells[i, 2].Text.Trim();
                    // The year and brought-forward amount are read only when column 3 holds a
                    // positive number. Blank text gives 0 and skips both fields, while 2021 gives
                    // a year of 2021.
                    if ((Conversion.Val(sprTCS_Sheet1.Cells[i, 3].Value) > 0.0))
                    {
                        TCS.DeductedYr = (int)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 3].Value));
                        TCS.BroughtFwdTCSAmt = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value));
                    }

                    // Both nested detail objects are always created, and every amount in them is
                    // written, zero included, unlike the optional TDS fields.
                    TCS.TCSCurrFYDtls = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSCurrFYDtlsJson();
                    TCS.TCSCurrFYDtls.TCSAmtCollOwnHands = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 5].Value));
                    TCS.TCSCurrFYDtls.TCSAmtCollOthrHands = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 6].Value));

                    TCS.TCSClaimedThisYearDtls = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson();
                    TCS.TCSClaimedThisYearDtls.TCSAmtCollOwnHands = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value));
                    TCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson.TCSAmtCollOthrHandsJson();
                    TCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value));
                    TCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn = sprTCS_Sheet1.Cells[i, 9].Text;
                    TCS.AmtCarriedFwd = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 10].Value));

                    ITR7.ScheduleTCS.TCSDetails.Add(TCS);

                }
            }
        }


        #endregion

        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            // The two dividend boxes are summed through Val, so blank or non-numeric text counts
            // as 0; for example, 1500 and 250.5 give 1750.5.
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(this.txtDividendOthThan22e.Text) + Conversion.Val(this.txtDividend22e.Text));
        }

        private void sprschJB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Null sender and args are passed to the change handler, so that handler must not rely
            // on them when it reruns after the drop-down closes.
            sprschJB_Change(null, null);
        }

        private void sprSchKPartB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // As with the JB spread, the change handler reruns with null arguments once the combo
            // closes.
            sprSchKPartB_Change(null, null);
        }

        private void sprschJB_MouseDown(object sender, MouseEventArgs e)
        {
            // Stores this spread in TPITRMod1.activeSpread, replacing whichever spread an earlier
            // mouse-down stored.
            TPITRMod1.activeSpread = this.sprschJB;
        }

        private void sprSchjA2_MouseDown(object sender, MouseEventArgs e)
        {
            // Does the same for sprSchjA2, so the last spread clicked is the one held.
            TPITRMod1.activeSpread = this.sprSchjA2;
        }
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Special-rate income, anonymous donations and 115BBI income are subtracted from gross
            // total income; for example, 100000 minus 20000, 5000 and 90000 gives -15000.
            this.txtAggregateBTI17.Text = Conversions.ToString(Conversion.Val(this.txtGrossTotalIncome.Text) - Conversion.Val(this.txtSpecialRateIncome.Text) - Conversion.Val(this.txtAnonymousDonations.Text) - Conversion.Val(this.txtIncCharge115BBI.Text));
            // A negative result is clamped to 0, so the example above shows 0 in
            // txtAggregateBTI17.
            if (Conversion.Val(txtAggregateBTI17.Text) < 0d)
            {
                this.txtAggregateBTI17.Text = Conversions.ToString(0);
            }
        }

        private void cboSecExemptionClaimed_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Applicability_PartBTIB1 reruns on every selection change, including changes made in
            // code.
            this.Applicability_PartBTIB1();
        }

        private void txtCorpusFundDonation_TextChanged(object sender, EventArgs e)
        {
            // Adds the other corpus total to this donation through Val; for example, 40000 and
            // 10000 give 50000, and blank boxes count as 0.
            txtVoluntaryContriFund.Text = Conversions.ToString(Conversion.Val(txtOthCurpusTotal.Text) + Conversion.Val(txtCorpusFundDonation.Text));
        }

    }
}
