/*
 * Copies what the user entered on the form's updated-return screens into the PartA_139_8A and
 * PartB_ATI sections of an ITR3 JSON object tree. Text boxes and combo boxes feed scalar fields.
 * Each FarPoint grid (reasons, unabsorbed-depreciation years, two tax-payment schedules) is read
 * row by row into a list. That list is created only when the grid reports non-empty rows. Amounts
 * are parsed leniently and rounded to whole numbers. Dates are written only when the text parses
 * as a date.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {

        #region "Functions"

        /// <summary>
        /// Fills the caller's ITR3 object in place through the ref parameter. It reads only control
        /// state and returns nothing, so the caller must load the form fields before calling it and
        /// serialize ITR3 afterwards.
        /// </summary>
        private void GenerateITRU(ref ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // A fresh PartA object replaces any previous one, so calling this method again
            // rebuilds the section instead of adding to it.
            ITR3.PartA_139_8A = new ITR3U_24MainJson.ITRJSon.PartA_139_8AJson();

            ITR3.PartA_139_8A.PAN = mskITRUpan.Text;
            ITR3.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
            ITR3.PartA_139_8A.AadhaarCardNo = txtITRUAdhaarNo.Text;

            if (Operators.CompareString(txtAadharId.Text, "", false) != 0)
            {
                ITR3.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
            }

            ITR3.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
            ITR3.PartA_139_8A.AssessmentYear = "2024";

            // The comparison is binary and case-sensitive. Only the exact text "Yes" yields "Y";
            // an empty box, "yes" or any other choice yields "N".
            ITR3.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
            // Keeps the text before the first hyphen, so an item such as "X-Label" stores "X".
            // Text with no hyphen is kept whole, and an empty box stores "".
            ITR3.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];

            // The details of the original return are attached only when a 139 option is chosen;
            // otherwise Applicable_139_8A stays null.
            if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
            {
                ITR3.PartA_139_8A.Applicable_139_8A = new ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.Applicable_139_8AJson();
                ITR3.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                ITR3.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;

                // Text that does not parse as a date leaves OrigRetFiledDate unset. A parsed date
                // is rewritten as yyyy-MM-dd, so 15 July 2023 becomes "2023-07-15".
                if (Information.IsDate(mskITRUDate.Text))
                {
                    ITR3.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                }

            }

            ITR3.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));

            ITR3.PartA_139_8A.ITRFormUpdatingInc = "ITR3";

            // With no non-empty rows the reasons list is never created, and UpdatingInc is then
            // built below without it.
            if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
            {
                int index;
                ITR3.PartA_139_8A.UpdatingInc = new ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson();
                ITR3.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new List<ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                index = (sprITRUReasons_Sheet1.NonEmptyRowCount - 1);

                // i is not declared in this method, so every loop here reuses the same class-level
                // member and leaves it at the last row count when done. With NonEmptyRowCount 3,
                // rows 0, 1 and 2 are read.
                for (i = 0; i <= index; i++)
                {
                    ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson updatingIncDtls = new ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                    updatingIncDtls.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);
                    ITR3.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(updatingIncDtls);
                }
            }

            // Ensures UpdatingInc exists even when the reasons grid is empty, so the DIN and
            // notice date below can always be assigned without a null reference.
            if (ITR3.PartA_139_8A.UpdatingInc == null)
            {
                ITR3.PartA_139_8A.UpdatingInc = new ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson();
            }

            ITR3.PartA_139_8A.UpdatingInc.DIN = txtDINNo.Text;

            if (Information.IsDate(mskDate148.Text))
            {
                ITR3.PartA_139_8A.UpdatingInc.DateofNotice = Strings.Format(Conversions.ToDate(mskDate148.Text), "yyyy-MM-dd");
            }

            ITR3.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];

            // Uses the non-short-circuit |, so both sides are evaluated. The section is created
            // when either the tax-credit combo has a value or the return grid has rows.
            // UnabsorbedDepreciation is "Y" only for the exact text "Yes".
            if (Operators.CompareString(cboITRUTaxcredit.Text, "", false) != 0 | sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
            {
                int index;
                ITR3.PartA_139_8A.RetrntoRedCarriedFL = new ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                ITR3.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUTaxcredit.Text, "Yes", false) == 0, "Y", "N"));
                
                if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();
                    ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new List<ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();
                    index = (sprITRUReturn_Sheet1.NonEmptyRowCount - 1);

                    for (i = 0; i <= index; i++)
                    {
                        ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson unabsorbedDepreciationYearDtls = new ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();
                        // The year comes from the cell's displayed Text, while the flag and type
                        // columns come from the cell Value converted to a string.
                        unabsorbedDepreciationYearDtls.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells[i, 0].Text;
                        unabsorbedDepreciationYearDtls.ReturnFiledEffectFlg = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 1].Value);
                        unabsorbedDepreciationYearDtls.ReturnType = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 2].Value);
                        ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(unabsorbedDepreciationYearDtls);
                    }
                }
            }

            //Part B
            ITR3.PartB_ATI = new ITR3U_24MainJson.ITRJSon.PartB_ATIJson();
            ITR3.PartB_ATI.HeadOfInc = new ITR3U_24MainJson.ITRJSon.PartB_ATIJson.HeadOfIncJson();
            // Conversion.Val reads only the leading numeric part and gives 0 for empty or
            // non-numeric text, so "1,234" becomes 1. Math.Round uses banker's rounding: 2.5
            // becomes 2 and 3.5 becomes 4. Every PartB amount below follows the same rules.
            ITR3.PartB_ATI.HeadOfInc.Salaries = (long)Math.Round(Conversion.Val(txtITRUSal.Text));
            ITR3.PartB_ATI.HeadOfInc.IncomeFromHP = (long)Math.Round(Conversion.Val(txtITRUHP.Text));
            ITR3.PartB_ATI.HeadOfInc.IncomeFromBP = (long)Math.Round(Conversion.Val(txtITRUBP.Text));
            ITR3.PartB_ATI.HeadOfInc.IncomeFromCG = (long)Math.Round(Conversion.Val(txtITRUCG.Text));
            ITR3.PartB_ATI.HeadOfInc.IncomeFromOS = (long)Math.Round(Conversion.Val(txtITRUOS.Text));
            // The total is taken as typed, not summed from the five heads above.
            ITR3.PartB_ATI.HeadOfInc.Total = (long)Math.Round(Conversion.Val(txtITRUTotHead.Text));

            ITR3.PartB_ATI.LatestTotInc = (long)Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text));
            ITR3.PartB_ATI.UpdatedTotInc = (long)Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text));

            ITR3.PartB_ATI.AmtPayable = (long)Math.Round(Conversion.Val(txtITRUAmtPayable.Text));
            ITR3.PartB_ATI.AmtRefundable = (long)Math.Round(Conversion.Val(txtITRUAmtRefundable.Text));
            ITR3.PartB_ATI.LastAmtPayable = (long)Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text));

            ITR3.PartB_ATI.Refund = (long)Math.Round(Conversion.Val(txtITRURefundClaimed.Text));
            ITR3.PartB_ATI.TotRefund = (long)Math.Round(Conversion.Val(txtITRURefundIssue.Text));

            ITR3.PartB_ATI.FeeIncUS234F = (long)Math.Round(Conversion.Val(txtITRU234F.Text));
            ITR3.PartB_ATI.RegAssessementTAX = (long)Math.Round(Conversion.Val(txtITRURegularSA.Text));
            ITR3.PartB_ATI.AggrLiabilityRefund = (long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text));
            ITR3.PartB_ATI.AggrLiabilityNoRefund = (long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text));
            ITR3.PartB_ATI.AddtnlIncTax = (long)Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text));
            ITR3.PartB_ATI.NetPayable = (long)Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text));
            ITR3.PartB_ATI.TaxUS140B = (long)Math.Round(Conversion.Val(txtITRUTax140B.Text));
            ITR3.PartB_ATI.TaxDue10_11 = (long)Math.Round(Conversion.Val(txtITRUTaxDue.Text));

            // ScheduleIT1 and its payment list exist only when the first tax-payment grid has
            // rows; otherwise the schedule stays null.
            if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                int index;

                ITR3.PartB_ATI.ScheduleIT1 = new ITR3U_24MainJson.ITRJSon.PartB_ATIJson.ScheduleIT1Json();
                ITR3.PartB_ATI.ScheduleIT1.TaxPayment1 = new ITR3U_24MainJson.ITRJSon.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                ITR3.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments = new List<ITR3U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson>();
                index = (sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);

                for (i = 0; i <= index; i++)
                {
                    ITR3U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson taxPayment1 = new ITR3U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson();
                    // Serial numbers are 1-based row positions, so the first grid row gets slno 1.
                    taxPayment1.slno =Conversions.ToLong((i + 1).ToString());
                    // An empty BSR cell makes IIf return the integer 0, which is then converted to
                    // the string "0".
                    taxPayment1.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));

                    // An unparseable deposit date leaves DateDep unset for that row.
                    if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                    {
                        taxPayment1.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }

                    // Conversions.ToLong turns a null Value into 0 but throws InvalidCastException
                    // for non-numeric text.
                    taxPayment1.SrlNoOfChaln =Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                    // Amounts here go through Val and rounding, so non-numeric text becomes 0
                    // instead of throwing.
                    taxPayment1.Amt = (long)Math.Round(Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value));
                    ITR3.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments.Add(taxPayment1);
                }

                // The schedule total is read from its text box, not computed from the rows added
                // above.
                ITR3.PartB_ATI.ScheduleIT1.Total = (long)Math.Round(Conversion.Val(txtITRU140B.Text));
            }

            // ScheduleIT2 follows the same pattern as ScheduleIT1, using the second grid and its
            // own total box.
            if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
            {
                int index;

                ITR3.PartB_ATI.ScheduleIT2 = new ITR3U_24MainJson.ITRJSon.PartB_ATIJson.ScheduleIT2Json();
                ITR3.PartB_ATI.ScheduleIT2.TaxPayment2 = new ITR3U_24MainJson.ITRJSon.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                ITR3.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments = new List<ITR3U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson>();
                index = (sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);

                for (i = 0; i <= index; i++)
                {
                    ITR3U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson taxPayment = new ITR3U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson();
                    taxPayment.slno =Conversions.ToLong((i + 1).ToString());
                    taxPayment.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));

                    if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                    {
                        taxPayment.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }

                    taxPayment.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                    // Unlike the first schedule, the amount is converted with ToLong directly.
                    // Non-numeric text therefore throws InvalidCastException instead of becoming
                    // 0, and fractional values are rounded by the conversion.
                    taxPayment.Amt =Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);
                    ITR3.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments.Add(taxPayment);
                }

                ITR3.PartB_ATI.ScheduleIT2.Total = (long)Math.Round(Conversion.Val(txtITRU140B2.Text));
            }

            // The relief amount is set unconditionally and follows the same Val-and-round parsing
            // as the other PartB figures.
            ITR3.PartB_ATI.ReleifUS89 = (long)Math.Round(Conversion.Val(txtITRURelifamt.Text));
        }

        #endregion
    }
}
