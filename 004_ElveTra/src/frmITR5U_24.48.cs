/*
 * Copies figures between the form's grids and text boxes and the ITR5Json object model, in both
 * directions. The Generate methods read grid rows and text boxes into the schedules of the ITR5
 * object, creating each list-based schedule only when its grid has data. The Import methods do the
 * reverse for the VDA and TPSA schedules, growing the grids as items arrive. Dates travel as
 * yyyy-MM-dd in the object and dd/MM/yyyy in the VDA and TPSA import grids. Amounts pass through
 * Val, rounding and a checked cast to long. Several methods share the form-level counter i as
 * their loop index.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Fills Schedule80GGC, Schedule80IAC and Schedule80LA from their grids. A schedule whose
        /// grid has no non-empty rows is not assigned here, so it keeps whatever value ITR5 already
        /// held.
        /// </summary>
        private void GenerateSchedule80GGC_80IAC_80LA(ref ITR5Json ITR5)
        {
            // Rows 0 through NonEmptyRowCount - 1 are read, one JSON detail per row.
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80GGC = new ITR5Json.Schedule80GGCJson();
                ITR5.Schedule80GGC.Schedule80GGCDetails = new List<ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                // i is not declared in this method, so the form-level counter is reset to 0 here
                // and holds the row count when the loop ends; any other code reading i sees that
                // value.
                for (i = 0; i <= checked(spr80GGC_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson Schedule80GGCDetails = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    // A cell whose text is not a date leaves DonationDate unassigned instead of
                    // throwing.
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                    {
                        Schedule80GGCDetails.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    // Val takes the leading number and yields 0 for blank or non-numeric text.
                    // Math.Round uses banker's rounding, so "2.5" gives 2 and "3.5" gives 4. The
                    // checked cast throws OverflowException if the value is beyond the range of
                    // long.
                    Schedule80GGCDetails.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text)));
                    Schedule80GGCDetails.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text)));
                    Schedule80GGCDetails.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text)));
                    Schedule80GGCDetails.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text)));
                    Schedule80GGCDetails.TransactionRefNum = Conversions.ToString(spr80GGC_Sheet1.Cells[i, 5].Text);
                    Schedule80GGCDetails.IFSCCode = Conversions.ToString(spr80GGC_Sheet1.Cells[i, 6].Text);
                    ITR5.Schedule80GGC.Schedule80GGCDetails.Add(Schedule80GGCDetails);
                }
                // Totals are taken as typed in the text boxes, not summed from the rows above, so
                // they match the rows only if the form keeps them in step.
                ITR5.Schedule80GGC.TotalDonationAmtCash80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCCash.Text)));
                ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCOther.Text)));
                ITR5.Schedule80GGC.TotalDonationsUs80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCTotal.Text)));
                ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text)));
            }

            if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
            {
                // Schedule80IAC holds a single set of fields rather than a list, so each row
                // overwrites the previous one and the last row's values remain.
                ITR5.Schedule80IAC = new ITR5Json.Schedule80IACJSon();
                for (i = 0; i <= checked(sprSch80IAC_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    // The date is replaced only when the row's text is a valid date, so an earlier
                    // row's date survives a later row whose date cell is invalid.
                    if (Information.IsDate(sprSch80IAC_Sheet1.Cells[i, 0].Text))
                    {
                        ITR5.Schedule80IAC.DateIncrpStrup = Strings.Format(Conversions.ToDate(sprSch80IAC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    ITR5.Schedule80IAC.NatureOfBusiness = Conversions.ToString(sprSch80IAC_Sheet1.Cells[i, 1].Text);
                    ITR5.Schedule80IAC.InterMnstBoardCertNum = Conversions.ToString(sprSch80IAC_Sheet1.Cells[i, 2].Text);
                    ITR5.Schedule80IAC.FstAYDeduction = Conversions.ToString(sprSch80IAC_Sheet1.Cells[i, 3].Text);
                    ITR5.Schedule80IAC.AmtDedCurAY = checked((long)Math.Round(Conversion.Val(sprSch80IAC_Sheet1.Cells[i, 4].Text)));
                }
            }

            if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80LA = new ITR5Json.Schedule80LAJson();
                ITR5.Schedule80LA.Schedule80LADtls = new List<ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon>();
                for (i = 0; i <= checked(sprsch80LA_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon Schedule80LADtls = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon();
                    Schedule80LADtls.SubSecDedClmd = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 0].Text);
                    // EntityType and IncmTypeUnt read the cell's Value rather than its displayed
                    // Text, so the stored object is what gets converted to a string.
                    Schedule80LADtls.EntityType = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 1].Value);
                    Schedule80LADtls.IncmTypeUnt = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 2].Value);
                    Schedule80LADtls.RegGNTAuth = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 3].Text);
                    if (Information.IsDate(sprsch80LA_Sheet1.Cells[i, 4].Text))
                    {
                        Schedule80LADtls.RegDate = Strings.Format(Conversions.ToDate(sprsch80LA_Sheet1.Cells[i, 4].Text), "yyyy-MM-dd");
                    }
                    Schedule80LADtls.RegNumber = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 5].Text);
                    Schedule80LADtls.FstAYDeduction = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 6].Text);
                    Schedule80LADtls.AmtDedCurAY = checked((long)Math.Round(Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Text)));
                    ITR5.Schedule80LA.Schedule80LADtls.Add(Schedule80LADtls);
                }
                // The total comes from txtsch80LATotal, not from the rows.
                ITR5.Schedule80LA.Total = checked((long)Math.Round(Conversion.Val(txtsch80LATotal.Text)));
            }
        }

        private void GenerateSchedule115TD(ref ITR5Json ITR5)
        {
            // Unlike the other schedules, Schedule115TD is always created and filled from its text
            // boxes, even when they are all blank, in which case every amount becomes 0.
            ITR5.Schedule115TD = new ITR5Json.Schedule115TDJson();
            ITR5.Schedule115TD.FMVTotTrustInst = checked((long)Math.Round(Conversion.Val(txt115TD_1.Text)));
            ITR5.Schedule115TD.LessTotLiaTrustInst = checked((long)Math.Round(Conversion.Val(txt115TD_2.Text)));
            ITR5.Schedule115TD.NetValAsst = checked((long)Math.Round(Conversion.Val(txt115TD_3.Text)));
            ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101 = checked((long)Math.Round(Conversion.Val(txt115TD_4i.Text)));
            ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = checked((long)Math.Round(Conversion.Val(txt115TD_4ii.Text)));
            ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = checked((long)Math.Round(Conversion.Val(txt115TD_4iii.Text)));
            ITR5.Schedule115TD.FMVTotal = checked((long)Math.Round(Conversion.Val(txt115TD_4iv.Text)));
            ITR5.Schedule115TD.LiabilityRespectofAsset4Above = checked((long)Math.Round(Conversion.Val(txt115TD_5.Text)));
            ITR5.Schedule115TD.AccretedIncomeSection115TD = checked((long)Math.Round(Conversion.Val(txt115TD_6.Text)));
            ITR5.Schedule115TD.AddIncPay115TDMarginalRate = checked((long)Math.Round(Conversion.Val(txt115TD_7.Text)));
            ITR5.Schedule115TD.InterestPayable115TE = checked((long)Math.Round(Conversion.Val(txt115TD_8.Text)));
            // The specified date is set only for valid date text; otherwise it is left unassigned.
            if (Information.IsDate(txt115TD_9.Text))
            {
                ITR5.Schedule115TD.SpecifiedDateUs115TD = Conversions.ToDate(txt115TD_9.Text).ToString("yyyy-MM-dd");
            }
            ITR5.Schedule115TD.AddIncIntstPayb = checked((long)Math.Round(Conversion.Val(txt115TD_10.Text)));
            ITR5.Schedule115TD.TaxIntstPaid = checked((long)Math.Round(Conversion.Val(txt115TD_11.Text)));
            ITR5.Schedule115TD.NetPaybleRefble = checked((long)Math.Round(Conversion.Val(txt115TD_12.Text)));

            if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule115TD.DepositofTaxAccInc = new ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                for (i = 0; i <= checked(spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtls = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    DepositofTaxAccIncDtls.BSRCode = Conversions.ToString(spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text);
                    DepositofTaxAccIncDtls.NameBankBranch = Conversions.ToString(spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text);
                    if (Information.IsDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text))
                    {
                        DepositofTaxAccIncDtls.DateDep = Conversions.ToDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    // Conversions.ToLong throws on blank or non-numeric text, unlike the Val calls
                    // used for the amounts, so an empty challan serial number aborts the method.
                    DepositofTaxAccIncDtls.SrlNoOfChaln = Conversions.ToLong(spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text);
                    // Amount is read from the cell's Value object instead of its Text.
                    DepositofTaxAccIncDtls.Amount = checked((long)Math.Round(Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value)));
                    ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(DepositofTaxAccIncDtls);
                }
            }
        }

        /// <summary>
        /// Builds ScheduleVDA from the VDA grid, one detail per non-empty row, then takes the
        /// business and capital-gain totals from their text boxes.
        /// </summary>
        public void GenerateScheduleVDA(ref ITR5Json ITR5)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleVDA = new ITR5Json.ScheduleVDAJson();
                ITR5.ScheduleVDA.ScheduleVDADtls = new List<ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson>();
                // NonEmptyRowCount - 1 + 1 equals NonEmptyRowCount, so indexes 0 to
                // NonEmptyRowCount - 1 are visited. This i is the foreach variable, not the
                // form-level counter.
                foreach (var i in Enumerable.Range(0, checked(sprVDA_Sheet1.NonEmptyRowCount - 1 + 1)))
                {
                    ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson ScheduleVDADtls = new ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // Neither date is checked with IsDate first, so non-date text in either cell
                    // makes ToDate throw.
                    ScheduleVDADtls.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    ScheduleVDADtls.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 1].Text).ToString("yyyy-MM-dd");
                    // The comparison is exact and case-sensitive. Any text other than the two
                    // listed entries leaves HeadUndIncTaxed unassigned.
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI : Business Income", false) == 0)
                        ScheduleVDADtls.HeadUndIncTaxed = "BI";
                    else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG : Capital Gain", false) == 0)
                        ScheduleVDADtls.HeadUndIncTaxed = "CG";
                    ScheduleVDADtls.AcquisitionCost = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value)));
                    ScheduleVDADtls.ConsidReceived = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value)));
                    ScheduleVDADtls.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value)));
                    ITR5.ScheduleVDA.ScheduleVDADtls.Add(ScheduleVDADtls);
                }
                ITR5.ScheduleVDA.TotIncBusiness = checked((long)Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR5.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(txtTotalVDACG.Text)));
            }
        }

        /// <summary>
        /// Writes ScheduleVDA details into the grid starting at row 0, turning "BI" and "CG" back
        /// into the grid's longer labels. It then fills both total text boxes.
        /// </summary>
        private void ImportScheduleVDA(ref ITR5Json ITR5)
        {
            var n = default(short);
            if (ITR5.ScheduleVDA is object && ITR5.ScheduleVDA.ScheduleVDADtls is object)
            {
                foreach (var item in ITR5.ScheduleVDA.ScheduleVDADtls)
                {
                    // A row is added only when n reaches RowCount, so the grid grows one row per
                    // item beyond its current size. Rows past the imported items keep their old
                    // contents.
                    if (n >= sprVDA_Sheet1.RowCount)
                        sprVDA_Sheet1.RowCount += 1;
                    if (Information.IsDate(item.DateofAcquisition))
                    {
                        // An invalid or missing date leaves the cell's existing text unchanged.
                        sprVDA_Sheet1.Cells[n, 0].Text = Strings.Format(Conversions.ToDate(item.DateofAcquisition), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(item.DateofTransfer))
                    {
                        sprVDA_Sheet1.Cells[n, 1].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                    }
                    if (Operators.CompareString(item.HeadUndIncTaxed, "BI", false) == 0)
                        sprVDA_Sheet1.Cells[n, 2].Text = "BI : Business Income";
                    else if (Operators.CompareString(item.HeadUndIncTaxed, "CG", false) == 0)
                        sprVDA_Sheet1.Cells[n, 2].Text = "CG : Capital Gain";
                    sprVDA_Sheet1.Cells[n, 3].Value = item.AcquisitionCost;
                    sprVDA_Sheet1.Cells[n, 4].Value = item.ConsidReceived;
                    sprVDA_Sheet1.Cells[n, 5].Value = item.IncomeFromVDA;
                    // n is a short under a checked increment, so more than 32767 items would throw
                    // OverflowException.
                    n = checked((short)(n + 1));
                }
                txtTotalVDABP.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncCapGain);
            }

            // The change handler runs with null sender and event arguments even when no VDA data
            // was imported, so it has to cope with null arguments.
            sprVDA_Change(null, null);
        }

        /// <summary>
        /// Loads the TPSA text boxes and the payment-details grid from ScheduleTPSA, doing nothing
        /// when that schedule is null.
        /// </summary>
        private void ImportTPSA(ref ITR5Json ITR5)
        {
            if (ITR5.ScheduleTPSA is object)
            {
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR5.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR5.ScheduleTPSA.AdditionalIncTax18PercAbove);
                txtSurcharge12Perc.Text = Conversions.ToString(ITR5.ScheduleTPSA.Surcharge12Perc);
                txtHealthEducationCess.Text = Conversions.ToString(ITR5.ScheduleTPSA.HealthEducationCess);
                txtTotalAdditionalTax.Text = Conversions.ToString(ITR5.ScheduleTPSA.TotalAdditionalTax);
                txtTaxesPaid.Text = Conversions.ToString(ITR5.ScheduleTPSA.TaxesPaid);
                txtNetTaxPayable.Text = Conversions.ToString(ITR5.ScheduleTPSA.NetTaxPayable);
                // i is the shared form-level counter, so it is reset before being used as the grid
                // row index.
                i = 0;
                if (ITR5.ScheduleTPSA is object && ITR5.ScheduleTPSA.DtlsTaxesPaid is object)
                {
                    foreach (var item in ITR5.ScheduleTPSA.DtlsTaxesPaid)
                    {
                        // The grid grows once i reaches RowCount - 1, which keeps one spare row
                        // after the filled ones. For example, with RowCount 3 the item for row 2
                        // raises RowCount to 4.
                        if (i >= checked(sprTPSAPaymentDetails_Sheet1.RowCount - 1))
                            sprTPSAPaymentDetails_Sheet1.RowCount += 1;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = item.BSRCode;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = item.BankBranchName;
                        if (Information.IsDate(item.DateDep))
                        {
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            // An invalid deposit date clears the cell rather than leaving text
                            // from an earlier import in it.
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = "";
                        }
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.SrlNoOfChaln);
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.Amount);
                        i = checked(i + 1);
                    }
                }
            }
        }
    }
}
