/*
 * Moves income-tax schedule data between this form's spreadsheet grids and text boxes and the ITR5
 * JSON object graph. The Generate methods read each grid row into a new detail object, turning
 * amounts into Int64 with Val and Math.Round and dates into yyyy-MM-dd text. Schedule totals are
 * copied from text boxes rather than summed from the rows. The Import methods go the other way,
 * writing dd/MM/yyyy dates and amounts into cells and adding grid rows as needed. Several loops
 * share the form-level counter i, and every body runs in a checked block, so an integer overflow
 * throws instead of wrapping.
 */
#pragma warning disable
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra {
public partial class frmITR5_24 : System.Windows.Forms.Form {

    /// <summary>
    /// Fills the 80GGC, 80IAC and 80LA schedules on the passed object; each schedule is created
    /// only when its grid reports non-empty rows, otherwise that property is not touched.
    /// </summary>
    private void GenerateSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5) {
        checked {
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0) {
                ITR5.Schedule80GGC = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule80GGCJson();
                ITR5.Schedule80GGC.Schedule80GGCDetails = new List<BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                // i is a form field rather than a local, so it is reset to 0 before each loop.
                i = 0;
                int endLoop = spr80GGC_Sheet1.NonEmptyRowCount - 1;
                while (i <= endLoop) {
                    var result = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    // A cell that does not parse as a date leaves DonationDate unset instead of
                    // throwing.
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text)) {
                        result.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    // Val reads only the leading numeric part and gives 0 for blank text, e.g.
                    // "1500.6x" becomes 1500.6 and rounds to 1501; Math.Round uses banker's
                    // rounding, so 2.5 becomes 2.
                    result.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text)));
                    result.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text)));
                    result.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text)));
                    result.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text)));
                    result.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    result.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR5.Schedule80GGC.Schedule80GGCDetails.Add(result);
                    i = i + 1;
                }
                // Totals come from the text boxes as shown and are not checked against the row
                // amounts added above.
                ITR5.Schedule80GGC.TotalDonationAmtCash80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCCash.Text)));
                ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCOther.Text)));
                ITR5.Schedule80GGC.TotalDonationsUs80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCTotal.Text)));
                ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCeligibleamt.Text)));
            }
            // Schedule80IAC holds a single set of fields, not a list, so each row overwrites the
            // previous one; with two rows only the second row's values remain.
            if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0) {
                ITR5.Schedule80IAC = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule80IACJSon();
                i = 0;
                int endLoop1 = sprSch80IAC_Sheet1.NonEmptyRowCount - 1;
                while (i <= endLoop1) {
                    if (Information.IsDate(sprSch80IAC_Sheet1.Cells[i, 0].Text)) {
                        ITR5.Schedule80IAC.DateIncrpStrup = Strings.Format(Conversions.ToDate(sprSch80IAC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    ITR5.Schedule80IAC.NatureOfBusiness = sprSch80IAC_Sheet1.Cells[i, 1].Text;
                    ITR5.Schedule80IAC.InterMnstBoardCertNum = sprSch80IAC_Sheet1.Cells[i, 2].Text;
                    // The first assessment-year value is copied as raw text, not converted to a
                    // number or date.
                    ITR5.Schedule80IAC.FstAYDeduction = sprSch80IAC_Sheet1.Cells[i, 3].Text;
                    ITR5.Schedule80IAC.AmtDedCurAY = Convert.ToInt64(Math.Round(Conversion.Val(sprSch80IAC_Sheet1.Cells[i, 4].Text)));
                    i = i + 1;
                }
            }
            if (sprsch80LA_Sheet1.NonEmptyRowCount > 0) {
                ITR5.Schedule80LA = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule80LAJson();
                ITR5.Schedule80LA.Schedule80LADtls = new List<BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon>();
                i = 0;
                int endLoop2 = sprsch80LA_Sheet1.NonEmptyRowCount - 1;
                while (i <= endLoop2) {
                    var result = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon();
                    result.SubSecDedClmd = sprsch80LA_Sheet1.Cells[i, 0].Text;
                    // Entity and income-type columns are read from the cell Value rather than its
                    // display Text.
                    result.EntityType = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 1].Value);
                    result.IncmTypeUnt = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 2].Value);
                    result.RegGNTAuth = sprsch80LA_Sheet1.Cells[i, 3].Text;
                    if (Information.IsDate(sprsch80LA_Sheet1.Cells[i, 4].Text)) {
                        result.RegDate = Strings.Format(Conversions.ToDate(sprsch80LA_Sheet1.Cells[i, 4].Text), "yyyy-MM-dd");
                    }
                    result.RegNumber = sprsch80LA_Sheet1.Cells[i, 5].Text;
                    result.FstAYDeduction = sprsch80LA_Sheet1.Cells[i, 6].Text;
                    result.AmtDedCurAY = Convert.ToInt64(Math.Round(Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Text)));
                    ITR5.Schedule80LA.Schedule80LADtls.Add(result);
                    i = i + 1;
                }
                // As with 80GGC, the total is copied from a text box, not computed from the rows.
                ITR5.Schedule80LA.Total = Convert.ToInt64(Math.Round(Conversion.Val(txtsch80LATotal.Text)));
            }
        }
    }

    /// <summary>
    /// Unlike the other schedules, 115TD is always created, so blank boxes produce zero amounts
    /// rather than an absent schedule.
    /// </summary>
    private void GenerateSchedule115TD(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5) {
        checked {
            ITR5.Schedule115TD = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule115TDJson();
            // Each text box maps to one numeric field through the same Val, Math.Round and Int64
            // conversion, with blank input giving 0.
            ITR5.Schedule115TD.FMVTotTrustInst = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_1.Text)));
            ITR5.Schedule115TD.LessTotLiaTrustInst = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_2.Text)));
            ITR5.Schedule115TD.NetValAsst = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_3.Text)));
            ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101 = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4i.Text)));
            ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4ii.Text)));
            ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4iii.Text)));
            ITR5.Schedule115TD.FMVTotal = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4iv.Text)));
            ITR5.Schedule115TD.LiabilityRespectofAsset4Above = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_5.Text)));
            ITR5.Schedule115TD.AccretedIncomeSection115TD = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_6.Text)));
            ITR5.Schedule115TD.AddIncPay115TDMarginalRate = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_7.Text)));
            ITR5.Schedule115TD.InterestPayable115TE = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_8.Text)));
            // The specified date is set only when the text parses; otherwise the field keeps its
            // default.
            if (Information.IsDate(txt115TD_9.Text)) {
                ITR5.Schedule115TD.SpecifiedDateUs115TD = Conversions.ToDate(txt115TD_9.Text).ToString("yyyy-MM-dd");
            }
            ITR5.Schedule115TD.AddIncIntstPayb = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_10.Text)));
            ITR5.Schedule115TD.TaxIntstPaid = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_11.Text)));
            ITR5.Schedule115TD.NetPaybleRefble = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_12.Text)));
            // The deposit list is built only when the payment grid has rows.
            if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0) {
                ITR5.Schedule115TD.DepositofTaxAccInc = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                i = 0;
                int endLoop = spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1;
                while (i <= endLoop) {
                    var result = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    result.BSRCode = spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text;
                    result.NameBankBranch = spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text)) {
                        result.DateDep = Conversions.ToDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    // Unlike the Val conversions, Conversions.ToLong throws InvalidCastException
                    // for a blank or non-numeric challan serial, which aborts the whole method.
                    result.SrlNoOfChaln = Conversions.ToLong(spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text);
                    // The amount is read from the cell Value, not its Text, before rounding.
                    result.Amount = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value))));
                    ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(result);
                    i = i + 1;
                }
            }
        }
    }

    /// <summary>
    /// Builds ScheduleVDA from the VDA grid when it has rows, then copies the business and
    /// capital-gain totals from their text boxes.
    /// </summary>
    public void GenerateScheduleVDA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5) {
        checked {
            short j;
            if (sprVDA_Sheet1.NonEmptyRowCount > 0) {
                ITR5.ScheduleVDA = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleVDAJson();
                ITR5.ScheduleVDA.ScheduleVDADtls = new List<BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson>();
                // The row count is narrowed to short inside checked, so a grid with more than
                // 32767 non-empty rows throws OverflowException.
                short endLoop = (short)(sprVDA_Sheet1.NonEmptyRowCount - 1);
                j = 0;
                while (j <= endLoop) {
                    var result = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // Neither date column is checked with IsDate first, so a blank or unparseable
                    // acquisition or transfer date throws InvalidCastException.
                    result.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                    result.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[j, 1].Text).ToString("yyyy-MM-dd");
                    // The comparison is binary and case-sensitive; any text other than these two
                    // exact labels leaves HeadUndIncTaxed unset.
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[j, 2].Text, "BI : Business Income", TextCompare: false) == 0) {
                        result.HeadUndIncTaxed = "BI";
                    }
                    else if (Operators.CompareString(sprVDA_Sheet1.Cells[j, 2].Text, "CG : Capital Gain", TextCompare: false) == 0) {
                        result.HeadUndIncTaxed = "CG";
                    }
                    // Amount columns are read from cell Values and rounded to whole numbers.
                    result.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[j, 3].Value))));
                    result.ConsidReceived = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[j, 4].Value))));
                    result.IncomeFromVDA = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[j, 5].Value))));
                    ITR5.ScheduleVDA.ScheduleVDADtls.Add(result);
                    j = (short)(j + 1);
                }
                ITR5.ScheduleVDA.TotIncBusiness = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR5.ScheduleVDA.TotIncCapGain = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDACG.Text)));
            }
        }
    }

    /// <summary>
    /// Writes ScheduleVDA rows and totals back into the VDA grid and text boxes, reversing the
    /// label and date formats used by GenerateScheduleVDA.
    /// </summary>
    private void ImportScheduleVDA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5) {
        checked {
            short I = 0;
            // Import is skipped when either the schedule or its detail list is null.
            if (!(Information.IsNothing(ITR5.ScheduleVDA) || Information.IsNothing(ITR5.ScheduleVDA.ScheduleVDADtls))) {
                foreach (var obj in ITR5.ScheduleVDA.ScheduleVDADtls) {
                    // The grid grows one row at a time once the index reaches RowCount, so
                    // existing rows are overwritten before new ones are added.
                    if (I >= sprVDA_Sheet1.RowCount) {
                        sprVDA_Sheet1.RowCount += 1;
                    }
                    // Dates are shown as dd/MM/yyyy; an unparseable date leaves the cell's
                    // previous text in place.
                    if (Information.IsDate(obj.DateofAcquisition)) {
                        sprVDA_Sheet1.Cells[I, 0].Text = Strings.Format(Conversions.ToDate(obj.DateofAcquisition), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(obj.DateofTransfer)) {
                        sprVDA_Sheet1.Cells[I, 1].Text = Strings.Format(Conversions.ToDate(obj.DateofTransfer), "dd/MM/yyyy");
                    }
                    // Codes other than "BI" and "CG" leave the head column unchanged.
                    if (Operators.CompareString(obj.HeadUndIncTaxed, "BI", TextCompare: false) == 0) {
                        sprVDA_Sheet1.Cells[I, 2].Text = "BI : Business Income";
                    }
                    else if (Operators.CompareString(obj.HeadUndIncTaxed, "CG", TextCompare: false) == 0) {
                        sprVDA_Sheet1.Cells[I, 2].Text = "CG : Capital Gain";
                    }
                    sprVDA_Sheet1.Cells[I, 3].Value = obj.AcquisitionCost;
                    sprVDA_Sheet1.Cells[I, 4].Value = obj.ConsidReceived;
                    sprVDA_Sheet1.Cells[I, 5].Value = obj.IncomeFromVDA;
                    I = (short)(I + 1);
                }
                // Totals are restored from the JSON rather than recalculated from the imported
                // rows.
                txtTotalVDABP.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncCapGain);
            }
            // The change handler is called directly with null sender and event arguments, even
            // when nothing was imported, so it must accept nulls.
            sprVDA_Change(null, null);
        }
    }

    /// <summary>
    /// Loads the TPSA amounts into their text boxes and the tax payment rows into the payment grid,
    /// but only when ScheduleTPSA is present.
    /// </summary>
    private void ImportTPSA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5) {
        checked {
            if (!Information.IsNothing(ITR5.ScheduleTPSA)) {
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR5.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR5.ScheduleTPSA.AdditionalIncTax18PercAbove);
                txtSurcharge12Perc.Text = Conversions.ToString(ITR5.ScheduleTPSA.Surcharge12Perc);
                txtHealthEducationCess.Text = Conversions.ToString(ITR5.ScheduleTPSA.HealthEducationCess);
                txtTotalAdditionalTax.Text = Conversions.ToString(ITR5.ScheduleTPSA.TotalAdditionalTax);
                txtTaxesPaid.Text = Conversions.ToString(ITR5.ScheduleTPSA.TaxesPaid);
                txtNetTaxPayable.Text = Conversions.ToString(ITR5.ScheduleTPSA.NetTaxPayable);
                // The shared counter i is reset here because other methods also use it as a row
                // index.
                i = 0;
                if (!(Information.IsNothing(ITR5.ScheduleTPSA) || Information.IsNothing(ITR5.ScheduleTPSA.DtlsTaxesPaid))) {
                    foreach (var obj in ITR5.ScheduleTPSA.DtlsTaxesPaid) {
                        // Rows are added when i reaches RowCount minus one, so one empty row
                        // always follows the last filled row; with RowCount 3, i = 2 grows the
                        // grid to 4.
                        if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1) {
                            sprTPSAPaymentDetails_Sheet1.RowCount += 1;
                        }
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = obj.BSRCode;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = obj.BankBranchName;
                        if (Information.IsDate(obj.DateDep)) {
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(obj.DateDep), "dd/MM/yyyy");
                        }
                        else {
                            // An invalid or missing deposit date clears the cell, unlike the VDA
                            // import, which leaves the old text.
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = "";
                        }
                        // The serial number and amount go into cell Text here, whereas the VDA
                        // import sets cell Value.
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(obj.SrlNoOfChaln);
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(obj.Amount);
                        i = i + 1;
                    }
                }
            }
        }
    }
}
}
