/*
 * Keeps the return form's computed fields in step with its grids and builds two sections of the
 * ITR7 JSON object from the form's controls. Change handlers recompute totals each time a grid is
 * edited. Every running total is held as text: on each row the text box is parsed with Val, the
 * cell is added, and the sum is written back. GenerateITRU reads the text boxes that the
 * payment-grid handlers fill, so those totals are only current after the grids have raised their
 * change events. Verification and GenerateITRU each replace one section of the object passed by
 * reference and leave its other sections unchanged.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Recomputes Schedule D for every row from 0 to NonEmptyRowCount - 1. Column 9 becomes
        /// column 4 minus column 6 and column 8 becomes column 6 minus column 7, each clamped at 0.
        /// Example: 4 = 100, 6 = 30, 7 = 50 gives 9 = 70 and 8 = 0, because 30 - 50 is negative.
        /// </summary>
        private void sprScheduleD_Change(object sender, ChangeEventArgs e)
        {
            // All seven totals are zeroed first so that each edit rebuilds them instead of adding
            // onto old sums. txtAmtDeemedToBeApplied is not reset here, so it keeps its old value
            // when no row matches.
            txtTotAmountAppliedPY.Text = Conversions.ToString(0);
            txtTotAmountToBeApplied.Text = Conversions.ToString(0);
            txtTotAmountAppliedCurrAY.Text = Conversions.ToString(0);
            txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(0);
            txtTotBalanceAmount.Text = Conversions.ToString(0);
            txtoutofdeemed.Text = Conversions.ToString(0);
            txtAmtEalierAY.Text = Conversions.ToString(0);

            // If the sheet has no non-empty rows, lastRow is -1, the loop does not run and every
            // total stays 0.
            int lastRow = sprScheduleD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                // Val turns blank or non-numeric cells into 0, so a partly filled row still yields
                // a number.
                if ((Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value)) < 0)
                {
                    sprScheduleD_Sheet1.Cells[i, 9].Value = 0;
                }
                else
                {
                    sprScheduleD_Sheet1.Cells[i, 9].Value = Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value);
                }

                if ((Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value) - Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value)) < 0)
                {
                    sprScheduleD_Sheet1.Cells[i, 8].Value = 0;
                }
                else
                {
                    sprScheduleD_Sheet1.Cells[i, 8].Value = Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value) - Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value);
                }

                // Accumulate totals
                txtTotAmountAppliedPY.Text = Conversions.ToString(Conversion.Val(txtTotAmountAppliedPY.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
                // Columns 8 and 9 were written just above in this same pass, so their totals add
                // up the clamped values and not what was typed.
                txtoutofdeemed.Text = Conversions.ToString(Conversion.Val(txtoutofdeemed.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Value));
                txtAmtEalierAY.Text = Conversions.ToString(Conversion.Val(txtAmtEalierAY.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 5].Value));
                txtTotAmountToBeApplied.Text = Conversions.ToString(Conversion.Val(txtTotAmountToBeApplied.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value));
                txtTotAmountAppliedCurrAY.Text = Conversions.ToString(Conversion.Val(txtTotAmountAppliedCurrAY.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value));
                txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 8].Value));
                txtTotBalanceAmount.Text = Conversions.ToString(Conversion.Val(txtTotBalanceAmount.Text) + Conversion.Val(sprScheduleD_Sheet1.Cells[i, 9].Value));

                // Compares the whole text of column 0 with TPITRMod1.strFY, case-sensitively. If
                // several rows match, the last one sets the field.
                if (Operators.CompareString(sprScheduleD_Sheet1.Cells[i, 0].Text, TPITRMod1.strFY, false) == 0)
                    txtAmtDeemedToBeApplied.Text = Conversions.ToString(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
            }
            // Copies the clamped balance total into cell (6, 6) of the balance-sheet grid, so that
            // cell follows every Schedule D edit.
            sprBalanceSheet_Sheet1.Cells[6, 6].Value = Conversion.Val(txtTotBalanceAmount.Text);
        }

        /// <summary>
        /// AdvanceNext is true when the user moves forward past the last cell, and then one blank
        /// row is added. Moving backward adds nothing.
        /// </summary>
        private void sprScheduleD_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext))
            {
                sprScheduleD_Sheet1.RowCount = sprScheduleD_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Runs only when the exemption text is exactly "11:Section 11" or contains a lowercase
        /// "v". Voluntary contribution is the total minus both corpus donations plus the other
        /// donation. Example: 1000 - 200 - 100 + 50 = 750. In any other case the field keeps its
        /// last value.
        /// </summary>
        private void txtTotalContriFund_TextChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSecExemptionClaimed.Text, "11:Section 11", false) == 0 | (cboSecExemptionClaimed.Text.Contains("v")))
            {
                txtVolContribution.Text = Conversions.ToString(Conversion.Val(txtTotalContriFund.Text) - Conversion.Val(txtCorpusFundDonation.Text) - Conversion.Val(txtFCorpusFundDonation.Text) + Conversion.Val(txtDonationOther.Text));
            }
        }

        /// <summary>
        /// Sends the Schedule SI total to exactly one field, in this order of priority: any
        /// positive exemption under either section, then a provision flag of "Yes", then the
        /// special-rate field. The fields that are not chosen are not cleared.
        /// </summary>
        private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0 | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0)
            {
                txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
            }
            else if ((Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0))
            {
                txtPartB310.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
            }
            else{
            txtSpecialRateIncome.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
             }
        }

        /// <summary>
        /// Rebuilds the Verification section from scratch, so anything set on it earlier is lost.
        /// Name, father's name and PAN are trimmed.
        /// </summary>
        private void Verification(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            ITR7.Verification = new ITR7U_25MainJson.ITR7Json.VerificationJson();

            ITR7.Verification.Declaration = new ITR7U_25MainJson.ITR7Json.VerificationJson.DeclarationJson();
            ITR7.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
            ITR7.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
            ITR7.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerfPAN.Text);
            // Capacity is the first two characters of the selection, upper-cased, so it assumes
            // every non-empty entry has at least two characters. An empty selection gives an empty
            // string.
            if ((Operators.CompareString(cboCapacity.Text, "", false) != 0))
            {
                ITR7.Verification.Declaration.Capacity = Strings.UCase((cboCapacity.Text.Substring(0, 2)).ToString());
            }
            else
            {
                ITR7.Verification.Declaration.Capacity = "";
            }

            // A date the masked box cannot parse falls back to today. Either way the output uses
            // the yyyy-MM-dd layout.
            if (Information.IsDate(mskDate.Text))
            {
                ITR7.Verification.Date = Conversions.ToDate(mskDate.Text).ToString("yyyy-MM-dd");
            }
            else
            {
                ITR7.Verification.Date = DateTime.Today.ToString("yyyy-MM-dd");
            }

            ITR7.Verification.Place = Strings.Trim(txtVerfPlace.Text);
        }

        /// <summary>
        /// Fills the updated-return part (PartA_139_8A), the income and tax part (PartB_ATI) and,
        /// when their grids have rows, the two tax-payment schedules. PartB_ATI is created again
        /// here, so this replaces any PartB_ATI already on the object.
        /// </summary>
        private void GenerateITRU(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            ITR7.PartA_139_8A = new ITR7U_25MainJson.ITR7Json.PartA_139_8AJson();

            ITR7.PartA_139_8A.PAN = mskITRUpan.Text;
            ITR7.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
            // The assessment year is fixed text and is not read from any control.
            ITR7.PartA_139_8A.AssessmentYear = "2025";
            ITR7.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
            // Split('-')[0] keeps the text before the first hyphen. "A-B" gives "A", text with no
            // hyphen is kept whole, and an empty selection gives "".
            ITR7.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];
            // The details of the earlier filing are added only when the field-139 selection is not
            // empty. The filing date is set only if it parses, otherwise it is left unset.
            if ((Operators.CompareString(cboITRUField139.Text, "", false) != 0))
            {
                ITR7.PartA_139_8A.Applicable_139_8A = new ITR7U_25MainJson.ITR7Json.PartA_139_8AJson.Applicable_139_8AJson();

                ITR7.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                ITR7.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                if (Information.IsDate(mskITRUDate.Text))
                    ITR7.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate =Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
            }

            ITR7.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));
            ITR7.PartA_139_8A.ITRFormUpdatingInc = "ITR7";

            // With no non-empty rows the reasons object stays null and is not an empty list. Each
            // row gives one reason taken from column 0.
            if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_139_8A.UpdatingInc = new ITR7U_25MainJson.ITR7Json.PartA_139_8AJson.UpdatingIncJson();
                ITR7.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new List<ITR7U_25MainJson.ITR7Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();

                int lastRow = sprITRUReasons_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= lastRow; i++)
                {
                    var reason = new ITR7U_25MainJson.ITR7Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();

                    reason.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);

                    ITR7.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(reason);
                }
            }




            ITR7.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];
            ITR7.PartB_ATI = new ITR7U_25MainJson.ITR7Json.PartB_ATIJson();
            ITR7.PartB_ATI.HeadOfInc = new ITR7U_25MainJson.ITR7Json.PartB_ATIJson.HeadOfIncJson();
            // Each amount is parsed with Val, so non-numeric text becomes 0, and then Math.Round
            // is applied. Its default banker's rounding makes 2.5 become 2 and 3.5 become 4.
            ITR7.PartB_ATI.HeadOfInc.IncomeFromHP = (long)Math.Round(Conversion.Val(txtITRUHP.Text));
            ITR7.PartB_ATI.HeadOfInc.IncomeFromBP = (long)Math.Round(Conversion.Val(txtITRUBP.Text));
            ITR7.PartB_ATI.HeadOfInc.IncomeFromCG = (long)Math.Round(Conversion.Val(txtITRUCG.Text));
            ITR7.PartB_ATI.HeadOfInc.IncomeFromOS = (long)Math.Round(Conversion.Val(txtITRUOS.Text));
            ITR7.PartB_ATI.HeadOfInc.Total = (long)Math.Round(Conversion.Val(txtITRUTotHead.Text));
            ITR7.PartB_ATI.LatestTotInc = (long)Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text));
            ITR7.PartB_ATI.UpdatedTotInc = (long)Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text));
            ITR7.PartB_ATI.AmtPayable = (long)Math.Round(Conversion.Val(txtITRUAmtPayable.Text));
            ITR7.PartB_ATI.AmtRefundable = (long)Math.Round(Conversion.Val(txtITRUAmtRefundable.Text));
            ITR7.PartB_ATI.LastAmtPayable = (long)Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text));
            ITR7.PartB_ATI.Refund = (long)Math.Round(Conversion.Val(txtITRURefundClaimed.Text));
            ITR7.PartB_ATI.TotRefund = (long)Math.Round(Conversion.Val(txtITRURefundIssue.Text));
            ITR7.PartB_ATI.FeeIncUS234F = (long)Math.Round(Conversion.Val(txtITRU234F.Text));
            ITR7.PartB_ATI.RegAssessementTAX = (long)Math.Round(Conversion.Val(txtITRURegularSA.Text));
            ITR7.PartB_ATI.AggrLiabilityRefund = (long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text));
            ITR7.PartB_ATI.AggrLiabilityNoRefund = (long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text));
            ITR7.PartB_ATI.AddtnlIncTax = (long)Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text));
            ITR7.PartB_ATI.NetPayable = (long)Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text));
            ITR7.PartB_ATI.TaxUS140B = (long)Math.Round(Conversion.Val(txtITRUTax140B.Text));
            ITR7.PartB_ATI.TaxDue10_11 = (long)Math.Round(Conversion.Val(txtITRUTaxDue.Text));

            if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartB_ATI.ScheduleIT1 = new ITR7U_25MainJson.ITR7Json.PartB_ATIJson.ScheduleIT1Json();
                ITR7.PartB_ATI.ScheduleIT1.TaxPayment1 = new ITR7U_25MainJson.ITR7Json.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                ITR7.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments = new List<ITR7U_25MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson>();

                int lastRow = sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= lastRow; i++)
                {
                    var tax = new ITR7U_25MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson();

                    // Serial numbers start at 1 and follow the grid's row order.
                    tax.slno = Conversions.ToLong((i + 1).ToString());
                    // A blank BSR cell is sent as the text "0" and not as an empty string.
                    tax.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));

                    if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                    {
                        tax.DateDep = Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text).ToString("yyyy-MM-dd");
                    }

                    // The challan serial uses Conversions.ToLong. A blank cell gives 0, but
                    // non-numeric text raises an exception instead of becoming 0 as Val would make
                    // it.
                    tax.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                    tax.Amt = (long)Math.Round(Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value));

                    ITR7.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments.Add(tax);
                }
                // The schedule total is taken from txtITRU140B, which sprITRUTxPayment_Change
                // keeps equal to the sum of column 3. It is not summed again from the rows built
                // here.
                ITR7.PartB_ATI.ScheduleIT1.Total = (long)Math.Round(Conversion.Val(txtITRU140B.Text));


            }

            if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartB_ATI.ScheduleIT2 = new ITR7U_25MainJson.ITR7Json.PartB_ATIJson.ScheduleIT2Json();
                ITR7.PartB_ATI.ScheduleIT2.TaxPayment2 = new ITR7U_25MainJson.ITR7Json.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                ITR7.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments = new List<ITR7U_25MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson>();

                int lastRow = sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= lastRow; i++)
                {
                    var tax = new ITR7U_25MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson();

                    tax.slno = Conversions.ToLong((i + 1).ToString());
                    tax.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));

                    if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                    {
                        tax.DateDep = Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text).ToString("yyyy-MM-dd");
                    }

                    tax.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                    // Here the amount goes through Conversions.ToLong instead of Round(Val) as in
                    // the first schedule, so non-numeric text raises an exception instead of
                    // becoming 0.
                    tax.Amt = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);

                    ITR7.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments.Add(tax);
                }
                // Like the first schedule, the total comes from txtITRU140B2, which
                // sprITRUTxPayment2_Change maintains.
                ITR7.PartB_ATI.ScheduleIT2.Total = (long)Math.Round(Conversion.Val(txtITRU140B2.Text));


            }

            
        }

        /// <summary>
        /// Only for rows whose column 0 is exactly "S - Self", column 10 becomes column 5 minus
        /// column 7. Unlike Schedule D it is not clamped, so the result can be negative: 40 - 60
        /// gives -20.
        /// </summary>
        private void sprTCS_EditChange(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
                sprTCS_Sheet1.Cells[e.Row, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Re-adds column 3 of every non-empty row on each change, which gives the total that
        /// GenerateITRU writes as the ScheduleIT1 total. With no rows it stays 0.
        /// </summary>
        private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
        {
            txtITRU140B.Text = Conversions.ToString(0);
            int limit = sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= limit; i++)
            {
                txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value));
            }
        }

        /// <summary>
        /// Same rebuild for the second payment grid. GenerateITRU uses this sum as the ScheduleIT2
        /// total.
        /// </summary>
        private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
        {
            txtITRU140B2.Text = Conversions.ToString(0);
            int limit = sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= limit; i++)
            {
                txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value));
            }
        }


        #region MouseDown_Common

        /// <summary>
        /// Each MouseDown handler in this region stores the clicked grid in the shared
        /// TPITRMod1.activeSpread field. The last grid clicked replaces the one before it.
        /// </summary>
        private void sprITRUReasons_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUReasons;
        }


        private void sprITRUReturn_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUReturn;
        }


        private void sprITRUTxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment;
        }


        private void sprITRUTxPayment2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment2;
        }

        #endregion

    }
}
