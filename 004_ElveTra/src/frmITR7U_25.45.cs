/*
 * Copies four FarPoint grids into the matching schedules of an ITR-7 JSON object: advance tax into
 * Schedule IT, two TDS grids into Schedules TDS2 and TDS3, and TCS. Several event handlers keep
 * derived text boxes in step as the user edits. GenerateSchedule_IT_TDS2_TDS3_TCS walks each sheet
 * row by row, reading cells through VB Val and rounding them to longs, and builds one list entry
 * per row. Schedule IT's total is summed from its rows, while the TDS2, TDS3 and TCS totals are
 * read from text boxes. All four loops share the form-level counter i. The handlers either
 * recompute a total, copy one control into another, record the last-clicked grid in
 * TPITRMod1.activeSpread, or re-run another handler with null arguments.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// ITR7 is passed by ref, but only its properties are assigned. A schedule whose grid has
        /// no non-empty rows is skipped, so whatever value that property already held is kept.
        /// </summary>
        private void GenerateSchedule_IT_TDS2_TDS3_TCS(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Schedule IT
            if (sprAdvanceTax_Sheet1.NonEmptyRowCount > 0)
            {
                // Holds the unrounded sum of the amount column. It is rounded once at the end, not
                // per row, so the total can differ from the sum of the rounded Amt values.
                double totalAmt = 0;
                ITR7.ScheduleIT = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleITJson();
                ITR7.ScheduleIT.TaxPayment = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson>();
                var loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
                // i is a form-level field rather than a local, so every loop resets it to 0 before
                // use. After the method returns it holds the last loop's row count.
                i = 0;
                // Visits rows 0 through NonEmptyRowCount - 1 and adds one TaxPayment entry per
                // row.
                while (i <= loopTo)
                {
                    var taxPayment = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson();
                    taxPayment.BSRCode = Conversions.ToString(sprAdvanceTax_Sheet1.Cells[i, 1].Value);
                    // A date that parses is rewritten as yyyy-MM-dd, for example 15/06/2024
                    // becomes 2024-06-15. Text that is not a date gives an empty string rather
                    // than an error.
                    if (Information.IsDate(sprAdvanceTax_Sheet1.Cells[i, 2].Text))
                    {
                        taxPayment.DateDep = Conversions.ToDate(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        taxPayment.DateDep = "";
                    }

                    // Val reads only the leading numeric part of the text, so blank or non-numeric
                    // text yields serial number 0.
                    taxPayment.SrlNoOfChaln = (long)Math.Round(Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 3].Text));
                    // Routing through a string and Conversions.ToLong rounds the amount to a whole
                    // number. For example 1234.6 becomes 1235.
                    taxPayment.Amt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
                    totalAmt = totalAmt + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value);
                    ITR7.ScheduleIT.TaxPayment.Add(taxPayment);
                    i = i + 1;
                }

                // Example: two rows of 100.4 give Amt 100 each, but totalAmt is 200.8, which
                // rounds to 201. Math.Round defaults to round-half-to-even, so 2.5 becomes 2 and
                // 3.5 becomes 4.
                ITR7.ScheduleIT.TotalTaxPayments = Conversions.ToLong(Conversions.ToString(Math.Round(totalAmt)));
            }

            // Schedule TDS2
            if (sprTDS16A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleTDS2 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTDS2Json();
                ITR7.ScheduleTDS2.TDSOthThanSalaryDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson>();
                var loopTo1 = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo1)
                {
                    var tDSOthThanSalaryDtlsJson = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson();
                    // Keeps only the first character of the credit-name cell, so a label such as
                    // "S - Self" is stored as "S".
                    if ((sprTDS16A_Sheet1.Cells[i, 0].Text ?? "") != "")
                    {
                        tDSOthThanSalaryDtlsJson.TDSCreditName = Strings.Left(sprTDS16A_Sheet1.Cells[i, 0].Text, 1);
                    }
                    else
                    {
                        tDSOthThanSalaryDtlsJson.TDSCreditName = "";
                    }

                    // PAN is assigned only when the trimmed cell is non-blank. Otherwise the
                    // property is left unassigned.
                    if ((sprTDS16A_Sheet1.Cells[i, 1].Text.Trim() ?? "") != "")
                    {
                        tDSOthThanSalaryDtlsJson.PANofOtherPerson = sprTDS16A_Sheet1.Cells[i, 1].Text.Trim();
                    }

                    if ((sprTDS16A_Sheet1.Cells[i, 2].Text.Trim() ?? "") != "")
                    {
                        // Conversions.ToLong throws on text that is not numeric, so this cell must
                        // hold digits only when filled.
                        tDSOthThanSalaryDtlsJson.AadhaarOfOtherPerson = Conversions.ToLong(sprTDS16A_Sheet1.Cells[i, 2].Text.Trim());
                    }

                    tDSOthThanSalaryDtlsJson.TANOfDeductor = sprTDS16A_Sheet1.Cells[i, 3].Text.Trim();
                    // The year in column 4 and the brought-forward amount in column 5 are written
                    // together, and only when that amount is non-zero. The year cell is not read
                    // otherwise.
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 5].Value) != 0d)
                    {
                        tDSOthThanSalaryDtlsJson.DeductedYr = Conversions.ToInteger(sprTDS16A_Sheet1.Cells[i, 4].Text);
                        tDSOthThanSalaryDtlsJson.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 5].Value));
                    }

                    // A fresh credit-details object is created for every row. Each deducted and
                    // claimed amount is written only when non-zero, except TaxClaimedOwnHands,
                    // which is always written even when it is 0.
                    tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson.TaxDeductCreditDtlsJson();
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 6].Value) != 0d)
                    {
                        tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedOwnHands = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 6].Value));
                    }

                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 7].Value) != 0d)
                    {
                        tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedIncome = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 7].Value));
                    }

                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 8].Value) != 0d)
                    {
                        tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedTDS = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 8].Value));
                    }

                    tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedOwnHands = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 9].Value));
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 10].Value) != 0d)
                    {
                        tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedIncome = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 10].Value));
                    }

                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 11].Value) != 0d)
                    {
                        tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedTDS = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 11].Value));
                    }

                    if ((sprTDS16A_Sheet1.Cells[i, 12].Text ?? "") != "")
                    {
                        tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = sprTDS16A_Sheet1.Cells[i, 12].Text;
                    }

                    // Head of income (column 14) is stored only alongside a non-zero gross amount
                    // in column 13.
                    if (Conversion.Val(sprTDS16A_Sheet1.Cells[i, 13].Value) != 0d)
                    {
                        tDSOthThanSalaryDtlsJson.GrossAmount = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 13].Value));
                        tDSOthThanSalaryDtlsJson.HeadOfIncome = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 14].Value);
                    }

                    // Carried-forward amount and TDS section are written for every row, whether or
                    // not they are blank or zero.
                    tDSOthThanSalaryDtlsJson.AmtCarriedFwd = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 15].Value));
                    tDSOthThanSalaryDtlsJson.TDSSection = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 16].Value);
                    ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Add(tDSOthThanSalaryDtlsJson);
                    i = i + 1;
                }

                // The schedule total comes from the txtTDS16A text box, not from summing the rows,
                // so the two can disagree if the box is not kept in step.
                ITR7.ScheduleTDS2.TotalTDSonOthThanSals = (long)Math.Round(Conversion.Val(txtTDS16A.Text));
            }

            // Schedule TDS3
            if (sprTDS26QB_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleTDS3 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTDS3Json();
                ITR7.ScheduleTDS3.TDS3onOthThanSalDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson>();
                var loopTo2 = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                // Same row mapping as Schedule TDS2, except columns 3 and 4 carry the buyer/tenant
                // PAN and Aadhaar. Every later column therefore sits one position to the right of
                // its TDS2 counterpart.
                while (i <= loopTo2)
                {
                    var tDS3onOthThanSalDtlsJson = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson();
                    if ((sprTDS26QB_Sheet1.Cells[i, 0].Text ?? "") != "")
                    {
                        tDS3onOthThanSalDtlsJson.TDSCreditName = Strings.Left(sprTDS26QB_Sheet1.Cells[i, 0].Text, 1);
                    }
                    else
                    {
                        tDS3onOthThanSalDtlsJson.TDSCreditName = "";
                    }

                    if ((sprTDS26QB_Sheet1.Cells[i, 1].Text.Trim() ?? "") != "")
                    {
                        tDS3onOthThanSalDtlsJson.PANofOtherPerson = sprTDS26QB_Sheet1.Cells[i, 1].Text.Trim();
                    }

                    if ((sprTDS26QB_Sheet1.Cells[i, 2].Text.Trim() ?? "") != "")
                    {
                        tDS3onOthThanSalDtlsJson.AadhaarOfOtherPerson = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 2].Text.Trim());
                    }

                    tDS3onOthThanSalDtlsJson.PANOfBuyerTenant = sprTDS26QB_Sheet1.Cells[i, 3].Text.Trim();
                    if ((sprTDS26QB_Sheet1.Cells[i, 4].Text.Trim() ?? "") != "")
                    {
                        tDS3onOthThanSalDtlsJson.AadhaarOfBuyerTenant = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 4].Text.Trim());
                    }

                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 6].Value) != 0d)
                    {
                        // Year (column 5) and brought-forward amount (column 6) are both set only
                        // when the amount is non-zero. Here the year is converted with ToLong.
                        tDS3onOthThanSalDtlsJson.DeductedYr = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 5].Text);
                        tDS3onOthThanSalDtlsJson.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 6].Value));
                    }

                    tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson.Taxdeductcreditdtls1();
                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 7].Value) != 0d)
                    {
                        tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedOwnHands = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 7].Value));
                    }

                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 8].Value) != 0d)
                    {
                        tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedIncome = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 8].Value));
                    }

                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 9].Value) != 0d)
                    {
                        tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedTDS = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 9].Value));
                    }

                    tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedOwnHands = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 10].Value));
                    // This field uses > 0 where its siblings use != 0, so a negative
                    // claimed-income value is not written.
                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 11].Value) > 0d)
                    {
                        tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedIncome = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 11].Value));
                    }

                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 12].Value) != 0d)
                    {
                        tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedTDS = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 12].Value));
                    }

                    if ((sprTDS26QB_Sheet1.Cells[i, 13].Text ?? "") != "")
                    {
                        // The spouse/other-person cell is converted with Conversions.ToLong, so
                        // any non-blank text here must be numeric or the conversion throws.
                        tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 13].Text);
                    }

                    if (Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 14].Value) != 0d)
                    {
                        tDS3onOthThanSalDtlsJson.GrossAmount = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 14].Value));
                        tDS3onOthThanSalDtlsJson.HeadOfIncome = Conversions.ToString(sprTDS26QB_Sheet1.Cells[i, 15].Value);
                    }

                    tDS3onOthThanSalDtlsJson.AmtCarriedFwd = (long)Math.Round(Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 16].Value));
                    tDS3onOthThanSalDtlsJson.TDSSection = Conversions.ToString(sprTDS26QB_Sheet1.Cells[i, 17].Value);
                    ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Add(tDS3onOthThanSalDtlsJson);
                    i = i + 1;
                }

                // The total is taken from the txtSellerTDS text box rather than computed from the
                // grid rows.
                ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal = (long)Math.Round(Conversion.Val(txtSellerTDS.Text));
            }

            // Schedule TCS
            if (sprTCS_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleTCS = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTCSJson();
                ITR7.ScheduleTCS.TCSDetails = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson>();
                // The TCS total is set from txtTotalTCS before the loop, independent of the row
                // values.
                ITR7.ScheduleTCS.TotalSchTCS = (long)Math.Round(Conversion.Val(txtTotalTCS.Text));
                var loopTo3 = sprTCS_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo3)
                {
                    var tCSDetailsJson = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson();
                    tCSDetailsJson.EmployerOrDeductorOrCollectDetl = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.EmployerOrDeductorOrCollectDetlJson();
                    // The cell text is stored as-is first. Only the exact labels "S - Self" and "O
                    // - Other Person" are shortened to "S" or "O"; the comparison is binary
                    // (case-sensitive), and any other text passes through unchanged.
                    tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TCSCreditName = sprTCS_Sheet1.Cells[i, 0].Text;
                    if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "S - Self", false) == 0)
                    {
                        tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TCSCreditName = "S";
                    }
                    else if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "O - Other Person", false) == 0)
                    {
                        tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TCSCreditName = "O";
                    }

                    tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 1].Text.Trim();
                    tCSDetailsJson.EmployerOrDeductorOrCollectDetl.PANofOtherPerson = sprTCS_Sheet1.Cells[i, 2].Text.Trim();
                    // Unlike the TDS schedules, this gate is the year column (column 3), not the
                    // amount. Year and brought-forward amount are written only when the year is
                    // greater than 0.
                    if (Conversion.Val(sprTCS_Sheet1.Cells[i, 3].Value) > 0d)
                    {
                        tCSDetailsJson.DeductedYr = (int)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 3].Value));
                        tCSDetailsJson.BroughtFwdTCSAmt = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value));
                    }

                    // All current-year and claimed-this-year amounts, the other person's PAN and
                    // the carried-forward amount are written for every row, including zeros.
                    tCSDetailsJson.TCSCurrFYDtls = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSCurrFYDtlsJson();
                    tCSDetailsJson.TCSCurrFYDtls.TCSAmtCollOwnHands = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 5].Value));
                    tCSDetailsJson.TCSCurrFYDtls.TCSAmtCollOthrHands = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 6].Value));
                    tCSDetailsJson.TCSClaimedThisYearDtls = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson();
                    tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOwnHands = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value));
                    tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOthrHands = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson.TCSAmtCollOthrHandsJson();
                    tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value));
                    tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn = sprTCS_Sheet1.Cells[i, 9].Text;
                    tCSDetailsJson.AmtCarriedFwd = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 10].Value));
                    ITR7.ScheduleTCS.TCSDetails.Add(tCSDetailsJson);
                    i = i + 1;
                }
            }
        }

        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            // Val turns blank boxes into 0. For example 1000, blank and 250 give a total of 1250.
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text) + Conversion.Val(txtDividend22f.Text));
        }

        private void sprschJB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Re-runs the sheet's change logic once a combo list closes. The handler receives null
            // sender and args, so it must not read them.
            sprschJB_Change(null, null);
        }

        private void sprSchKPartB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Same pattern as the Schedule JB grid: the change handler is invoked with null sender
            // and args after the combo closes.
            sprSchKPartB_Change(null, null);
        }

        private void sprschJB_MouseDown(object sender, MouseEventArgs e)
        {
            // Stores this grid in the shared TPITRMod1.activeSpread field, replacing whichever
            // grid was recorded before.
            TPITRMod1.activeSpread = sprschJB;
        }

        private void sprSchjA2_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this grid as TPITRMod1.activeSpread on mouse-down, the same way as the
            // Schedule JB grid.
            TPITRMod1.activeSpread = sprSchjA2;
        }

        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Changing the return type recomputes through the aggregate-tax-liability handler,
            // which is called with null arguments.
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            // Keeps txtOrgAckNo as a copy of the acknowledgement number on every edit.
            txtOrgAckNo.Text = txtITRUAck.Text;
        }

        private void mskITRUDate_MaskInputRejected(object sender, MaskInputRejectedEventArgs e)
        {
            // The copy to mskRetDate happens only when the mask rejects a keystroke, not on every
            // accepted change.
            mskRetDate.Text = mskITRUDate.Text;
        }

        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Example: 500000 - 100000 - 50000 - 400000 = -50000, which the check below clamps to
            // 0.
            txtAggregateBTI17.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtSpecialRateIncome.Text) - Conversion.Val(txtAnonymousDonations.Text) - Conversion.Val(txtIncCharge115BBI.Text));
            if (Conversion.Val(txtAggregateBTI17.Text) < 0d)
            {
                // Clamps the result so the aggregate never shows a negative figure.
                txtAggregateBTI17.Text = Conversions.ToString(0);
            }
        }

        private void cboSecExemptionClaimed_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Any change of exemption section re-evaluates Applicability_PartBTIB1.
            Applicability_PartBTIB1();
        }

        private void txtCorpusFundDonation_TextChanged(object sender, EventArgs e)
        {
            // Recomputes the voluntary contribution as the other-corpus total plus corpus
            // donations, with blank boxes counting as 0.
            txtVoluntaryContriFund.Text = Conversions.ToString(Conversion.Val(txtOthCurpusTotal.Text) + Conversion.Val(txtCorpusFundDonation.Text));
        }
    }
}
