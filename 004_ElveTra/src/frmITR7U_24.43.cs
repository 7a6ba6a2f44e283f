/*
 * Copies values from the form's text boxes and two spreadsheet grids into the Schedule115TD and
 * ScheduleSI parts of an ITR7 return object. Text boxes become whole-number amounts through Val
 * and half-to-even rounding, and the rows of the deposit grid become a list of deposit entries.
 * For ScheduleSI, ten fixed section codes are looked up in the income grid in a set order. A
 * matching row supplies the rate, income and tax for that code, and a code with no row gets a
 * zero-amount entry with a built-in rate. A temporary sixth grid column marks the rows already
 * emitted, so a final pass can add any other taxed row without repeating them, while the form
 * field i serves as the loop counter throughout.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        /// <summary>
        /// Both schedules are rebuilt from nothing on every call, so whatever ITR7 held in
        /// Schedule115TD and ScheduleSI before is replaced, not merged. The income grid is changed
        /// while this runs, because its column count is raised and marker cells are written into
        /// it. It goes back to five columns only at the end of the method.
        /// </summary>
        private void GenerateSchedule115TD_SI(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // A fresh schedule object means any field not assigned below, such as the date or the
            // deposit block, keeps the default of a new instance.
            ITR7.Schedule115TD = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.Schedule115TDJson();
            // Each amount follows the same pattern. Val reads the leading number of the text and
            // ignores the rest, so "" gives 0 and "1,250" gives 1 because Val stops at the comma.
            // Math.Round then rounds half to even, so 10.5 becomes 10 and 11.5 becomes 12 before
            // the cast to long.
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
            // The date is set only when the masked text passes IsDate. Otherwise
            // SpecifiedDateUs115TD is left unassigned on the new schedule object.
            if (Information.IsDate(mskSpecifiedDateUs115TD.Text))
                ITR7.Schedule115TD.SpecifiedDateUs115TD = Strings.Format(mskSpecifiedDateUs115TD.Text, "YYYY-MM-DD");
            // These three amounts use the same Val-and-round conversion as the amounts above, so
            // blank boxes give 0 rather than an error.
            ITR7.Schedule115TD.AddIncIntstPayb = (long)Math.Round(Conversion.Val(txtAddIncIntstPayb.Text));
            ITR7.Schedule115TD.TaxIntstPaid = (long)Math.Round(Conversion.Val(txtTaxIntstPaid.Text));
            ITR7.Schedule115TD.NetPaybleRefble = (long)Math.Round(Conversion.Val(txtNetPaybleRefble.Text));
            // DepositofTaxAccInc is created only when the detail grid has at least one non-empty
            // row. With an empty grid the schedule carries no deposit block at all, not an empty
            // list.
            if (sprSch115TDetail_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.Schedule115TD.DepositofTaxAccInc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                // The loop reads the first NonEmptyRowCount rows from the top, using the form
                // field i as its counter. Columns 0 to 4 map in order onto DateDep,
                // NameBankBranch, BSRCode, SrlNoOfChaln and Amount.
                var loopTo = sprSch115TDetail_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var value = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    value.DateDep = Strings.Format(sprSch115TDetail_Sheet1.Cells[i, 0].Text, "YYYY-MM-DD");
                    value.NameBankBranch = sprSch115TDetail_Sheet1.Cells[i, 1].Text;
                    // BSRCode is filled only when the cell's Value is numeric. A blank or text
                    // cell leaves it at its default instead of reaching Conversions.ToLong.
                    if (Information.IsNumeric(sprSch115TDetail_Sheet1.Cells[i, 2].Value))
                        value.BSRCode = Conversions.ToLong(sprSch115TDetail_Sheet1.Cells[i, 2].Text);
                    value.SrlNoOfChaln = sprSch115TDetail_Sheet1.Cells[i, 3].Text;
                    // Amount is read from the cell's Value rather than its Text, with the same Val
                    // parsing and half-to-even rounding as the text boxes.
                    value.Amount = (long)Math.Round(Conversion.Val(sprSch115TDetail_Sheet1.Cells[i, 4].Value));
                    ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(value);
                }
            }

            bool SpecifiedExist;
            // The income grid gets a sixth column, index 5, that serves only as a scratch marker.
            // Each row turned into a fixed-code entry below gets "Y" there, and the final
            // catch-all pass skips marked rows. The last statement of the method sets the count
            // back to 5.
            sprIncChargebleIT3_Sheet1.Columns.Count = 6;
            SpecifiedExist = false;

            // ScheduleSI is built in a fixed order. Each of 1A, 22, 21, 2A, 5BB, 5BBE, 5A1ai,
            // 5A1aii, 5A1aiia and DTAAOS produces exactly one entry, taken from the grid or from a
            // default, and any remaining taxed rows follow them.
            ITR7.ScheduleSI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson();
            ITR7.ScheduleSI.SplCodeRateTax = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson>();
            BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
            SpecifiedExist = false;
            // Each block scans column 0 for its code with a case-sensitive text comparison, set by
            // the false argument, and stops at the first match. A second row with the same code is
            // therefore left unmarked by the block.
            var loopTo1 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo1; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "1A", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    // Column 1 is treated as a fraction and scaled to a percentage, so a cell
                    // value of 0.15 becomes 15. The built-in defaults further down are already
                    // written as percentages.
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    // Income (column 2) and tax (column 3) are rounded half to even, so 1000.5
                    // becomes 1000 and 1001.5 becomes 1002.
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    // SplTaxIncome, from column 4, is filled only when blnSaveReturn is set.
                    // Otherwise it stays at its default on the new item.
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    // Writing "Y" into column 5 is what keeps this row out of the catch-all pass
                    // at the end. Without it, a 1A row with nonzero tax would be emitted twice.
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code 1A, an entry with zero income and tax and a default rate of
            // 15 percent is added, so the code is still present in the output.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "1A";
                Item.SplRatePercent = Conversions.ToDouble("15");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            // The flag is reset before each later block, which repeats the same scan-or-default
            // step for its own code; only the code and the default rate differ. Leaving the reset
            // out would let an earlier match suppress a later default.
            SpecifiedExist = false;
            var loopTo2 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "22", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code 22, its default entry uses a rate of 10 percent.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "22";
                Item.SplRatePercent = Conversions.ToDouble("10");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            SpecifiedExist = false;
            var loopTo3 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                // Code 21 is matched the same way, by whole-value comparison on column 0.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "21", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code 21, its default entry uses a rate of 20 percent.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "21";
                Item.SplRatePercent = Conversions.ToDouble("20");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            SpecifiedExist = false;
            var loopTo4 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo4; i++)
            {
                // From this block onward the item is added before the marker is written. The order
                // makes no difference, since both happen before the break.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "2A", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code 2A, its default entry uses a rate of 10 percent.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "2A";
                Item.SplRatePercent = Conversions.ToDouble("10");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            SpecifiedExist = false;
            var loopTo5 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo5; i++)
            {
                // Because the comparison is on the whole value, a row coded 5BBE does not match
                // this 5BB search, and the reverse also holds.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BB", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code 5BB, its default entry uses a rate of 30 percent.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "5BB";
                Item.SplRatePercent = Conversions.ToDouble("30");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            SpecifiedExist = false;
            var loopTo6 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo6; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5BBE", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code 5BBE, its default entry uses a rate of 60 percent.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "5BBE";
                Item.SplRatePercent = Conversions.ToDouble("60");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            SpecifiedExist = false;
            var loopTo7 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo7; i++)
            {
                // 5A1ai, 5A1aii and 5A1aiia are distinct exact strings, so a row coded 5A1aiia
                // matches only its own block and not this one or the next.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1ai", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code 5A1ai, its default entry uses a rate of 30 percent.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "5A1ai";
                Item.SplRatePercent = Conversions.ToDouble("30");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            SpecifiedExist = false;
            var loopTo8 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo8; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aii", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code 5A1aii, its default entry uses a rate of 30 percent.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "5A1aii";
                Item.SplRatePercent = Conversions.ToDouble("30");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            SpecifiedExist = false;
            var loopTo9 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo9; i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "5A1aiia", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code 5A1aiia, its default entry uses a rate of 30 percent.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "5A1aiia";
                Item.SplRatePercent = Conversions.ToDouble("30");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            SpecifiedExist = false;
            var loopTo10 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo10; i++)
            {
                // DTAAOS is the last fixed code, so its entry is always the tenth in
                // SplCodeRateTax before any catch-all rows.
                if (Operators.ConditionalCompareObjectEqual(sprIncChargebleIT3_Sheet1.Cells[i, 0].Value, "DTAAOS", false))
                {
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    sprIncChargebleIT3_Sheet1.Cells[i, 5].Text = "Y";
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                    SpecifiedExist = true;
                    break;
                }
            }

            // When no row carries code DTAAOS, its default entry uses a rate of 1 percent.
            if (!SpecifiedExist)
            {
                Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                Item.SecCode = "DTAAOS";
                Item.SplRatePercent = Conversions.ToDouble("1");
                Item.SplRateInc = 0L;
                Item.SplRateIncTax = 0L;
                if (blnSaveReturn)
                    Item.SplTaxIncome = 0L;
                ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
            }

            // The catch-all pass adds every row not marked with "Y" whose column-3 tax parses to a
            // nonzero number, in grid order. Rows with zero or blank tax are dropped. For example,
            // a second 1A row with tax 500 was not marked above, so it is added here as its own
            // entry after DTAAOS.
            var loopTo11 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo11; i++)
            {
                // The ?? "" makes a marker cell whose Text is null count the same as an empty one,
                // so the row is treated as unmarked. The non-short-circuit & evaluates both
                // conditions on every row.
                if (Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value) != 0d & (sprIncChargebleIT3_Sheet1.Cells[i, 5].Text ?? "") == "")
                {
                    // Entries built here use the same field mapping, percentage scaling and
                    // blnSaveReturn rule as the fixed-code blocks, with SecCode copied from
                    // whatever column 0 holds.
                    Item = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson();
                    Item.SecCode = sprIncChargebleIT3_Sheet1.Cells[i, 0].Value;
                    Item.SplRatePercent = Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 1].Value) * 100;
                    Item.SplRateInc = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    Item.SplRateIncTax = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                    if (blnSaveReturn)
                        Item.SplTaxIncome = (long)Math.Round(Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
                    ITR7.ScheduleSI.SplCodeRateTax.Add(Item);
                }
            }

            // The totals are taken from the text boxes, not summed from the SplCodeRateTax
            // entries, so the two are not checked against each other here.
            ITR7.ScheduleSI.TotSplRateInc = (long)Math.Round(Conversion.Val(txtSchdSITotal.Text));
            ITR7.ScheduleSI.TotSplRateIncTax = (long)Math.Round(Conversion.Val(txtSITAXTotal.Text));
            // Returning to five columns undoes the temporary marker column added before the
            // section-code scans, restoring the grid's layout for the rest of the form.
            sprIncChargebleIT3_Sheet1.Columns.Count = 5;
        }
    }
}
