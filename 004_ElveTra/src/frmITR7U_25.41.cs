/*
 * Copies the form's Schedule 115TD inputs and its special-rate income grid into the ITR7 object
 * passed by reference. Both sections are replaced with new objects on each call. Scalar amounts
 * come from text boxes through Conversion.Val and are rounded to whole numbers, deposit rows come
 * from one grid, and special-rate entries come from a second grid. That second grid is widened by
 * one scratch column used as a "taken" marker. Ten fixed section codes are emitted first in a set
 * order, each from its first matching row or as a zero-amount default, then every unmarked row
 * with non-zero income is appended, and the extra column is removed before returning.
 */
#pragma warning disable IDE1006
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR7U_25MainJson;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Any Schedule115TD or ScheduleSI already on ITR7 is discarded, because both are assigned
        /// new instances here rather than merged with earlier contents. The loop counter i is a
        /// member of the partial class, not a local, so this method leaves it changed for other
        /// code that reads it.
        /// </summary>
        private void GenerateSchedule115TD_SI(ref ITR7Json ITR7)
        {
            // A fresh object means any Schedule115TD field not assigned below keeps the default of
            // its type, not a value from an earlier call.
            ITR7.Schedule115TD = new ITR7Json.Schedule115TDJson();
            // Conversion.Val reads the leading numeric part of the text and gives 0 for blank or
            // non-numeric input, so an empty box becomes 0, and "1,000" gives 1 because Val stops
            // at the comma. Math.Round uses banker's rounding by default: 2.5 becomes 2 and 3.5
            // becomes 4 before the cast to long.
            ITR7.Schedule115TD.FMVTotTrustInst = (long)Math.Round(Conversion.Val(txtFMVTotTrustInst.Text));
            ITR7.Schedule115TD.LessTotLiaTrustInst = (long)Math.Round(Conversion.Val(txtLessTotLiaTrustInst.Text));
            // The net value is taken as shown in its box, not computed here from the two values
            // above it, so the stored figures are only as consistent as the form keeps them.
            ITR7.Schedule115TD.NetValAsst = (long)Math.Round(Conversion.Val(txtNetValAsst.Text));
            ITR7.Schedule115TD.FMVAsstAcqrdRfrdSec101 = (long)Math.Round(Conversion.Val(txtFMVAsstAcqrdRfrdSec101.Text));
            ITR7.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = (long)Math.Round(Conversion.Val(txtFMVAsstAcqPeriodFromDateCrtn.Text));
            ITR7.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = (long)Math.Round(Conversion.Val(txtFMVAsstTrnfsrdSec115TD2.Text));
            // The total is also read straight from its box and not summed from the preceding asset
            // values.
            ITR7.Schedule115TD.FMVTotal = (long)Math.Round(Conversion.Val(txtFMVTotal.Text));
            ITR7.Schedule115TD.LiabilityRespectofAsset4Above = (long)Math.Round(Conversion.Val(txtLiabilityRespectofAsset4Above.Text));
            ITR7.Schedule115TD.AccretedIncomeSection115TD = (long)Math.Round(Conversion.Val(txtAccretedIncomeSection115TD.Text));
            ITR7.Schedule115TD.AddIncPay115TDMarginalRate = (long)Math.Round(Conversion.Val(txtAddIncPay115TDMarginalRate.Text));
            ITR7.Schedule115TD.InterestPayable115TE = (long)Math.Round(Conversion.Val(txtInterestPayable115TE.Text));
            // The date is written only when the masked text parses as a date. An empty or
            // half-filled mask leaves SpecifiedDateUs115TD at the new object's default.
            if (Information.IsDate(mskSpecifiedDateUs115TD.Text))
            {
                ITR7.Schedule115TD.SpecifiedDateUs115TD = Strings.Format(mskSpecifiedDateUs115TD.Text, "YYYY-MM-DD");
            }

            ITR7.Schedule115TD.AddIncIntstPayb = (long)Math.Round(Conversion.Val(txtAddIncIntstPayb.Text));
            ITR7.Schedule115TD.TaxIntstPaid = (long)Math.Round(Conversion.Val(txtTaxIntstPaid.Text));
            ITR7.Schedule115TD.NetPaybleRefble = (long)Math.Round(Conversion.Val(txtNetPaybleRefble.Text));
            // The deposit container and its list are created only when the grid has rows. With no
            // rows DepositofTaxAccInc is never assigned, rather than holding an empty list.
            if (sprSch115TDetail_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.Schedule115TD.DepositofTaxAccInc = new ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                // Rows 0 through NonEmptyRowCount - 1 are read in order. A count of 3, for
                // example, reads rows 0, 1 and 2 and adds three entries in that same order.
                int loopTo = sprSch115TDetail_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    // Each row gets its own new detail object, because the list keeps references
                    // and one reused instance would leave every entry holding the last row's
                    // values.
                    var DepositofTaxAccIncDtls = new ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    // The date cell's text is passed to Strings.Format with no IsDate test before
                    // it.
                    DepositofTaxAccIncDtls.DateDep = Strings.Format(sprSch115TDetail_Sheet1.Cells[i, 0].Text, "YYYY-MM-DD");
                    DepositofTaxAccIncDtls.NameBankBranch = sprSch115TDetail_Sheet1.Cells[i, 1].Text;
                    // BSRCode is assigned only when the cell's value is numeric. A blank or text
                    // entry leaves it at its default. The test reads Value, while the conversion
                    // reads Text.
                    if (Versioned.IsNumeric(RuntimeHelpers.GetObjectValue(sprSch115TDetail_Sheet1.Cells[i, 2].Value)))
                    {
                        DepositofTaxAccIncDtls.BSRCode = Conversions.ToLong(sprSch115TDetail_Sheet1.Cells[i, 2].Text);
                    }

                    DepositofTaxAccIncDtls.SrlNoOfChaln = sprSch115TDetail_Sheet1.Cells[i, 3].Text;
                    // The amount is read from the cell's Value rather than its Text, then rounded
                    // the same way as the text boxes above.
                    DepositofTaxAccIncDtls.Amount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSch115TDetail_Sheet1.Cells[i, 4].Value)));
                    ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(DepositofTaxAccIncDtls);
                }
            }
            // blnExistsCode records whether the current fixed code was found in the grid. It is
            // reset before each search, so a hit for one code never suppresses the default of the
            // next.
            Boolean blnExistsCode;
            blnExistsCode = false;
            {
                // Widening to six columns creates index 5 as a scratch marker column. It must
                // exist before the searches below, which write "Y" into Cells[i, 5], and before
                // the final pass, which reads it.
                sprIncChargebleIT3_Sheet1.Columns.Count = 6;
            }

            blnExistsCode = false;
            // ScheduleSI and its list are rebuilt on every call, so entries never accumulate
            // across repeated saves.
            ITR7.ScheduleSI = new ITR7Json.ScheduleSIJson();
            ITR7.ScheduleSI.SplCodeRateTax = new List<ITR7Json.ScheduleSIJson.SplCodeRateTaxJson>();
            // Every entry added below is a new instance for the same reason as the deposit rows:
            // the list stores references, and reusing one object would make all entries show the
            // last values written.
            ITR7Json.ScheduleSIJson.SplCodeRateTaxJson splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
            blnExistsCode = false;
            int loopTo1 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            // Search for code 1A. The break stops at the first matching row, so this phase takes
            // at most one row per code.
            for (i = 0; i <= loopTo1; i++)
            {
                // The comparison is binary (TextCompare false), so case must match exactly. A row
                // coded "1a" does not match here, which leads to a 1A default being added and the
                // row being left for the final pass.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "1A", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    // The rate cell holds a fraction that is scaled to a percentage. For example,
                    // 0.2 becomes 20, the same form the default rates below use.
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    // SplTaxIncome is filled only when blnSaveReturn is set. Otherwise it stays at
                    // the new object's default.
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    // The "Y" mark keeps the final pass from emitting this row a second time.
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    blnExistsCode = true;
                    break;
                }
            }

            // When no row carries 1A, a placeholder with a 20 percent rate and zero income and tax
            // is still added. Every call therefore emits an entry for each fixed code, in the
            // order of these blocks.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "1A";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("20");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // Search for code 22. The steps are the same as for 1A: first match only, rate scaled
            // by 100, row marked.
            blnExistsCode = false;
            int loopTo2 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "22", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    blnExistsCode = true;
                    break;
                }
            }

            // Placeholder for 22 at 12.5 percent with zero amounts when no row carries that code.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "22";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("12.5");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // Search for code 21. Its entry follows 22 in the output because each block adds its
            // entry as soon as it runs.
            blnExistsCode = false;
            int loopTo3 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "21", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    blnExistsCode = true;
                    break;
                }
            }

            // Placeholder for 21 at 12.5 percent with zero amounts.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "21";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("12.5");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // Search for code 2A. Here the entry is added before the row is marked. The order does
            // not change the result, since the marker is read only in the final pass.
            blnExistsCode = false;
            int loopTo4 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo4; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "2A", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnExistsCode = true;
                    break;
                }
            }

            // Placeholder for 2A at 12.5 percent with zero amounts.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "2A";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("12.5");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // Search for code 5BB. The whole cell value is compared, so a row coded 5BBE does not
            // match here.
            blnExistsCode = false;
            int loopTo5 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo5; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BB", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnExistsCode = true;
                    break;
                }
            }

            // Placeholder for 5BB at 30 percent with zero amounts.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "5BB";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("30");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // Search for code 5BBE, matched separately from 5BB above.
            blnExistsCode = false;
            int loopTo6 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo6; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BBE", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnExistsCode = true;
                    break;
                }
            }

            // Placeholder for 5BBE at 60 percent with zero amounts.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "5BBE";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("60");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // Search for code 5A1ai. The match is exact, so rows coded 5A1aii or 5A1aiia are not
            // taken here and are handled by their own blocks.
            blnExistsCode = false;
            int loopTo7 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo7; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1ai", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnExistsCode = true;
                    break;
                }
            }

            // Placeholder for 5A1ai at 30 percent with zero amounts.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "5A1ai";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("30");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // Search for code 5A1aii.
            blnExistsCode = false;
            int loopTo8 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo8; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aii", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnExistsCode = true;
                    break;
                }
            }

            // Placeholder for 5A1aii at 30 percent with zero amounts.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "5A1aii";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("30");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // Search for code 5A1aiia.
            blnExistsCode = false;
            int loopTo9 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo9; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aiia", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnExistsCode = true;
                    break;
                }
            }

            // Placeholder for 5A1aiia at 30 percent with zero amounts.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "5A1aiia";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("30");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // Search for code DTAAOS, the last of the ten fixed codes.
            blnExistsCode = false;
            int loopTo10 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo10; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "DTAAOS", false))
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                    blnExistsCode = true;
                    break;
                }
            }

            // Placeholder for DTAAOS at 1 percent with zero amounts.
            if (blnExistsCode == false)
            {
                splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                splCodeRateTax.SecCode = "DTAAOS";
                splCodeRateTax.SplRatePercent = Conversions.ToDouble("1");
                splCodeRateTax.SplRateInc = 0L;
                splCodeRateTax.SplRateIncTax = 0L;
                if (blnSaveReturn)
                {
                    splCodeRateTax.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
            }

            // The final pass appends, in row order after the ten fixed entries, every row whose
            // income cell is non-zero and whose marker is empty. Rows taken above carry "Y" and
            // are skipped, and rows with zero income are not emitted. A second row coded 22 with
            // income 500 was never marked, because each search stops at its first hit, so it is
            // appended here as an extra entry.
            int loopTo11 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo11; i++)
            {
                // The non-short-circuit & evaluates both tests for every row. A row is included
                // only when Val of column 2 is non-zero and the marker text equals the empty
                // string.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)) != 0.0D & Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[i, 5].Text, "", false) == 0)
                {
                    splCodeRateTax = new ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    // The code is copied as it stands in the grid, so these extra entries can
                    // carry any code, including lower-case variants of the fixed ones.
                    splCodeRateTax.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    splCodeRateTax.SplRatePercent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value)) * 100.0D;
                    splCodeRateTax.SplRateInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value)));
                    splCodeRateTax.SplRateIncTax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value)));
                    if (blnSaveReturn)
                    {
                        splCodeRateTax.SplTaxIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value)));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(splCodeRateTax);
                }
            }

            // Both totals are taken from the form's total boxes, not summed from the entries built
            // above. They agree with the list only if the form has kept those boxes in step with
            // the grid.
            ITR7.ScheduleSI.TotSplRateInc = (long)Math.Round(Conversion.Val(txtSchdSITotal.Text));
            ITR7.ScheduleSI.TotSplRateIncTax = (long)Math.Round(Conversion.Val(txtSITAXTotal.Text));
            {
                // Cutting the grid back to five columns removes the scratch marker column added
                // before the searches, restoring the layout the rest of the form expects.
                sprIncChargebleIT3_Sheet1.Columns.Count = 5;
            }
        }
    }
}
