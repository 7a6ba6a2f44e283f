/*
 * Moves data between this form's spreadsheet grids and text boxes and the ITR5Json object model,
 * in both directions. The Generate methods read each grid row by row into detail objects and read
 * totals from text boxes. The Import methods write model values back into the grids and boxes,
 * adding grid rows as needed. Several methods share the form field i as their row counter and set
 * it to 0 before each loop, so they must not run inside one another's loops. Dates are written as
 * yyyy-MM-dd in the model and shown as dd/MM/yyyy in the grids.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;
using ElveTra;

namespace ElveTra;

public partial class frmITR5U_25 : Form
{
	/// <summary>
	/// Fills the 80GGC, 80IAC and 80LA sections of the model passed by reference. Each section is
	/// created only when its grid has non-empty rows, so an empty grid leaves that section as it
	/// was on the model.
	/// </summary>
	private void GenerateSchedule80GGC_80IAC_80LA(ref ITR5Json ITR5)
    {
        if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
        {
            // The section and its detail list are created here, so calling this again replaces any
            // rows built earlier rather than adding to them.
            ITR5.Schedule80GGC = new ITR5Json.Schedule80GGCJson();
            ITR5.Schedule80GGC.Schedule80GGCDetails = new List<ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson>();
            checked
            {
                // Rows 0 to NonEmptyRowCount − 1 are read, inclusive. For example, a count of 3
                // reads rows 0, 1 and 2.
                int num = spr80GGC_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= num)
                {
                    ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson schedule80GGCDetailsJson = new ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    // Text that IsDate rejects, including an empty cell, leaves DonationDate unset
                    // instead of throwing.
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                        schedule80GGCDetailsJson.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    // Conversion.Val parses the leading numeric part of the text and gives 0 when
                    // there is none. Math.Round rounds halves to even, so 2.5 becomes 2 and 3.5
                    // becomes 4. Inside this checked block, a value outside the long range throws
                    // OverflowException.
                    schedule80GGCDetailsJson.DonationAmtCash = (long)global::System.Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text));
                    schedule80GGCDetailsJson.DonationAmtOtherMode = (long)global::System.Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text));
                    schedule80GGCDetailsJson.DonationAmt = (long)global::System.Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text));
                    schedule80GGCDetailsJson.EligibleDonationAmt = (long)global::System.Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text));
                    schedule80GGCDetailsJson.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    schedule80GGCDetailsJson.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR5.Schedule80GGC.Schedule80GGCDetails.Add(schedule80GGCDetailsJson);
                    checked { i++; }
                }
                // The totals come from the form's text boxes, not from summing the rows above, so
                // they are exported as typed or as shown.
                ITR5.Schedule80GGC.TotalDonationAmtCash80GGC = (long)global::System.Math.Round(Conversion.Val(txt80GGCCash.Text));
                ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)global::System.Math.Round(Conversion.Val(txt80GGCOther.Text));
                ITR5.Schedule80GGC.TotalDonationsUs80GGC = (long)global::System.Math.Round(Conversion.Val(txt80GGCTotal.Text));
                ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)global::System.Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
            }
        }
        if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
        {
            // 80IAC is a single object, not a list, and every row assigns to the same fields. With
            // several rows, the last row's values remain, except DateIncrpStrup, which keeps an
            // earlier row's date when a later row's date is not valid.
            ITR5.Schedule80IAC = new ITR5Json.Schedule80IACJSon();
            checked
            {
                int num2 = sprSch80IAC_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= num2)
                {
                    if (Information.IsDate(sprSch80IAC_Sheet1.Cells[i, 0].Text))
                        ITR5.Schedule80IAC.DateIncrpStrup = Strings.Format(Conversions.ToDate(sprSch80IAC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    ITR5.Schedule80IAC.NatureOfBusiness = sprSch80IAC_Sheet1.Cells[i, 1].Text;
                    ITR5.Schedule80IAC.InterMnstBoardCertNum = sprSch80IAC_Sheet1.Cells[i, 2].Text;
                    ITR5.Schedule80IAC.FstAYDeduction = sprSch80IAC_Sheet1.Cells[i, 3].Text;
                    ITR5.Schedule80IAC.AmtDedCurAY = (long)global::System.Math.Round(Conversion.Val(sprSch80IAC_Sheet1.Cells[i, 4].Text));
                    checked { i++; }
                }
            }
        }
        if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
        {
            // Follows the same pattern as 80GGC: build one detail object per row, then add the
            // total from its text box.
            ITR5.Schedule80LA = new ITR5Json.Schedule80LAJson();
            ITR5.Schedule80LA.Schedule80LADtls = new List<ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon>();
            checked
            {
                int num3 = sprsch80LA_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= num3)
                {
                    ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon schedule80LADtlsJSon = new ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon();
                    schedule80LADtlsJSon.SubSecDedClmd = sprsch80LA_Sheet1.Cells[i, 0].Text;
                    // Columns 1 and 2 are read through Value rather than Text, so the cell's
                    // stored value is exported, not its displayed text.
                    schedule80LADtlsJSon.EntityType = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 1].Value);
                    schedule80LADtlsJSon.IncmTypeUnt = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 2].Value);
                    schedule80LADtlsJSon.RegGNTAuth = sprsch80LA_Sheet1.Cells[i, 3].Text;
                    if (Information.IsDate(sprsch80LA_Sheet1.Cells[i, 4].Text))
                        schedule80LADtlsJSon.RegDate = Strings.Format(Conversions.ToDate(sprsch80LA_Sheet1.Cells[i, 4].Text), "yyyy-MM-dd");
                    schedule80LADtlsJSon.RegNumber = sprsch80LA_Sheet1.Cells[i, 5].Text;
                    schedule80LADtlsJSon.FstAYDeduction = sprsch80LA_Sheet1.Cells[i, 6].Text;
                    schedule80LADtlsJSon.AmtDedCurAY = (long)global::System.Math.Round(Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Text));
                    ITR5.Schedule80LA.Schedule80LADtls.Add(schedule80LADtlsJSon);
                    checked { i++; }
                }
                ITR5.Schedule80LA.Total = (long)global::System.Math.Round(Conversion.Val(txtsch80LATotal.Text));
            }
        }
    }
    /// <summary>
    /// Builds Schedule115TD whether or not any fields are filled, so it always replaces any
    /// existing Schedule115TD with a new object. Scalar fields come from the txt115TD_* boxes, and
    /// payment rows come from the payment details grid.
    /// </summary>
    private void GenerateSchedule115TD(ref ITR5Json ITR5)
    {
        ITR5.Schedule115TD = new ITR5Json.Schedule115TDJson();
        // This conversion sits outside a checked block, so the usual Val plus Math.Round
        // conversion to long is not overflow-checked here.
        ITR5.Schedule115TD.FMVTotTrustInst = (long)global::System.Math.Round(Conversion.Val(txt115TD_1.Text));
        ITR5.Schedule115TD.LessTotLiaTrustInst = (long)global::System.Math.Round(Conversion.Val(txt115TD_2.Text));
        ITR5.Schedule115TD.NetValAsst = (long)global::System.Math.Round(Conversion.Val(txt115TD_3.Text));
        ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101 = (long)global::System.Math.Round(Conversion.Val(txt115TD_4i.Text));
        ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = (long)global::System.Math.Round(Conversion.Val(txt115TD_4ii.Text));
        ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = (long)global::System.Math.Round(Conversion.Val(txt115TD_4iii.Text));
        ITR5.Schedule115TD.FMVTotal = (long)global::System.Math.Round(Conversion.Val(txt115TD_4iv.Text));
        ITR5.Schedule115TD.LiabilityRespectofAsset4Above = (long)global::System.Math.Round(Conversion.Val(txt115TD_5.Text));
        ITR5.Schedule115TD.AccretedIncomeSection115TD = (long)global::System.Math.Round(Conversion.Val(txt115TD_6.Text));
        ITR5.Schedule115TD.AddIncPay115TDMarginalRate = (long)global::System.Math.Round(Conversion.Val(txt115TD_7.Text));
        ITR5.Schedule115TD.InterestPayable115TE = (long)global::System.Math.Round(Conversion.Val(txt115TD_8.Text));
        // The date is written only when IsDate accepts the text. Otherwise SpecifiedDateUs115TD
        // keeps its default value.
        if (Information.IsDate(txt115TD_9.Text))
            ITR5.Schedule115TD.SpecifiedDateUs115TD = Conversions.ToDate(txt115TD_9.Text).ToString("yyyy-MM-dd");
        ITR5.Schedule115TD.AddIncIntstPayb = (long)global::System.Math.Round(Conversion.Val(txt115TD_10.Text));
        ITR5.Schedule115TD.TaxIntstPaid = (long)global::System.Math.Round(Conversion.Val(txt115TD_11.Text));
        ITR5.Schedule115TD.NetPaybleRefble = (long)global::System.Math.Round(Conversion.Val(txt115TD_12.Text));
        if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
        {
            ITR5.Schedule115TD.DepositofTaxAccInc = new ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson();
            ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
            checked
            {
                int num = spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= num)
                {
                    ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson depositofTaxAccIncDtlsJson = new ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    depositofTaxAccIncDtlsJson.BSRCode = spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text;
                    depositofTaxAccIncDtlsJson.NameBankBranch = spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text))
                        depositofTaxAccIncDtlsJson.DateDep = Conversions.ToDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    // Conversions.ToLong throws on text that is not numeric, such as an empty
                    // cell. Conversion.Val, used in the other columns, would return 0 instead.
                    depositofTaxAccIncDtlsJson.SrlNoOfChaln = Conversions.ToLong(spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text);
                    // The amount is taken from the cell's Value. GetObjectValue unwraps a boxed
                    // value type before Val parses it.
                    depositofTaxAccIncDtlsJson.Amount = (long)global::System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value)));
                    ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(depositofTaxAccIncDtlsJson);
                    checked { i++; }
                }
            }
        }
    }
    /// <summary>
    /// Public export of virtual-digital-asset rows into ScheduleVDA, created only when the grid has
    /// non-empty rows. Unlike the other Generate methods, it uses a local short counter rather than
    /// the shared field i.
    /// </summary>
    public void GenerateScheduleVDA(ref ITR5Json ITR5)
    {
        if (sprVDA_Sheet1.NonEmptyRowCount > 0)
        {
            ITR5.ScheduleVDA = new ITR5Json.ScheduleVDAJson();
            ITR5.ScheduleVDA.ScheduleVDADtls = new List<ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson>();
            checked
            {
                // The short cast is checked, so more than 32767 non-empty rows throws
                // OverflowException.
                short num = (short)(sprVDA_Sheet1.NonEmptyRowCount - 1);
                for (short num2 = 0; num2 <= num; num2 = (short)unchecked(num2 + 1))
                {
                    ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson scheduleVDADtlsJson = new ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // These dates are not checked with IsDate first. Conversions.ToDate throws on
                    // text it cannot parse, including an empty cell, which stops the whole export.
                    scheduleVDADtlsJson.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[num2, 0].Text).ToString("yyyy-MM-dd");
                    scheduleVDADtlsJson.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[num2, 1].Text).ToString("yyyy-MM-dd");
                    // Maps the grid's display text to the model code with a binary, case-sensitive
                    // comparison. Any other text, such as a blank cell, leaves HeadUndIncTaxed
                    // unset.
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[num2, 2].Text, "BI : Business Income", false) == 0)
                        scheduleVDADtlsJson.HeadUndIncTaxed = "BI";
                    else if (Operators.CompareString(sprVDA_Sheet1.Cells[num2, 2].Text, "CG : Capital Gain", false) == 0)
                        scheduleVDADtlsJson.HeadUndIncTaxed = "CG";
                    scheduleVDADtlsJson.AcquisitionCost = (long)global::System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[num2, 3].Value)));
                    scheduleVDADtlsJson.ConsidReceived = (long)global::System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[num2, 4].Value)));
                    scheduleVDADtlsJson.IncomeFromVDA = (long)global::System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[num2, 5].Value)));
                    ITR5.ScheduleVDA.ScheduleVDADtls.Add(scheduleVDADtlsJson);
                }
                // The business-income and capital-gain totals are read from text boxes, not
                // computed from the rows.
                ITR5.ScheduleVDA.TotIncBusiness = (long)global::System.Math.Round(Conversion.Val(txtTotalVDABP.Text));
                ITR5.ScheduleVDA.TotIncCapGain = (long)global::System.Math.Round(Conversion.Val(txtTotalVDACG.Text));
            }
        }
    }
    /// <summary>
    /// Reverses GenerateScheduleVDA: it writes each detail into grid row num, starting at row 0,
    /// and converts the codes back to their display text.
    /// </summary>
    private void ImportScheduleVDA(ref ITR5Json ITR5)
    {
        short num = 0;
        // When the schedule or its list is missing, nothing is written, but the change handler
        // below still runs.
        if (!Information.IsNothing((object)ITR5.ScheduleVDA) && !Information.IsNothing(ITR5.ScheduleVDA.ScheduleVDADtls))
        {
            foreach (ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson item in ITR5.ScheduleVDA.ScheduleVDADtls)
            {
                // Adds one row whenever the next item would fall past the end of the grid. For
                // example, with RowCount 2, the third item at num = 2 first raises it to 3, so the
                // grid ends with at least as many rows as there are items.
                if (checked((int)num >= sprVDA_Sheet1.RowCount))
                {
                    SheetView sheetView = sprVDA_Sheet1;
                    sheetView.RowCount = checked(sheetView.RowCount + 1);
                }
                // Dates that IsDate rejects leave the cell's existing text untouched, so stale
                // text can remain in a reused row.
                if (Information.IsDate(item.DateofAcquisition))
                    sprVDA_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(item.DateofAcquisition), "dd/MM/yyyy");
                if (Information.IsDate(item.DateofTransfer))
                    sprVDA_Sheet1.Cells[(int)num, 1].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                // Codes other than BI and CG leave column 2 as it was.
                if (Operators.CompareString(item.HeadUndIncTaxed, "BI", false) == 0)
                    sprVDA_Sheet1.Cells[(int)num, 2].Text = "BI : Business Income";
                else if (Operators.CompareString(item.HeadUndIncTaxed, "CG", false) == 0)
                    sprVDA_Sheet1.Cells[(int)num, 2].Text = "CG : Capital Gain";
                sprVDA_Sheet1.Cells[(int)num, 3].Value = item.AcquisitionCost;
                sprVDA_Sheet1.Cells[(int)num, 4].Value = item.ConsidReceived;
                sprVDA_Sheet1.Cells[(int)num, 5].Value = item.IncomeFromVDA;
                num = checked((short)unchecked(num + 1));
            }
            txtTotalVDABP.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncBusiness);
            txtTotalVDACG.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncCapGain);
        }
        // Calls the VDA grid's change handler directly with null sender and event arguments. This
        // runs on both paths, after all rows and totals are loaded.
        sprVDA_Change(null, null);
    }
    /// <summary>
    /// Loads ScheduleTPSA into its text boxes and into the payment details grid, using the shared
    /// field i as the row index. It returns early, before touching the grid, when the schedule is
    /// absent.
    /// </summary>
    private void ImportTPSA(ref ITR5Json ITR5)
    {
        if (Information.IsNothing((object)ITR5.ScheduleTPSA))
            return;
        txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR5.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
        txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR5.ScheduleTPSA.AdditionalIncTax18PercAbove);
        txtSurcharge12Perc.Text = Conversions.ToString(ITR5.ScheduleTPSA.Surcharge12Perc);
        txtHealthEducationCess.Text = Conversions.ToString(ITR5.ScheduleTPSA.HealthEducationCess);
        txtTotalAdditionalTax.Text = Conversions.ToString(ITR5.ScheduleTPSA.TotalAdditionalTax);
        txtTaxesPaid.Text = Conversions.ToString(ITR5.ScheduleTPSA.TaxesPaid);
        txtNetTaxPayable.Text = Conversions.ToString(ITR5.ScheduleTPSA.NetTaxPayable);
        i = 0;
        if (Information.IsNothing((object)ITR5.ScheduleTPSA) || Information.IsNothing((object)ITR5.ScheduleTPSA.DtlsTaxesPaid))
            return;
        foreach (ITR5Json.ScheduleTPSAJson.DtlsTaxesPaidJson item in ITR5.ScheduleTPSA.DtlsTaxesPaid)
        {
            // Grows the grid when i reaches its last existing row, not only when i is past the
            // end. For example, with RowCount 5, writing the item at i = 4 first raises RowCount
            // to 6, which leaves row 5 empty after the data.
            if (checked(i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1))
            {
                SheetView sheetView = sprTPSAPaymentDetails_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
            sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = item.BSRCode;
            sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = item.BankBranchName;
            // Unlike ImportScheduleVDA, an invalid or empty date clears the cell here, so no
            // earlier text is left behind.
            if (Information.IsDate(item.DateDep))
                sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item.DateDep), "dd/MM/yyyy");
            else
                sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = "";
            // The challan serial number and amount are written as text. GenerateSchedule115TD
            // later reads serial numbers back with Conversions.ToLong, which throws on non-numeric
            // text.
            sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.SrlNoOfChaln);
            sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.Amount);
            checked { i++; }
        }
    }
}
