/*
 * Moves ITR-5 schedule data between the form's spreadsheet grids and text boxes and the ITR5 JSON
 * model. The Generate methods read grid rows and text boxes into newly created schedule objects on
 * the passed ITR5. Amounts are parsed with Val and rounded to long, and dates are written as
 * yyyy-MM-dd. The Import methods go the other way, writing dates back as dd/MM/yyyy and growing
 * grids as needed. Most loops use the form field i as their row counter, so after a call it holds
 * the number of rows the last loop handled.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5_26MainJson;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        // Methods
        private void GenerateSchedule80GGC_80IAC_80LA(ref ITRJson.ITR5Json ITR5)
        {
            // Each of the three schedules is built only when its grid has at least one non-empty
            // row. Otherwise its ITR5 property is not assigned here, so it keeps whatever the
            // caller's object already held.
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80GGC = new ITRJson.ITR5Json.Schedule80GGCJson();
                ITR5.Schedule80GGC.Schedule80GGCDetails = new List<ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                // Rows are read by index from 0 through NonEmptyRowCount-1; a count of 3 reads
                // rows 0, 1 and 2. The counter is the shared form field i, which every loop in
                // this method resets to 0 first.
                int num = checked(this.spr80GGC_Sheet1.NonEmptyRowCount - 1);
                this.i = 0;
                while (this.i <= num)
                {
                    ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson schedule80GGCDetailsJson = new ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    // A date cell that does not parse as a date leaves DonationDate unset instead
                    // of failing. Parsed dates are re-emitted as yyyy-MM-dd whatever form they
                    // were typed in.
                    if (Information.IsDate(this.spr80GGC_Sheet1.Cells[this.i, 0].Text))
                    {
                        schedule80GGCDetailsJson.DonationDate = Conversions.ToDate(this.spr80GGC_Sheet1.Cells[this.i, 0].Text).ToString("yyyy-MM-dd");
                    }
                    // Val reads only the leading number of the text and gives 0 for blank text, so
                    // "12abc" gives 12. Math.Round rounds halves to even, so 2.5 becomes 2. The
                    // checked cast throws OverflowException for values outside the range of long.
                    schedule80GGCDetailsJson.DonationAmtCash = checked((long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[this.i, 1].Text)));
                    schedule80GGCDetailsJson.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[this.i, 2].Text)));
                    schedule80GGCDetailsJson.DonationAmt = checked((long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[this.i, 3].Text)));
                    schedule80GGCDetailsJson.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[this.i, 4].Text)));
                    // Text columns are copied exactly as displayed, with no trimming or
                    // validation.
                    schedule80GGCDetailsJson.TransactionRefNum = this.spr80GGC_Sheet1.Cells[this.i, 5].Text;
                    schedule80GGCDetailsJson.IFSCCode = this.spr80GGC_Sheet1.Cells[this.i, 6].Text;
                    schedule80GGCDetailsJson.PoliticalPartyName = this.spr80GGC_Sheet1.Cells[this.i, 7].Text;
                    schedule80GGCDetailsJson.PoliticalPartyPAN = this.spr80GGC_Sheet1.Cells[this.i, 8].Text;
                    ITR5.Schedule80GGC.Schedule80GGCDetails.Add(schedule80GGCDetailsJson);
                    this.i = checked(this.i + 1);
                }
                // The four totals are taken from the text boxes as they stand, not summed from the
                // rows added above, so the two can differ.
                ITR5.Schedule80GGC.TotalDonationAmtCash80GGC = checked((long)Math.Round(Conversion.Val(this.txt80GGCCash.Text)));
                ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC = checked((long)Math.Round(Conversion.Val(this.txt80GGCOther.Text)));
                ITR5.Schedule80GGC.TotalDonationsUs80GGC = checked((long)Math.Round(Conversion.Val(this.txt80GGCTotal.Text)));
                ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC = checked((long)Math.Round(Conversion.Val(this.txt80GGCeligibleamt.Text)));
            }
            if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
            {
                // Unlike the other two schedules, 80IAC is a single object rather than a list.
                // Every row overwrites the same fields, so the last row's values win. The
                // exception is the date: a date from an earlier row stays when a later row's date
                // cell is not a date.
                ITR5.Schedule80IAC = new ITRJson.ITR5Json.Schedule80IACJSon();
                int num = checked(this.sprSch80IAC_Sheet1.NonEmptyRowCount - 1);
                this.i = 0;
                while (this.i <= num)
                {
                    if (Information.IsDate(this.sprSch80IAC_Sheet1.Cells[this.i, 0].Text))
                    {
                        ITR5.Schedule80IAC.DateIncrpStrup = Conversions.ToDate(this.sprSch80IAC_Sheet1.Cells[this.i, 0].Text).ToString("yyyy-MM-dd");
                    }
                    ITR5.Schedule80IAC.NatureOfBusiness = this.sprSch80IAC_Sheet1.Cells[this.i, 1].Text;
                    ITR5.Schedule80IAC.InterMnstBoardCertNum = this.sprSch80IAC_Sheet1.Cells[this.i, 2].Text;
                    ITR5.Schedule80IAC.FstAYDeduction = this.sprSch80IAC_Sheet1.Cells[this.i, 3].Text;
                    // Only the deduction amount is numeric; FstAYDeduction above is passed through
                    // as text.
                    ITR5.Schedule80IAC.AmtDedCurAY = checked((long)Math.Round(Conversion.Val(this.sprSch80IAC_Sheet1.Cells[this.i, 4].Text)));
                    this.i = checked(this.i + 1);
                }
            }
            if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80LA = new ITRJson.ITR5Json.Schedule80LAJson();
                ITR5.Schedule80LA.Schedule80LADtls = new List<ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon>();
                int num = checked(this.sprsch80LA_Sheet1.NonEmptyRowCount - 1);
                this.i = 0;
                while (this.i <= num)
                {
                    ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon schedule80LADtlsJSon = new ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon();
                    schedule80LADtlsJSon.SubSecDedClmd = this.sprsch80LA_Sheet1.Cells[this.i, 0].Text;
                    // These two columns are read from the cell's Value rather than its displayed
                    // Text, so the stored value is what reaches the JSON.
                    schedule80LADtlsJSon.EntityType = Conversions.ToString(this.sprsch80LA_Sheet1.Cells[this.i, 1].Value);
                    schedule80LADtlsJSon.IncmTypeUnt = Conversions.ToString(this.sprsch80LA_Sheet1.Cells[this.i, 2].Value);
                    schedule80LADtlsJSon.RegGNTAuth = this.sprsch80LA_Sheet1.Cells[this.i, 3].Text;
                    if (Information.IsDate(this.sprsch80LA_Sheet1.Cells[this.i, 4].Text))
                    {
                        schedule80LADtlsJSon.RegDate = Conversions.ToDate(this.sprsch80LA_Sheet1.Cells[this.i, 4].Text).ToString("yyyy-MM-dd");
                    }
                    schedule80LADtlsJSon.RegNumber = this.sprsch80LA_Sheet1.Cells[this.i, 5].Text;
                    schedule80LADtlsJSon.FstAYDeduction = this.sprsch80LA_Sheet1.Cells[this.i, 6].Text;
                    schedule80LADtlsJSon.AmtDedCurAY = checked((long)Math.Round(Conversion.Val(this.sprsch80LA_Sheet1.Cells[this.i, 7].Text)));
                    ITR5.Schedule80LA.Schedule80LADtls.Add(schedule80LADtlsJSon);
                    this.i = checked(this.i + 1);
                }
                // The 80LA total likewise comes from its text box, not from the rows.
                ITR5.Schedule80LA.Total = checked((long)Math.Round(Conversion.Val(this.txtsch80LATotal.Text)));
            }
        }

        /// <summary>
        /// Copies the Schedule 115TD text boxes into a new schedule object. The object is assigned
        /// on every call, even when all boxes are blank, in which case each amount becomes 0. The
        /// deposit list is created only when the payment grid has non-empty rows.
        /// </summary>
        private void GenerateSchedule115TD(ref ITRJson.ITR5Json ITR5)
        {
            ITR5.Schedule115TD = new ITRJson.ITR5Json.Schedule115TDJson();
            ITR5.Schedule115TD.FMVTotTrustInst = checked((long)Math.Round(Conversion.Val(this.txt115TD_1.Text)));
            ITR5.Schedule115TD.LessTotLiaTrustInst = checked((long)Math.Round(Conversion.Val(this.txt115TD_2.Text)));
            ITR5.Schedule115TD.NetValAsst = checked((long)Math.Round(Conversion.Val(this.txt115TD_3.Text)));
            ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101 = checked((long)Math.Round(Conversion.Val(this.txt115TD_4i.Text)));
            ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = checked((long)Math.Round(Conversion.Val(this.txt115TD_4ii.Text)));
            ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = checked((long)Math.Round(Conversion.Val(this.txt115TD_4iii.Text)));
            ITR5.Schedule115TD.FMVTotal = checked((long)Math.Round(Conversion.Val(this.txt115TD_4iv.Text)));
            ITR5.Schedule115TD.LiabilityRespectofAsset4Above = checked((long)Math.Round(Conversion.Val(this.txt115TD_5.Text)));
            ITR5.Schedule115TD.AccretedIncomeSection115TD = checked((long)Math.Round(Conversion.Val(this.txt115TD_6.Text)));
            ITR5.Schedule115TD.AddIncPay115TDMarginalRate = checked((long)Math.Round(Conversion.Val(this.txt115TD_7.Text)));
            ITR5.Schedule115TD.InterestPayable115TE = checked((long)Math.Round(Conversion.Val(this.txt115TD_8.Text)));
            // If the specified-date box is not a valid date, SpecifiedDateUs115TD is left unset
            // and the remaining fields are still filled.
            if (Information.IsDate(this.txt115TD_9.Text))
            {
                ITR5.Schedule115TD.SpecifiedDateUs115TD = Conversions.ToDate(this.txt115TD_9.Text).ToString("yyyy-MM-dd");
            }
            ITR5.Schedule115TD.AddIncIntstPayb = checked((long)Math.Round(Conversion.Val(this.txt115TD_10.Text)));
            ITR5.Schedule115TD.TaxIntstPaid = checked((long)Math.Round(Conversion.Val(this.txt115TD_11.Text)));
            ITR5.Schedule115TD.NetPaybleRefble = checked((long)Math.Round(Conversion.Val(this.txt115TD_12.Text)));
            if (this.spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule115TD.DepositofTaxAccInc = new ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                int num = checked(this.spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1);
                this.i = 0;
                while (this.i <= num)
                {
                    ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson depositofTaxAccIncDtlsJson = new ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    depositofTaxAccIncDtlsJson.BSRCode = this.spr115TDPaymentDetails_Sheet1.Cells[this.i, 0].Text;
                    depositofTaxAccIncDtlsJson.NameBankBranch = this.spr115TDPaymentDetails_Sheet1.Cells[this.i, 1].Text;
                    if (Information.IsDate(this.spr115TDPaymentDetails_Sheet1.Cells[this.i, 2].Text))
                    {
                        depositofTaxAccIncDtlsJson.DateDep = Conversions.ToDate(this.spr115TDPaymentDetails_Sheet1.Cells[this.i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    // Conversions.ToLong throws InvalidCastException when the challan serial cell
                    // is blank or not numeric. The Val conversions around it return 0 for such
                    // text instead.
                    depositofTaxAccIncDtlsJson.SrlNoOfChaln = Conversions.ToLong(this.spr115TDPaymentDetails_Sheet1.Cells[this.i, 3].Text);
                    // Amount is read from the cell's Value rather than its Text. GetObjectValue
                    // hands the boxed value to Val unchanged.
                    depositofTaxAccIncDtlsJson.Amount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr115TDPaymentDetails_Sheet1.Cells[this.i, 4].Value))));
                    ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(depositofTaxAccIncDtlsJson);
                    this.i = checked(this.i + 1);
                }
            }
        }

        /// <summary>
        /// Builds ScheduleVDA from the VDA grid and its two total boxes when the grid has rows. It
        /// uses a local short counter that hides the form field i, so unlike the other methods it
        /// leaves that field unchanged.
        /// </summary>
        public void GenerateScheduleVDA(ref ITRJson.ITR5Json ITR5)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleVDA = new ITRJson.ITR5Json.ScheduleVDAJson();
                ITR5.ScheduleVDA.ScheduleVDADtls = new List<ITRJson.ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson>();
                // The checked cast to short throws OverflowException if the grid reports more than
                // 32768 non-empty rows.
                short num = checked((short)(this.sprVDA_Sheet1.NonEmptyRowCount - 1));
                for (short i = 0; i <= num; i = checked((short)unchecked(i + 1)))
                {
                    ITRJson.ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson scheduleVDADtlsJson = new ITRJson.ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // There is no IsDate check on these two columns. A blank or unparseable date
                    // cell makes Conversions.ToDate throw InvalidCastException, which leaves the
                    // export unfinished.
                    scheduleVDADtlsJson.DateofAcquisition = Conversions.ToDate(this.sprVDA_Sheet1.Cells[(int)i, 0].Text).ToString("yyyy-MM-dd");
                    scheduleVDADtlsJson.DateofTransfer = Conversions.ToDate(this.sprVDA_Sheet1.Cells[(int)i, 1].Text).ToString("yyyy-MM-dd");
                    // The displayed label is mapped to its two-letter code using a case-sensitive
                    // binary comparison. Any other text, including blank, leaves HeadUndIncTaxed
                    // unset. ImportScheduleVDA performs the reverse mapping.
                    if (Operators.CompareString(this.sprVDA_Sheet1.Cells[(int)i, 2].Text, "BI : Business Income", false) == 0)
                    {
                        scheduleVDADtlsJson.HeadUndIncTaxed = "BI";
                    }
                    else if (Operators.CompareString(this.sprVDA_Sheet1.Cells[(int)i, 2].Text, "CG : Capital Gain", false) == 0)
                    {
                        scheduleVDADtlsJson.HeadUndIncTaxed = "CG";
                    }
                    // The amounts are read through cell Value, matching ImportScheduleVDA, which
                    // stores them as Values.
                    scheduleVDADtlsJson.AcquisitionCost = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[(int)i, 3].Value))));
                    scheduleVDADtlsJson.ConsidReceived = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[(int)i, 4].Value))));
                    scheduleVDADtlsJson.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[(int)i, 5].Value))));
                    ITR5.ScheduleVDA.ScheduleVDADtls.Add(scheduleVDADtlsJson);
                }
                // The two totals come from their text boxes, not from summing IncomeFromVDA by
                // head.
                ITR5.ScheduleVDA.TotIncBusiness = checked((long)Math.Round(Conversion.Val(this.txtTotalVDABP.Text)));
                ITR5.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(this.txtTotalVDACG.Text)));
            }
        }
        
        /// <summary>
        /// Reverses GenerateScheduleVDA by writing each detail into consecutive rows from row 0.
        /// Dates are written as dd/MM/yyyy, and head codes are turned back into display labels.
        /// Grid rows past the last imported item keep their previous contents.
        /// </summary>
        private void ImportScheduleVDA(ref ITRJson.ITR5Json ITR5)
        {
            short num = 0;
            if (!Information.IsNothing((object)ITR5.ScheduleVDA) && !Information.IsNothing((object)ITR5.ScheduleVDA.ScheduleVDADtls))
            {
                foreach (ITRJson.ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson scheduleVDADtlsJson in ITR5.ScheduleVDA.ScheduleVDADtls)
                {
                    // The grid grows by one row only when the next index reaches RowCount. For
                    // example, with RowCount 5 the sixth item (num 5) raises it to 6, so each item
                    // always has a row.
                    if (num >= this.sprVDA_Sheet1.RowCount)
                    {
                        SheetView sheet = this.sprVDA_Sheet1;
                        sheet.RowCount = checked(sheet.RowCount + 1);
                    }
                    // A date that does not parse leaves that cell untouched rather than clearing
                    // it.
                    if (Information.IsDate(scheduleVDADtlsJson.DateofAcquisition))
                    {
                        this.sprVDA_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(scheduleVDADtlsJson.DateofAcquisition), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(scheduleVDADtlsJson.DateofTransfer))
                    {
                        this.sprVDA_Sheet1.Cells[(int)num, 1].Text = Strings.Format(Conversions.ToDate(scheduleVDADtlsJson.DateofTransfer), "dd/MM/yyyy");
                    }
                    // A code other than BI or CG, including null, leaves the head cell as it was.
                    if (Operators.CompareString(scheduleVDADtlsJson.HeadUndIncTaxed, "BI", false) == 0)
                    {
                        this.sprVDA_Sheet1.Cells[(int)num, 2].Text = "BI : Business Income";
                    }
                    else if (Operators.CompareString(scheduleVDADtlsJson.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        this.sprVDA_Sheet1.Cells[(int)num, 2].Text = "CG : Capital Gain";
                    }
                    // The amounts are stored as long cell Values, which GenerateScheduleVDA reads
                    // back through Value.
                    this.sprVDA_Sheet1.Cells[(int)num, 3].Value = scheduleVDADtlsJson.AcquisitionCost;
                    this.sprVDA_Sheet1.Cells[(int)num, 4].Value = scheduleVDADtlsJson.ConsidReceived;
                    this.sprVDA_Sheet1.Cells[(int)num, 5].Value = scheduleVDADtlsJson.IncomeFromVDA;
                    num = checked((short)(num + 1));
                }
                // The totals are restored only when the detail list exists; otherwise the boxes
                // keep their current text.
                this.txtTotalVDABP.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncBusiness);
                this.txtTotalVDACG.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncCapGain);
            }
            // The change handler is called with null sender and arguments on every call, including
            // when nothing was imported.
            this.sprVDA_Change(null, null);
        }

        /// <summary>
        /// Fills the TPSA text boxes and payment grid from ITR5.ScheduleTPSA. When that schedule is
        /// null, no box or cell is changed.
        /// </summary>
        private void ImportTPSA(ref ITRJson.ITR5Json ITR5)
        {
            ITRJson.ITR5Json.ScheduleTPSAJson scheduleTPSA = ITR5.ScheduleTPSA;
            if (!Information.IsNothing((object)ITR5.ScheduleTPSA))
            {
                this.txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(scheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                this.txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(scheduleTPSA.AdditionalIncTax18PercAbove);
                this.txtSurcharge12Perc.Text = Conversions.ToString(scheduleTPSA.Surcharge12Perc);
                this.txtHealthEducationCess.Text = Conversions.ToString(scheduleTPSA.HealthEducationCess);
                this.txtTotalAdditionalTax.Text = Conversions.ToString(scheduleTPSA.TotalAdditionalTax);
                this.txtTaxesPaid.Text = Conversions.ToString(scheduleTPSA.TaxesPaid);
                this.txtNetTaxPayable.Text = Conversions.ToString(scheduleTPSA.NetTaxPayable);
                // The shared form field i is reset here and is used as the grid row index.
                this.i = 0;
                if (!Information.IsNothing((object)ITR5.ScheduleTPSA) && !Information.IsNothing(scheduleTPSA.DtlsTaxesPaid))
                {
                    foreach (ITRJson.ITR5Json.ScheduleTPSAJson.DtlsTaxesPaidJson dtlsTaxesPaidJson in scheduleTPSA.DtlsTaxesPaid)
                    {
                        // The grid grows once i reaches RowCount-1, which keeps a spare row after
                        // the last written one. With RowCount 3, writing at i 2 first raises it to
                        // 4, and the next item at i 3 raises it to 5.
                        if (this.i >= checked(this.sprTPSAPaymentDetails_Sheet1.RowCount - 1))
                        {
                            SheetView sheet = this.sprTPSAPaymentDetails_Sheet1;
                            sheet.RowCount = checked(sheet.RowCount + 1);
                        }
                        this.sprTPSAPaymentDetails_Sheet1.Cells[this.i, 0].Text = dtlsTaxesPaidJson.BSRCode;
                        this.sprTPSAPaymentDetails_Sheet1.Cells[this.i, 1].Text = dtlsTaxesPaidJson.BankBranchName;
                        if (Information.IsDate(dtlsTaxesPaidJson.DateDep))
                        {
                            this.sprTPSAPaymentDetails_Sheet1.Cells[this.i, 2].Text = Strings.Format(Conversions.ToDate(dtlsTaxesPaidJson.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            // The date cell is cleared when the JSON date is missing or invalid,
                            // so no earlier date remains in that row.
                            this.sprTPSAPaymentDetails_Sheet1.Cells[this.i, 2].Text = "";
                        }
                        // The challan serial and amount are written as text, while the 115TD and
                        // VDA grids take amounts through Value.
                        this.sprTPSAPaymentDetails_Sheet1.Cells[this.i, 3].Text = Conversions.ToString(dtlsTaxesPaidJson.SrlNoOfChaln);
                        this.sprTPSAPaymentDetails_Sheet1.Cells[this.i, 4].Text = Conversions.ToString(dtlsTaxesPaidJson.Amount);
                        this.i = checked(this.i + 1);
                    }
                }
            }
        }
    }

}
