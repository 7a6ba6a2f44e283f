/*
 * Builds the Schedule 115TD and Schedule SI parts of the ITR7 JSON object from this form's text
 * boxes and two spread sheets. Schedule115TD takes its amounts from text boxes, each parsed with
 * Conversion.Val and rounded to a whole number. It also gets one deposit-detail entry per row of
 * sprSch115TDetail_Sheet1. Schedule SI is built from sprIncChargebleIT3_Sheet1 in two passes.
 * First, ten fixed section codes are looked up in a set order, and each gives exactly one entry,
 * either from the first matching row or as a zero placeholder with a default rate. Then every
 * other row with nonzero income that no fixed code claimed is appended, with a temporary sixth
 * sheet column carrying the "Y" marks that link the two passes.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR7_26
    {
        /// <summary>
        /// Replaces ITR7.Schedule115TD and ITR7.ScheduleSI with newly created objects, so anything
        /// those two parts held before the call is discarded; no other part of ITR7 is assigned
        /// here.
        /// </summary>
        private void GenerateSchedule115TD_SI(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {

            ITR7.Schedule115TD = new BriteRex.API21.ITR7_26MainJson.ITR7Json.Schedule115TDJson();
            // Each amount below follows the same steps. Conversion.Val reads the leading number in
            // the text and stops at the first character it cannot parse, so empty text gives 0 and
            // "1,250" gives 1. Math.Round then rounds half to even, so 10.5 becomes 10 and 11.5
            // becomes 12, before the cast to long.
            ITR7.Schedule115TD.FMVTotTrustInst = (long)Math.Round(Conversion.Val(txtFMVTotTrustInst.Text));
            ITR7.Schedule115TD.LessTotLiaTrustInst = (long)Math.Round(Conversion.Val(txtLessTotLiaTrustInst.Text));
            ITR7.Schedule115TD.NetValAsst = (long)Math.Round(Conversion.Val(txtNetValAsst.Text));
            ITR7.Schedule115TD.FMVAsstAcqrdRfrdSec101 = (long)Math.Round(Conversion.Val(txtFMVAsstAcqrdRfrdSec101.Text));
            ITR7.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = (long)Math.Round(Conversion.Val(txtFMVAsstAcqPeriodFromDateCrtn.Text));
            ITR7.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = (long)Math.Round(Conversion.Val(txtFMVAsstTrnfsrdSec115TD2.Text));
            ITR7.Schedule115TD.FMVTotal = (long)Math.Round(Conversion.Val(txtFMVTotal.Text));
            ITR7.Schedule115TD.LiabilityRespectofAsset4Above = (long)Math.Round(Conversion.Val(txtLiabilityRespectofAsset4Above.Text));
            ITR7.Schedule115TD.AccretedIncomeSection115TD = (long)Math.Round(Conversion.Val(txtAccretedIncomeSection115TD.Text));
            ITR7.Schedule115TD.AddIncPay115TDMarginalRate = (long)Math.Round(Conversion.Val(txtAddIncPay115TDMarginalRate.Text));
            ITR7.Schedule115TD.InterestPayable115TE = (long)Math.Round(Conversion.Val(txtInterestPayable115TE.Text));
            // SpecifiedDateUs115TD is set only when Information.IsDate accepts the masked text.
            // Otherwise the property keeps whatever value the new Schedule115TDJson object starts
            // with.
            if (Information.IsDate(mskSpecifiedDateUs115TD.Text))
            {
                ITR7.Schedule115TD.SpecifiedDateUs115TD = Strings.Format(mskSpecifiedDateUs115TD.Text, "YYYY-MM-DD");
            }
            ITR7.Schedule115TD.AddIncIntstPayb = (long)Math.Round(Conversion.Val(txtAddIncIntstPayb.Text));
            ITR7.Schedule115TD.TaxIntstPaid = (long)Math.Round(Conversion.Val(txtTaxIntstPaid.Text));
            ITR7.Schedule115TD.NetPaybleRefble = (long)Math.Round(Conversion.Val(txtNetPaybleRefble.Text));

            bool blnSchedule115TD1ItmDtl = false;
            // The deposit container and its list are created only when the detail grid has at
            // least one non-empty row. With an empty grid, DepositofTaxAccInc stays unassigned
            // rather than holding an empty list.
            if (sprSch115TDetail_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.Schedule115TD.DepositofTaxAccInc = new BriteRex.API21.ITR7_26MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                BriteRex.API21.ITR7_26MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson Schedule115TDDepositofTaxAccIncDtlsJsons;
                int loopTo = sprSch115TDetail_Sheet1.NonEmptyRowCount - 1;
                // Rows are read by index from 0 up to NonEmptyRowCount - 1, so this expects the
                // filled rows to start at row 0 and run without gaps. The counter i is a member of
                // the form, not a local, and every loop in this method reuses it.
                for (i = 0; i <= loopTo; i++)
                {
                    Schedule115TDDepositofTaxAccIncDtlsJsons = new BriteRex.API21.ITR7_26MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    // Column 0 holds the deposit date and goes through Strings.Format with a
                    // YYYY-MM-DD pattern. Column 1, the bank and branch name, is copied as plain
                    // text.
                    Schedule115TDDepositofTaxAccIncDtlsJsons.DateDep = Strings.Format(sprSch115TDetail_Sheet1.Cells[i, 0].Text, "YYYY-MM-DD");
                    Schedule115TDDepositofTaxAccIncDtlsJsons.NameBankBranch = sprSch115TDetail_Sheet1.Cells[i, 1].Text;
                    // The code in column 2 is converted only when the cell value is numeric. A
                    // blank or non-numeric cell leaves BSRCode at its default instead of reaching
                    // Conversions.ToLong.
                    if (Versioned.IsNumeric(RuntimeHelpers.GetObjectValue(sprSch115TDetail_Sheet1.Cells[i, 2].Value)))
                    {
                        Schedule115TDDepositofTaxAccIncDtlsJsons.BSRCode = Conversions.ToLong(sprSch115TDetail_Sheet1.Cells[i, 2].Text);
                    }

                    Schedule115TDDepositofTaxAccIncDtlsJsons.SrlNoOfChaln = sprSch115TDetail_Sheet1.Cells[i, 3].Text;
                    // Amount is read from the cell's Value rather than its Text, then parsed and
                    // rounded the same way as the text boxes above; a blank cell gives 0.
                    Schedule115TDDepositofTaxAccIncDtlsJsons.Amount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSch115TDetail_Sheet1.Cells[i, 4].Value)));
                    ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(Schedule115TDDepositofTaxAccIncDtlsJsons);
                }
            }


            // SCHEDULE SI
            blnSchedule115TD1ItmDtl = false;

            // Adds a sixth column, index 5, as a scratch flag column. Each fixed-code block below
            // writes "Y" into it for the row it uses, and the final loop skips flagged rows so no
            // row is reported twice. Code further down sets the count back to five before the
            // method returns.
            sprIncChargebleIT3_Sheet1.Columns.Count = 6;

            // #1A=20% START --------

            ITR7.ScheduleSI = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson();
            // The list is filled in a fixed order. 1A, 22, 21, 2A, 5BB, 5BBE, 5A1ai, 5A1aii,
            // 5A1aiia and DTAAOS always fill the first ten places, one entry each, and any
            // remaining codes from the sheet follow after them.
            ITR7.ScheduleSI.SplCodeRateTax = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson>();

            BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson SchdSplCodeRateTaxs;

            blnSchedule115TD1ItmDtl = false;
            int loopTo1 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            // Looks for the first row whose column 0 equals "1A". The false argument makes the
            // comparison binary, so case must match exactly: a row holding "1a" is not matched
            // here and can only be picked up by the final loop.
            for (i = 0; i <= loopTo1; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "1A", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    // The rate cell holds a fraction and is scaled to a percentage, so 0.2 becomes
                    // 20. An empty rate cell gives 0.
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));

                    // SplTaxIncome is filled only when the form's blnSaveReturn flag is set.
                    // Otherwise the property is left unassigned on the new entry, and this holds
                    // for every entry built in this method.
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    // Flags the row as used so the loop for other codes at the end does not add it
                    // a second time.
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    blnSchedule115TD1ItmDtl = true;
                    // Only the first matching row is used. A later row with the same code stays
                    // unflagged, and if its column 2 income is nonzero, the final loop appends it
                    // as an extra entry.
                    break;
                }
            }

            // No row carried 1A, so a placeholder with zero income and zero tax at the default 20
            // percent rate is added. This keeps the code present in the output either way.
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "1A";
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("20");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                // The placeholder follows the same rule as a found row: SplTaxIncome is written
                // only when blnSaveReturn is set.
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #1A=20% END --------


            // #22=12.5% START --------

            blnSchedule115TD1ItmDtl = false;
            int loopTo2 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                // Same lookup as for 1A, for code "22". Because this block runs before the one for
                // 21, entry 22 comes before 21 in the output list.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "22", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    // Example: a rate cell of 0.125 gives SplRatePercent 12.5. An income of
                    // 40000.5 in column 2 rounds to 40000, because the midpoint goes to the even
                    // neighbour.
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    blnSchedule115TD1ItmDtl = true;
                    break;
                }
            }
            // If no row carries 22, its placeholder rate is 12.5 percent, with zero income and
            // tax.
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "22";
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("12.5");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #22=12.5% END --------


            // #21=12.5% START --------

            blnSchedule115TD1ItmDtl = false;
            int loopTo3 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                // Code "21" is matched exactly like the others: the whole cell value must equal
                // the literal, so a cell holding " 21" with a leading space does not match.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "21", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    blnSchedule115TD1ItmDtl = true;
                    break;
                }
            }
            // An absent 21 also gets a 12.5 percent placeholder.
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "21";
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("12.5");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #21=12.5% END --------


            // #2A START --------

            blnSchedule115TD1ItmDtl = false;
            int loopTo4 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo4; i++)
            {
                // From this block on, the entry is added before the row is flagged. The order has
                // no effect, because only the final loop reads the flag.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "2A", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    blnSchedule115TD1ItmDtl = true;
                    break;
                }
            }
            // An absent 2A likewise defaults to 12.5 percent with zero amounts.
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "2A";
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("12.5");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #2A END --------


            // #5BB START --------

            blnSchedule115TD1ItmDtl = false;
            int loopTo5 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo5; i++)
            {
                // Code "5BB". Equality is exact, not prefix-based, so this block never takes a
                // "5BBE" row and the next block never takes a "5BB" row.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BB", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    blnSchedule115TD1ItmDtl = true;
                    break;
                }
            }
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "5BB";
                // A missing 5BB row gets a 30 percent placeholder.
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("30");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #5BB END --------


            // #5BBE START --------

            blnSchedule115TD1ItmDtl = false;
            int loopTo6 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo6; i++)
            {
                // Code "5BBE" is looked up in its own pass over the sheet, with the same column
                // mapping: rate in column 1, income in column 2, tax in column 3, tax income in
                // column 4.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BBE", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    blnSchedule115TD1ItmDtl = true;
                    break;
                }
            }
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "5BBE";
                // The placeholder rate for 5BBE is 60 percent, the highest of the defaults here.
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("60");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #5BBE END --------


            // #5A1ai START --------

            blnSchedule115TD1ItmDtl = false;
            int loopTo7 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo7; i++)
            {
                // Code "5A1ai". The exact comparison keeps 5A1ai, 5A1aii and 5A1aiia apart, even
                // though each name begins with the one before.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1ai", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    blnSchedule115TD1ItmDtl = true;
                    break;
                }
            }
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "5A1ai";
                // An absent 5A1ai gets a 30 percent placeholder.
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("30");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #5A1ai END --------


            // #5A1aii START --------

            blnSchedule115TD1ItmDtl = false;
            int loopTo8 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo8; i++)
            {
                // Code "5A1aii", again taking only the first row with that exact value in column
                // 0.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aii", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    blnSchedule115TD1ItmDtl = true;
                    break;
                }
            }
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "5A1aii";
                // An absent 5A1aii gets a 30 percent placeholder.
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("30");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #5A1aii END --------


            // #5A1aiia START --------

            blnSchedule115TD1ItmDtl = false;
            int loopTo9 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo9; i++)
            {
                // Code "5A1aiia", the last of the three related codes, looked up the same way.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aiia", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    blnSchedule115TD1ItmDtl = true;
                    break;
                }
            }
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "5A1aiia";
                // An absent 5A1aiia gets a 30 percent placeholder.
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("30");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #5A1aiia END --------


            // #DTAAOS START --------

            blnSchedule115TD1ItmDtl = false;
            int loopTo10 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo10; i++)
            {
                // Code "DTAAOS", the last fixed code. After this block the list always holds
                // exactly ten entries, whatever the sheet contains.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "DTAAOS", false))
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);

                    blnSchedule115TD1ItmDtl = true;
                    break;
                }
            }
            if (blnSchedule115TD1ItmDtl == false)
            {
                SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                SchdSplCodeRateTaxs.SecCode = "DTAAOS";
                // Unlike the other placeholders, DTAAOS defaults to a rate of 1.
                SchdSplCodeRateTaxs.SplRatePercent = Conversions.ToDouble("1");
                SchdSplCodeRateTaxs.SplRateInc = 0L;
                SchdSplCodeRateTaxs.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    SchdSplCodeRateTaxs.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
            }

            // #DTAAOS END --------


            // #OtherCode START --------
            int loopTo11 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            // Appends each row not claimed by a fixed-code block whose column 2 income is nonzero.
            // For example, an unflagged row with rate 0.3 and income 15000 becomes an entry at 30
            // percent on 15000, while the same row with 0 or blank income is skipped.
            for (i = 0; i <= loopTo11; i++)
            {
                // The single & evaluates both tests on every row. A row qualifies only when column
                // 2 parses to a nonzero number, negative values included, and its flag cell in
                // column 5 is still empty.
                if (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)) == 0d) & Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[i, 5].Text, "", false) == 0)
                {
                    SchdSplCodeRateTaxs = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    // The section code is copied as the cell holds it, so a row with a blank code
                    // but nonzero income is still appended with that empty code.
                    SchdSplCodeRateTaxs.SecCode = RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value);
                    SchdSplCodeRateTaxs.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100;
                    SchdSplCodeRateTaxs.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    SchdSplCodeRateTaxs.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));

                    if (blnSaveReturn)
                    {
                        SchdSplCodeRateTaxs.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(SchdSplCodeRateTaxs);
                }
            }

            // The totals are not summed from the SplCodeRateTax entries. They come from
            // txtSchdSITotal and txtSITAXTotal, through the same parse-and-round steps as the
            // other text boxes.
            ITR7.ScheduleSI.TotSplRateInc = (long)Math.Round(Conversion.Val(txtSchdSITotal.Text));
            // After this, the sheet's column count is set back to five, undoing the sixth column
            // that was added before the fixed-code lookups.
            ITR7.ScheduleSI.TotSplRateIncTax = (long)Math.Round(Conversion.Val(txtSITAXTotal.Text));
            // #OtherCode END --------

            sprIncChargebleIT3_Sheet1.Columns.Count = 5;
        }
    }
}
