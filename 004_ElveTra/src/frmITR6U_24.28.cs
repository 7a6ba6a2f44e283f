/*
 * Fills the updated-return ITR6 JSON object from the form's text boxes, combo boxes and
 * spreadsheet grids, so the caller can serialize it. GenerateITRU receives the root object by
 * reference and replaces its PartA_139_8A and PartB_ATI sections with new objects. Part A holds
 * the filer's identity, details of an earlier filing, the reasons for updating and
 * unabsorbed-depreciation years. Part B holds income by head, tax totals and two tax-payment
 * schedules. Yes/No combos become "Y"/"N", dates that parse are written as yyyy-MM-dd, and each
 * grid section is created only when its sheet has non-empty rows.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using System.Media;
using System.Runtime.CompilerServices;
using Newtonsoft.Json;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Each loop in this method reuses the shared counter i and resets it to 0. Fields whose
        /// source is blank or unparsable are left unset, so they stay at their defaults.
        /// </summary>
        private void GenerateITRU(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            //139(8A)
            ITR6.PartA_139_8A = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson();
            ITR6.PartA_139_8A.PAN = mskITRUpan.Text;
            ITR6.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
            ITR6.PartA_139_8A.AssessmentYear = "2024";
            // CompareString with false is a case-sensitive binary comparison, so only the exact
            // text "Yes" gives "Y". Both "yes" and an empty combo give "N".
            ITR6.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
            // Takes the text before the first hyphen. For example, "2-text" gives "2". An empty
            // combo splits to a single empty element, so this gives "" rather than throwing.
            ITR6.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];
            // The Applicable block is created only when a choice is made in this combo. Otherwise
            // it stays null.
            if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
            {
                ITR6.PartA_139_8A.Applicable_139_8A = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.Applicable_139_8AJson();
                ITR6.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                ITR6.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                // The IsDate check comes first because ToDate throws on text that does not parse,
                // such as a half-filled mask. An invalid date leaves OrigRetFiledDate unset.
                if (Information.IsDate(mskITRUDate.Text))
                {
                    ITR6.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                }
            }
            ITR6.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));
            ITR6.PartA_139_8A.ITRFormUpdatingInc = "ITR6";
            // The reasons list is built only when the grid has rows. The loop reads column 0 of
            // rows 0 through NonEmptyRowCount - 1.
            if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.PartA_139_8A.UpdatingInc = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson();
                ITR6.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                var loopTo = sprITRUReasons_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson cls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                    cls.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);
                    ITR6.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(cls);
                }
            }
            ITR6.PartA_139_8A.UpdatingInc.DIN = txtITRUAck.Text;
            if (Information.IsDate(mskDate148.Text))
            {
                // A notice date that parses is written in ISO order, for example 2024-07-15,
                // whatever format the mask shows.
                ITR6.PartA_139_8A.UpdatingInc.DateofNotice = Strings.Format(Conversions.ToDate(mskDate148.Text), "yyyy-MM-dd");
            }
            // Same text-before-the-hyphen rule as the earlier combo.
            ITR6.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];
            // The non-short-circuit | evaluates both tests. The block is built when the combo has
            // text or the grid has rows.
            if (Operators.CompareString(cboITRUTaxcredit.Text, "", false) != 0 | sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.PartA_139_8A.RetrntoRedCarriedFL = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                // Only "Yes" maps to "Y". When the block exists only because the grid has rows and
                // the combo is empty, this is "N".
                ITR6.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUTaxcredit.Text, "Yes", false) == 0, "Y", "N"));
                if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();
                    ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();
                    var loopTo1 = sprITRUReturn_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo1; i++)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson cls1 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();
                        // Column 0 takes the cell's displayed Text. Columns 1 and 2 take the
                        // underlying Value instead.
                        cls1.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells[i, 0].Text;
                        cls1.ReturnFiledEffectFlg = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 1].Value);
                        cls1.ReturnType = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 2].Value);
                        ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(cls1);
                    }
                }
            }
            //Part_B_ATI
            ITR6.PartB_ATI = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson();
            ITR6.PartB_ATI.HeadOfInc = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.HeadOfIncJson();
            // Each amount goes through Val, Math.Round and a checked cast. Val reads only the
            // leading number and gives 0 for empty or non-numeric text, so "1,500" yields 1.
            // Math.Round rounds halves to even: 2.5 becomes 2 and 3.5 becomes 4. The checked cast
            // throws OverflowException if the result is outside the range of long.
            ITR6.PartB_ATI.HeadOfInc.IncomeFromHP = checked((long)Math.Round(Conversion.Val(txtITRUHP.Text)));
            ITR6.PartB_ATI.HeadOfInc.IncomeFromBP = checked((long)Math.Round(Conversion.Val(txtITRUBP.Text)));
            ITR6.PartB_ATI.HeadOfInc.IncomeFromCG = checked((long)Math.Round(Conversion.Val(txtITRUCG.Text)));
            ITR6.PartB_ATI.HeadOfInc.IncomeFromOS = checked((long)Math.Round(Conversion.Val(txtITRUOS.Text)));
            ITR6.PartB_ATI.HeadOfInc.Total = checked((long)Math.Round(Conversion.Val(txtITRUTotHead.Text)));
            ITR6.PartB_ATI.LatestTotInc = checked((long)Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text)));
            ITR6.PartB_ATI.UpdatedTotInc = checked((long)Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text)));
            ITR6.PartB_ATI.AmtPayable = checked((long)Math.Round(Conversion.Val(txtITRUAmtPayable.Text)));
            ITR6.PartB_ATI.AmtRefundable = checked((long)Math.Round(Conversion.Val(txtITRUAmtRefundable.Text)));
            ITR6.PartB_ATI.LastAmtPayable = checked((long)Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text)));
            ITR6.PartB_ATI.Refund = checked((long)Math.Round(Conversion.Val(txtITRURefundClaimed.Text)));
            ITR6.PartB_ATI.TotRefund = checked((long)Math.Round(Conversion.Val(txtITRURefundIssue.Text)));
            ITR6.PartB_ATI.FeeIncUS234F = checked((long)Math.Round(Conversion.Val(txtITRU234F.Text)));
            ITR6.PartB_ATI.RegAssessementTAX = checked((long)Math.Round(Conversion.Val(txtITRURegularSA.Text)));
            ITR6.PartB_ATI.AggrLiabilityRefund = checked((long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text)));
            ITR6.PartB_ATI.AggrLiabilityNoRefund = checked((long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
            ITR6.PartB_ATI.AddtnlIncTax = checked((long)Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text)));
            ITR6.PartB_ATI.NetPayable = checked((long)Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text)));
            ITR6.PartB_ATI.TaxUS140B = checked((long)Math.Round(Conversion.Val(txtITRUTax140B.Text)));
            ITR6.PartB_ATI.TaxDue10_11 = checked((long)Math.Round(Conversion.Val(txtITRUTaxDue.Text)));
            // Schedule IT1 is created only when the first payment grid has rows. If it has none,
            // ScheduleIT1 stays null.
            if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.PartB_ATI.ScheduleIT1 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.ScheduleIT1Json();
                ITR6.PartB_ATI.ScheduleIT1.TaxPayment1 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                ITR6.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson>();
                var loopTo2 = sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson cls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson();
                    // The serial number counts from 1. Row index 0 gives slno 1, taken through a
                    // string and back to long.
                    cls.slno = Conversions.ToLong(System.Convert.ToString(checked(i + 1)));
                    // IIf evaluates both arms. An empty BSR cell becomes the string "0", and any
                    // other text is kept as typed.
                    cls.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));
                    // The deposit date is set only when the cell parses as a date. Otherwise
                    // DateDep is left unset.
                    if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                    {
                        cls.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }
                    // A null cell converts to 0. Text that is not numeric makes ToLong throw.
                    cls.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                    // Unlike the challan number, the amount goes through Val. Text that does not
                    // parse therefore gives 0 instead of an exception.
                    cls.Amt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 3].Value))));
                    ITR6.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments.Add(cls);
                }
                // The schedule total is taken from the text box as entered, not summed from the
                // grid rows.
                ITR6.PartB_ATI.ScheduleIT1.Total = checked((long)Math.Round(Conversion.Val(txtITRU140B.Text)));
            }
            // Schedule IT2 repeats the IT1 steps using the second grid and its own total box.
            if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.PartB_ATI.ScheduleIT2 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.ScheduleIT2Json();
                ITR6.PartB_ATI.ScheduleIT2.TaxPayment2 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                ITR6.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson>();
                var loopTo3 = sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson cls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson();
                    cls.slno = Conversions.ToLong(System.Convert.ToString(checked(i + 1)));
                    cls.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));
                    if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                    {
                        cls.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }
                    cls.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                    // Here the amount is passed straight to ToLong. A fractional value is rounded
                    // half to even, and text that is not numeric throws, where IT1 would give 0.
                    cls.Amt = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);
                    ITR6.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments.Add(cls);
                }
                // As with IT1, the total comes from its text box and is set only when the grid has
                // rows.
                ITR6.PartB_ATI.ScheduleIT2.Total = checked((long)Math.Round(Conversion.Val(txtITRU140B2.Text)));
            }
        }
    }
}
