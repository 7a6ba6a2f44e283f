/*
 * Keeps DTAA capital-gains totals in step with two grids, copies one deduction total into another
 * box, and moves the donation grids and their total boxes into the 80G, 80GGA and 80RA parts of an
 * ITR5 JSON model. The two grid Change handlers set their target text boxes to 0 and then rebuild
 * them from every non-empty row, so a total always reflects the whole grid and not only the edited
 * cell. Text boxes act as running totals: each step parses the box with Conversion.Val, adds a
 * cell value and writes the sum back. The generator reads cells by fixed column index and rounds
 * amounts to long. It always replaces Schedule80G, but builds each donation category and the 80GGA
 * and 80RA schedules only when their grid has rows.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using static BriteRex.API21.ITR5_24MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_24
    {
        /// <summary>
        /// Runs on any change in the grid. For each row it sets column 9 to the lower of columns 5
        /// and 8. It then adds column 0 to one of two LTCG DTAA totals, chosen by the text in
        /// column 6. For example, a row with 500 in column 5, 300 in column 8, "No" in column 6 and
        /// 1000 in column 0 gets 300 in column 9 and adds 1000 to the special-rate total.
        /// </summary>
        private void sprDeduct9_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            {
                // withBlock is only an alias for the form itself; every control below is reached
                // through it.
                var withBlock = this;
                // Both totals go back to 0 before the loop; without this, each change event would
                // add the same rows on top of the previous sums.
                withBlock.txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0d);
                withBlock.txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0d);
                // Rows 0 through NonEmptyRowCount - 1 are scanned. With no rows the upper bound is
                // -1, the body never runs, and both totals stay at 0.
                for (int i = 0, loopTo = (int)(sprDeduct9_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    // IIf evaluates both values and returns the smaller; on a tie it returns
                    // column 8, which is the same number. Conversion.Val reads the leading numeric
                    // part of a cell, so blank or non-numeric cells count as 0.
                    sprDeduct9_Sheet1.Cells[i, 9].Value = Interaction.IIf((double)Conversion.Val(sprDeduct9_Sheet1.Cells[i, 5].Value) < (double)Conversion.Val(sprDeduct9_Sheet1.Cells[i, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[i, 5].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[i, 8].Value));
                    // The null-coalescing to "" lets an empty cell take part in an exact,
                    // case-sensitive comparison with "Yes" without a null reference.
                    if ((sprDeduct9_Sheet1.Cells[i, 6].Text ?? "") == "Yes")
                    {
                        // Each "Yes" row adds its column 0 amount to the not-chargeable total,
                        // whatever value column 9 holds.
                        withBlock.txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(withBlock.txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[i, 0].Value));
                    }
                    else if ((sprDeduct9_Sheet1.Cells[i, 6].Text ?? "") == "No" && Conversions.ToBoolean(Operators.CompareObjectGreater(sprDeduct9_Sheet1.Cells[i, 9].Value, 0, false)))
                    {
                        // A "No" row counts only if column 9, which was set for this row just
                        // above, is greater than 0. That step must therefore stay before this
                        // check. Rows with any other text in column 6 add to neither total.
                        withBlock.txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(withBlock.txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[i, 0].Value));
                    }
                }
            }
        }

        /// <summary>
        /// Same rebuild pattern for the STCG grid, with a third, overall total. Here column 9 is
        /// not computed; it is read as it stands in the grid. For example, rows (100, "Yes"), (200,
        /// "No", column 9 = 50) and (300, blank) give a total of 600, 100 not chargeable and 200 at
        /// the special rate.
        /// </summary>
        private void sprSTCG4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            {
                var withBlock = this;
                // All three totals are cleared first so that repeated change events rebuild them
                // rather than add to stale sums.
                withBlock.txtTotalSTCGDTAA.Text = Conversions.ToString(0d);
                withBlock.txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0d);
                withBlock.txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0d);
                for (int i = 0, loopTo = (int)(sprSTCG4_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    // Every row adds its column 0 to the overall total, including rows whose
                    // column 6 is neither "Yes" nor "No".
                    withBlock.txtTotalSTCGDTAA.Text = Conversions.ToString(Conversion.Val(withBlock.txtTotalSTCGDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                    if ((sprSTCG4_Sheet1.Cells[i, 6].Text ?? "") == "Yes")
                    {
                        withBlock.txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(withBlock.txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                    }
                    else if ((sprSTCG4_Sheet1.Cells[i, 6].Text ?? "") == "No" && Conversions.ToBoolean(Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[i, 9].Value, 0, false)))
                    {
                        // A "No" row counts toward the special-rate total only when its column 9
                        // holds a value greater than 0. That value is whatever the grid already
                        // contains.
                        withBlock.txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(withBlock.txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                    }
                }
            }
        }
        /// <summary>
        /// Copies the text as it is, with no numeric parsing. Any edit to the 10AA total overwrites
        /// the deduction box.
        /// </summary>
        private void txtTotal10AA_TextChanged(object sender, EventArgs e)
        {
            txtDeduction10A.Text = txtTotal10AA.Text;
        }
        /// <summary>
        /// Fills the donation schedules of the ITR5 object passed by reference. Schedule80G is
        /// replaced by a new object on every call. Each of its four categories (A to D grids) is
        /// set only when its grid has rows and is otherwise left null. Schedule80GGA and
        /// Schedule80RA are assigned only when their grids have rows; when a grid is empty,
        /// whatever the caller's object already held is kept.
        /// </summary>
        private void GenerateSchedule80G_80GGA_80RA(ref ITR5Json ITR5)
        {
            ITR5.Schedule80G = new ITR5Json.Schedule80GJson();
            // When grid A is empty, Don100Percent stays null and its four totals are not written.
            if (spr80GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80G.Don100Percent = new ITR5Json.Schedule80GJson.Don100PercentJson();
                ITR5.Schedule80G.Don100Percent.DoneeDetail = new List<ITR5Json.Schedule80GJson.DoneeDetailJson>();
                for (int i = 0, loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                {
                    // A new object is made for every row, so each list entry is separate from the
                    // others.
                    var DoneeDetail = new ITR5Json.Schedule80GJson.DoneeDetailJson();
                    DoneeDetail.DoneeName = spr80GA_Sheet1.Cells[i, 0].Text;
                    DoneeDetail.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                    DoneeDetail.AddressDetail = new ITR5Json.AddressDetail80GJson();
                    DoneeDetail.AddressDetail.AddrDetail = Strings.Trim(spr80GA_Sheet1.Cells[i, 1].Text);
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GA_Sheet1.Cells[i, 2].Text);
                    // The state text of the cell goes through TPITRMod1.EncodeState, and its
                    // result is stored as the state code.
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GA_Sheet1.Cells[i, 3].Text));
                    // Numeric cells go through Val, then Math.Round, then a cast to long.
                    // Math.Round rounds halves to even by default, so 2.5 becomes 2 and 3.5
                    // becomes 4; an empty cell gives 0.
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 4].Value));
                    DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 6].Value));
                    DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 9].Value));
                    ITR5.Schedule80G.Don100Percent.DoneeDetail.Add(DoneeDetail);
                }

                // The category totals come from the form's text boxes. They are not summed from
                // the rows built above.
                ITR5.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                ITR5.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                ITR5.Schedule80G.Don100Percent.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
            }

            // Grid B fills the 50 percent, no-approval category with the same column layout as
            // grid A.
            if (spr80GB_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80G.Don50PercentNoApprReqd = new ITR5Json.Schedule80GJson.Don50PercentNoApprReqdJson();
                ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new List<ITR5Json.Schedule80GJson.DoneeDetailJson>();
                for (int i = 0, loopTo1 = spr80GB_Sheet1.NonEmptyRowCount - 1; i <= loopTo1; i++)
                {
                    var DoneeDetail = new ITR5Json.Schedule80GJson.DoneeDetailJson();
                    DoneeDetail.DoneeName = spr80GB_Sheet1.Cells[i, 0].Text;
                    DoneeDetail.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                    DoneeDetail.AddressDetail = new ITR5Json.AddressDetail80GJson();
                    DoneeDetail.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GB_Sheet1.Cells[i, 2].Text);
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GB_Sheet1.Cells[i, 3].Text));
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 4].Value));
                    DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 6].Value));
                    DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 9].Value));
                    ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(DoneeDetail);
                }

                ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
            }

            // Grid C fills the 100 percent, approval-required category, again with columns 0 to 9
            // laid out as in grid A.
            if (spr80GC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80G.Don100PercentApprReqd = new ITR5Json.Schedule80GJson.Don100PercentApprReqdJson();
                ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail = new List<ITR5Json.Schedule80GJson.DoneeDetailJson>();
                for (int i = 0, loopTo2 = spr80GC_Sheet1.NonEmptyRowCount - 1; i <= loopTo2; i++)
                {
                    var DoneeDetail = new ITR5Json.Schedule80GJson.DoneeDetailJson();
                    DoneeDetail.DoneeName = spr80GC_Sheet1.Cells[i, 0].Text;
                    DoneeDetail.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                    DoneeDetail.AddressDetail = new ITR5Json.AddressDetail80GJson();
                    DoneeDetail.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GC_Sheet1.Cells[i, 3].Text));
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 4].Value));
                    DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 6].Value));
                    DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 9].Value));
                    ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(DoneeDetail);
                }

                ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
            }

            // Grid D has an extra column, so its amounts sit one column to the right (7 to 10)
            // compared with grids A to C.
            if (spr80GD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80G.Don50PercentApprReqd = new ITR5Json.Schedule80GJson.Don50PercentApprReqdJson();
                ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail = new List<ITR5Json.Schedule80GJson.DoneeDetailJson>();
                for (int i = 0, loopTo3 = spr80GD_Sheet1.NonEmptyRowCount - 1; i <= loopTo3; i++)
                {
                    var DoneeDetail = new ITR5Json.Schedule80GJson.DoneeDetailJson();
                    DoneeDetail.DoneeName = spr80GD_Sheet1.Cells[i, 0].Text;
                    DoneeDetail.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                    // Only this category records the value from column 6 as ArnNbr.
                    DoneeDetail.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                    DoneeDetail.AddressDetail = new ITR5Json.AddressDetail80GJson();
                    DoneeDetail.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GD_Sheet1.Cells[i, 3].Text));
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 4].Value));
                    DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 9].Value));
                    DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 10].Value));
                    ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(DoneeDetail);
                }

                ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                ITR5.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
            }

            // The four overall 80G totals are written on every call, even when all four grids are
            // empty. In that case they are whatever the text boxes parse to, which is 0 for empty
            // text.
            ITR5.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
            ITR5.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
            ITR5.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonations.Text));
            ITR5.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text));


            // The 80GGA grid puts the clause in column 0, the name in 1, the address in 2 to 5,
            // the PAN in 6 and the amounts in 7 to 10.
            if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80GGA = new ITR5Json.Schedule80GGAJson();
                ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson>();
                for (int i = 0, loopTo4 = spr80GGA_Sheet1.NonEmptyRowCount - 1; i <= loopTo4; i++)
                {
                    var DonationDtlsSciRsrchRuralDev = new ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson();
                    // The clause is taken from the cell's Value, not its Text, and turned into a
                    // string.
                    DonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
                    DonationDtlsSciRsrchRuralDev.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                    DonationDtlsSciRsrchRuralDev.AddressDetail = new ITR5Json.AddressDetail80GJson();
                    DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                    DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                    DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GGA_Sheet1.Cells[i, 4].Text));
                    DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Value));
                    DonationDtlsSciRsrchRuralDev.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                    DonationDtlsSciRsrchRuralDev.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                    DonationDtlsSciRsrchRuralDev.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                    DonationDtlsSciRsrchRuralDev.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                    DonationDtlsSciRsrchRuralDev.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
                    ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(DonationDtlsSciRsrchRuralDev);
                }

                ITR5.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                ITR5.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
            }

            // The 80RA grid uses the same layout as grid A, except that it has no name-then-PAN
            // gap: the PAN is in column 5 and the amounts are in 6 to 9.
            if (spr80RA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80RA = new ITR5Json.Schedule80RAJson();
                ITR5.Schedule80RA.DonationDtlsRsrchAssctn = new List<ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson>();
                for (int i = 0, loopTo5 = spr80RA_Sheet1.NonEmptyRowCount - 1; i <= loopTo5; i++)
                {
                    var DonationDtlsRsrchAssctn = new ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson();
                    DonationDtlsRsrchAssctn.NameOfDonee = spr80RA_Sheet1.Cells[i, 0].Text;
                    DonationDtlsRsrchAssctn.AddressDetail = new ITR5Json.AddressDetail80GJson();
                    DonationDtlsRsrchAssctn.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[i, 1].Text;
                    DonationDtlsRsrchAssctn.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[i, 2].Text;
                    DonationDtlsRsrchAssctn.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80RA_Sheet1.Cells[i, 3].Text));
                    DonationDtlsRsrchAssctn.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 4].Value));
                    DonationDtlsRsrchAssctn.DoneePAN = spr80RA_Sheet1.Cells[i, 5].Text;
                    // Row amounts here are stored as the string form of the Val result and are not
                    // rounded, so 1500.5 is kept as "1500.5".
                    DonationDtlsRsrchAssctn.DonationAmtCash = Conversions.ToString(Conversion.Val(spr80RA_Sheet1.Cells[i, 6].Value));
                    DonationDtlsRsrchAssctn.DonationAmtOtherMode = Conversions.ToString(Conversion.Val(spr80RA_Sheet1.Cells[i, 7].Value));
                    DonationDtlsRsrchAssctn.DonationAmt = Conversions.ToString(Conversion.Val(spr80RA_Sheet1.Cells[i, 8].Value));
                    DonationDtlsRsrchAssctn.EligibleDonationAmt = Conversions.ToString(Conversion.Val(spr80RA_Sheet1.Cells[i, 9].Value));
                    ITR5.Schedule80RA.DonationDtlsRsrchAssctn.Add(DonationDtlsRsrchAssctn);
                }

                // The 80RA totals, unlike the row amounts above, are rounded and stored as long
                // values taken from the total text boxes.
                ITR5.Schedule80RA.TotalDonationAmtCash80RA = (long)Math.Round(Conversion.Val(txt80RACash.Text));
                ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA = (long)Math.Round(Conversion.Val(txt80RAOthMode.Text));
                ITR5.Schedule80RA.TotalDonationsUs80RA = (long)Math.Round(Conversion.Val(txt80RADonation.Text));
                ITR5.Schedule80RA.TotalEligibleDonationAmt80RA = (long)Math.Round(Conversion.Val(txt80RAEligibleDon.Text));
            }
        }
    }
}
