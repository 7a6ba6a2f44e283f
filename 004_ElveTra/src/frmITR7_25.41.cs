/*
 * Fills two sections of an ITR7 JSON model from this form's controls. The Schedule115TD values
 * come from text boxes, a masked date box and a deposit grid, and the ScheduleSI list comes from
 * the income grid. Numbers pass through Conversion.Val and Math.Round into long fields, so blank
 * or non-numeric text becomes 0. While the method runs, the income grid is widened to six columns
 * so that a "Y" in column 5 can record which rows are already used, and it is set back to five
 * columns at the end. The loop counter i is not declared in the method, so it is state it shares
 * with the rest of the form.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Assigns new objects to ITR7.Schedule115TD and ITR7.ScheduleSI on every call, so anything
        /// set on them before is lost; other sections of ITR7 are not touched here.
        /// ScheduleSI.SplCodeRateTax always begins with ten fixed section codes in a set order.
        /// Each comes from the first grid row with that code, or is a default entry with zero
        /// amounts. Any other grid row that carries income follows them.
        /// </summary>
        private void GenerateSchedule115TD_SI(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {

            ITR7.Schedule115TD = new BriteRex.API21.ITR7_25MainJson.ITR7Json.Schedule115TDJson();
            // Each header amount goes through Val and then Math.Round, which rounds halves to
            // even. So "12.5" gives 12 and "13.5" gives 14. "1,250" gives 1, because Val stops
            // reading at the comma, and empty text gives 0.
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
            // SpecifiedDateUs115TD is set only when IsDate accepts the masked text; otherwise this
            // method does not assign it.
            if (Information.IsDate(mskSpecifiedDateUs115TD.Text))
            {
                ITR7.Schedule115TD.SpecifiedDateUs115TD = Strings.Format(mskSpecifiedDateUs115TD.Text, "YYYY-MM-DD");
            }

            ITR7.Schedule115TD.AddIncIntstPayb = (long)Math.Round(Conversion.Val(txtAddIncIntstPayb.Text));
            ITR7.Schedule115TD.TaxIntstPaid = (long)Math.Round(Conversion.Val(txtTaxIntstPaid.Text));
            ITR7.Schedule115TD.NetPaybleRefble = (long)Math.Round(Conversion.Val(txtNetPaybleRefble.Text));

            // The deposit container and its list are created only when the grid has non-empty
            // rows, so with an empty grid this method leaves DepositofTaxAccInc unassigned.
            if (sprSch115TDetail_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.Schedule115TD.DepositofTaxAccInc = new BriteRex.API21.ITR7_25MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();

                BriteRex.API21.ITR7_25MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson k115TDDepDetail;
                // Reads rows 0 through NonEmptyRowCount - 1 and builds one detail object per row;
                // with three non-empty rows it reads rows 0, 1 and 2.
                for (i = 0; i <= (sprSch115TDetail_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    k115TDDepDetail = new BriteRex.API21.ITR7_25MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    // Unlike the header date, this value has no IsDate check, so DateDep is
                    // assigned on every row from whatever text the cell holds.
                    k115TDDepDetail.DateDep = Strings.Format(sprSch115TDetail_Sheet1.Cells[i, 0].Text, "YYYY-MM-DD");
                    k115TDDepDetail.NameBankBranch = sprSch115TDetail_Sheet1.Cells[i, 1].Text;
                    // BSRCode is set only when the cell's Value passes IsNumeric; otherwise it
                    // keeps whatever a new detail object starts with. The check looks at Value,
                    // while the conversion reads Text.
                    if (Information.IsNumeric(sprSch115TDetail_Sheet1.Cells[i, 2].Value))
                    {
                        k115TDDepDetail.BSRCode = Conversions.ToLong(sprSch115TDetail_Sheet1.Cells[i, 2].Text);
                    }

                    k115TDDepDetail.SrlNoOfChaln = sprSch115TDetail_Sheet1.Cells[i, 3].Text;
                    // Amount is read from the cell Value rather than its Text and is rounded the
                    // same way as the header amounts.
                    k115TDDepDetail.Amount = (long)Math.Round(Conversion.Val(sprSch115TDetail_Sheet1.Cells[i, 4].Value));
                    ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(k115TDDepDetail);
                }
            }

            // blnInc7BFound is cleared before each code search. It records whether a grid row
            // supplied that code, or whether a default entry must be added instead.
            var blnInc7BFound = default(bool);
            // The sixth column gives the loops below a place to write "Y" against rows already
            // turned into entries. The catch-all loop near the end skips rows carrying that mark.
            sprIncChargebleIT3_Sheet1.Columns.Count = 6;
            blnInc7BFound = false;
            ITR7.ScheduleSI = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson();
            ITR7.ScheduleSI.SplCodeRateTax = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson>();
            BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson j7312A;
            blnInc7BFound = false;
            // Looks for the first row whose column 0 equals "1A". The last argument is false, so
            // the match is binary and case-sensitive. Because of the break, only the first
            // matching row is used. A later row with the same code is not marked, so the catch-all
            // loop can still add it.
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "1A", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    // The grid holds the rate as a fraction, and it is scaled to a percentage
                    // here: 0.2 becomes 20. Column 2 is the income, column 3 the tax on it, and
                    // column 4 the value stored in SplTaxIncome.
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    // SplTaxIncome is filled only when blnSaveReturn is true; otherwise this
                    // method leaves it unassigned on the entry.
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    // The mark stops the catch-all loop at the end from adding this row a second
                    // time.
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    blnInc7BFound = true;
                    break;
                }
            }

            // When no row has "1A", a placeholder is still added with rate 20 and zero amounts, so
            // the code is always in the list. This default is already a percentage and is not
            // multiplied by 100, unlike rates read from the grid.
            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "1A";
                j7312A.SplRatePercent = 20;
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            blnInc7BFound = false;
            // Repeats the search-then-default pattern for "22". Only the code and the default rate
            // change from one block to the next, and the order of the blocks sets the order of the
            // entries.
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "22", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    blnInc7BFound = true;
                    break;
                }
            }

            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "22";
                // Conversion.Val("12.50") gives 12.5, the percentage used when no row has "22".
                j7312A.SplRatePercent = Conversion.Val("12.50");
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            blnInc7BFound = false;
            // Same search for "21". A grid rate of 0.125 would become 12.5, the same value the
            // default below uses.
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "21", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    blnInc7BFound = true;
                    break;
                }
            }

            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "21";
                // The default for "21" is also 12.5 percent, with zero income and tax.
                j7312A.SplRatePercent = Conversion.Val("12.50");
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            blnInc7BFound = false;
            // From this block on, the entry is added before the mark is written. Both steps happen
            // before the break, so the order does not change the result.
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "2A", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnInc7BFound = true;
                    break;
                }
            }

            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "2A";
                j7312A.SplRatePercent = Conversion.Val("12.50");
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            blnInc7BFound = false;
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                // The match is on the whole value, so a row coded "5BBE" does not satisfy this
                // "5BB" search; it is picked up only by the next block.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BB", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnInc7BFound = true;
                    break;
                }
            }

            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "5BB";
                // With no "5BB" row, the placeholder uses 30 percent.
                j7312A.SplRatePercent = Conversion.Val("30.00");
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            blnInc7BFound = false;
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BBE", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnInc7BFound = true;
                    break;
                }
            }

            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "5BBE";
                // The default for "5BBE" is 60 percent, the highest of the fixed defaults.
                j7312A.SplRatePercent = Conversion.Val("60.00");
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            blnInc7BFound = false;
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                // "5A1ai", "5A1aii" and "5A1aiia" are separate codes with separate searches. Each
                // one needs an exact match, so one code never stands in for another.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1ai", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnInc7BFound = true;
                    break;
                }
            }

            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "5A1ai";
                j7312A.SplRatePercent = Conversion.Val("30.00");
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            blnInc7BFound = false;
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aii", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnInc7BFound = true;
                    break;
                }
            }

            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "5A1aii";
                j7312A.SplRatePercent = Conversion.Val("30.00");
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            blnInc7BFound = false;
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aiia", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    blnInc7BFound = true;
                    break;
                }
            }

            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "5A1aiia";
                // As with the two codes before it, the default for "5A1aiia" is 30 percent.
                j7312A.SplRatePercent = Conversion.Val("30.00");
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            blnInc7BFound = false;
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "DTAAOS", false))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                    blnInc7BFound = true;
                    break;
                }
            }

            if (blnInc7BFound == false)
            {
                j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                j7312A.SecCode = "DTAAOS";
                // Conversion.Val("1.00") gives 1, the default percentage for "DTAAOS". This is the
                // last of the ten fixed codes.
                j7312A.SplRatePercent = Conversion.Val("1.00");
                j7312A.SplRateInc = 0L;
                j7312A.SplRateIncTax = 0L;
                if (blnSaveReturn == true)
                {
                    j7312A.SplTaxIncome = 0L;
                }

                ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
            }

            // Catch-all pass over the whole grid, run after all ten fixed codes are placed. It
            // appends each row whose column 2 income is non-zero and whose mark cell is still
            // empty, in grid order. Here a row with zero income is left out, while each fixed code
            // is added even when its amounts are zero. For example, a row with an unlisted code,
            // rate 0.1 and income 5000 becomes an entry of 10 percent and 5000.
            for (i = 0; i <= (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i++)
            {

                // The & operator evaluates both tests every time. A row passes only when Val of
                // column 2 is not 0 and the text in column 5 compares equal to "".
                if ((Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value) != 0d) & (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[i, 5].Text, "", false) == 0))
                {
                    j7312A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    j7312A.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    j7312A.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    j7312A.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    j7312A.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn == true)
                    {
                        j7312A.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    }

                    // Rows added here are not marked, which is harmless because no later loop
                    // reads the marks before the column is removed.
                    ITR7.ScheduleSI.SplCodeRateTax.Add(j7312A);
                }
            }

            // Both totals are copied from text boxes rather than summed from the entries built
            // above. They agree with the list only as far as the form's own totals do.
            ITR7.ScheduleSI.TotSplRateInc = (long)Math.Round(Conversion.Val(txtSchdSITotal.Text));
            ITR7.ScheduleSI.TotSplRateIncTax = (long)Math.Round(Conversion.Val(txtSITAXTotal.Text));

            // Goes back to the five-column layout once the marks are no longer needed. It must
            // stay after every loop that reads or writes column 5.
            sprIncChargebleIT3_Sheet1.Columns.Count = 5;
        }


    }
}
