/*
 * Copies deduction and exemption entries from the form's grids and total text boxes into the ITR3
 * JSON object, one schedule at a time. A schedule object is created only when its grid has rows or
 * its total text box parses above zero, so a schedule with nothing entered stays unset. Amounts go
 * through Conversion.Val and Math.Round before the long cast. Dates are written as year-month-day
 * text only when the cell parses as a date, and text cells are copied as displayed, some of them
 * trimmed. The two methods fill separate schedules, but GenerateHRA_80C_80DIns_80E expects
 * ITR3.ScheduleS to exist already.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills Schedule80DD, Schedule80U and Schedule80GGC from their grids. Each block runs on
        /// its own, so a filled 80U grid still produces a schedule when the 80DD grid is empty.
        /// </summary>
        private void GenerateSchedule80DD_80U_80GGC(ref ITR3JSon ITR3)
        {
            // NonEmptyRowCount of zero skips the block, and Schedule80DD is left as it was on the
            // object.
            if (spr80DD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80DD = new Schedule80DDJson();
                // The loop bound is inclusive, so a count of 3 visits rows 0, 1 and 2.
                int loopTo = spr80DD_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    ITR3.Schedule80DD.NatureOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 0].Value);
                    // Conversion.Val reads leading numeric text and gives 0 for non-numeric input.
                    // Math.Round then rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4
                    // before the cast to long.
                    ITR3.Schedule80DD.DeductionAmount = (long)Math.Round(Conversion.Val((spr80DD_Sheet1.Cells[i, 1].Value)));
                    ITR3.Schedule80DD.DependentType = Conversions.ToString(spr80DD_Sheet1.Cells[i, 2].Value);
                    ITR3.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text;
                    ITR3.Schedule80DD.DependentAadhaar = spr80DD_Sheet1.Cells[i, 4].Text;
                    // The IsDate check keeps Conversions.ToDate from failing on blank or malformed
                    // text; when it fails, Form10IAFilingDate is not assigned in that pass.
                    if (Information.IsDate(spr80DD_Sheet1.Cells[i, 5].Text))
                    {
                        // The "yyyy-MM-dd" pattern gives a four-digit year, two-digit month and
                        // two-digit day joined by hyphens.
                        ITR3.Schedule80DD.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80DD_Sheet1.Cells[i, 5].Text), "yyyy-MM-dd");
                    }
                    ITR3.Schedule80DD.Form10IAAckNum = spr80DD_Sheet1.Cells[i, 6].Text;
                    ITR3.Schedule80DD.UDIDNum = spr80DD_Sheet1.Cells[i, 7].Text;
                    ITR3.Schedule80DD.TypeOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 8].Value);
                    ITR3.Schedule80DD.FormAckNum11A = spr80DD_Sheet1.Cells[i, 9].Text;
                }
            }

            // The 80U grid has fewer columns than the 80DD grid because it has no dependent type,
            // PAN or Aadhaar columns. Its date, acknowledgement, UDID and disability-type fields
            // therefore sit at columns 2 to 6.
            if (spr80U_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80U = new Schedule80UJson();

                int loopTo1 = spr80U_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    ITR3.Schedule80U.NatureOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 0].Value);
                    ITR3.Schedule80U.DeductionAmount = (long)Math.Round(Conversion.Val((spr80U_Sheet1.Cells[i, 1].Value)));
                    if (Information.IsDate(spr80U_Sheet1.Cells[i, 2].Text))
                    {
                        ITR3.Schedule80U.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80U_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                    }
                    ITR3.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[i, 3].Text;
                    ITR3.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[i, 4].Text;
                    ITR3.Schedule80U.TypeOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 5].Value);
                    ITR3.Schedule80U.FormAckNum11A = spr80U_Sheet1.Cells[i, 6].Text;
                }
            }

            // Unlike the two single-object schedules above, 80GGC builds one detail entry per grid
            // row.
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80GGC = new Schedule80GGCJson();
                // The list is created before the loop so each row's entry can be added. With one
                // or more rows present it is never null once this block runs.
                ITR3.Schedule80GGC.Schedule80GGCDetails = new List<Schedule80GGCJson.Schedule80GGCDetailsJson>();
                int loopTo2 = spr80GGC_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var SecDet = new Schedule80GGCJson.Schedule80GGCDetailsJson();
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                    {
                        SecDet.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    // These amounts are read from the cell's Text rather than its Value. Val stops
                    // at the first character it cannot read, so displayed text "1,500" yields 1,
                    // not 1500.
                    SecDet.DonationAmtCash = (long)Math.Round(Conversion.Val((spr80GGC_Sheet1.Cells[i, 1].Text)));
                    SecDet.DonationAmtOtherMode = (long)Math.Round(Conversion.Val((spr80GGC_Sheet1.Cells[i, 2].Text)));
                    SecDet.DonationAmt = (long)Math.Round(Conversion.Val((spr80GGC_Sheet1.Cells[i, 3].Text)));
                    SecDet.EligibleDonationAmt = (long)Math.Round(Conversion.Val((spr80GGC_Sheet1.Cells[i, 4].Text)));
                    SecDet.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    SecDet.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR3.Schedule80GGC.Schedule80GGCDetails.Add(SecDet);
                }
                // The four totals come from their own text boxes, not from adding up the detail
                // rows. The JSON therefore carries whatever those boxes show, even if the rows sum
                // to something else.
                ITR3.Schedule80GGC.TotalDonationAmtCash80GGC = (long)Math.Round(Conversion.Val(txt80GGCCash.Text));
                ITR3.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)Math.Round(Conversion.Val(txt80GGCOther.Text));
                ITR3.Schedule80GGC.TotalDonationsUs80GGC = (long)Math.Round(Conversion.Val(txt80GGCTotal.Text));
                ITR3.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
            }
        }

        /// <summary>
        /// Fills Schedule80C, the HRA exemption under ScheduleS, and the 80E, 80EE, 80EEA and 80EEB
        /// interest schedules. Each of these, except HRA, is gated by its own total text box.
        /// </summary>
        private void GenerateHRA_80C_80DIns_80E(ref ITR3JSon ITR3)
        {
            // The gate is the total text box, not the grid row count. A positive total with an
            // empty grid still creates Schedule80C with an empty detail list and that total.
            if (Conversion.Val(txtTot80C.Text) > 0d)
            {
                ITR3.Schedule80C = new Schedule80CJson();
                ITR3.Schedule80C.Schedule80CDtls = new List<Schedule80CJson.Schedule80CDtlsJson>();
                int loopTo = spr80CDetails_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var SecDet = new Schedule80CJson.Schedule80CDtlsJson();
                    // Val accepts the cell Value object directly here and converts it before
                    // parsing; a null or empty cell gives 0.
                    SecDet.Amount = (long)Math.Round(Conversion.Val(spr80CDetails_Sheet1.Cells[i, 0].Value));
                    // Strings.Trim strips leading and trailing spaces from the identification
                    // number. It returns an empty string rather than null for empty input.
                    SecDet.IdentificationNo = Strings.Trim(spr80CDetails_Sheet1.Cells[i, 1].Text);
                    ITR3.Schedule80C.Schedule80CDtls.Add(SecDet);
                }
                ITR3.Schedule80C.TotalAmt = (long)Math.Round(Conversion.Val(txtTot80C.Text));
            }

            // The HRA exemption is written only when blnNewTaxRegime is false; under the new
            // regime Section10_13A is left untouched.
            if (blnNewTaxRegime == false)
            {
                // The place-of-work cell at row 0, column 1 decides whether the HRA block runs.
                // The ?? "" turns a null Text into an empty string so both null and blank skip it.
                if ((sprHRACalculation_Sheet1.Cells[0, 1].Text ?? "") != "")
                {
                    // ITR3.ScheduleS itself is not created here, so it must already be non-null
                    // before this method runs. Otherwise this assignment throws.
                    ITR3.ScheduleS.Section10_13A = new ScheduleSJson.Section10_13AJSon();
                    ITR3.ScheduleS.Section10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
                    // The HRA grid is read down column 1 by fixed row index: rows 1 to 3 hold the
                    // received HRA, rent paid and salary figures.
                    ITR3.ScheduleS.Section10_13A.ActlHRARecv = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Value));
                    ITR3.ScheduleS.Section10_13A.ActlRentPaid = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value));
                    ITR3.ScheduleS.Section10_13A.DtlsSalUsSec171 = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Value));
                    // Rows 4 and 5 of the HRA grid are not read. Rows 6, 7 and 8 supply the
                    // rent-minus-ten-percent figure, the forty-or-fifty-percent salary figure and
                    // the eligible exemption.
                    ITR3.ScheduleS.Section10_13A.ActlRentPaid10Per = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Value));
                    ITR3.ScheduleS.Section10_13A.Sal40Or50Per = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Value));
                    ITR3.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Value));
                }
            }

            // The 80E, 80EE, 80EEA and 80EEB blocks share one column layout: lender type, bank
            // name, account or reference number, loan date, total loan, outstanding amount and
            // interest in columns 0 to 6. Each adds one detail entry per grid row.
            if (Conversion.Val(txtTot80E.Text) > 0)
            {
                ITR3.Schedule80E = new Schedule80EJson();
                ITR3.Schedule80E.Schedule80EDtls = new List<Schedule80EJson.Schedule80EDtlsJson>();
                int loopTo1 = sprInt80E_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var SecDet = new Schedule80EJson.Schedule80EDtlsJson();
                    SecDet.LoanTknFrom = Conversions.ToString(sprInt80E_Sheet1.Cells[i, 0].Value);
                    SecDet.BankOrInstnName = Strings.Trim(sprInt80E_Sheet1.Cells[i, 1].Text);
                    SecDet.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80E_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80E_Sheet1.Cells[i, 3].Text))
                    {
                        SecDet.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    // The total loan, outstanding amount and interest go through the same
                    // Val-then-Round step, so 1234.5 becomes 1234 and 1235.5 becomes 1236.
                    SecDet.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 4].Value));
                    SecDet.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 5].Value));
                    SecDet.Interest80E = (long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 6].Value));
                    ITR3.Schedule80E.Schedule80EDtls.Add(SecDet);
                }
                // As with 80GGC, the schedule total comes from the total text box rather than from
                // adding up Interest80E over the rows.
                ITR3.Schedule80E.TotalInterest80E = (long)Math.Round(Conversion.Val(txtTot80E.Text));
            }

            // A zero or non-numeric value in txtTot80EE skips this schedule even if the grid holds
            // rows.
            if (Conversion.Val(txtTot80EE.Text) > 0)
            {
                ITR3.Schedule80EE = new Schedule80EEJson();
                ITR3.Schedule80EE.Schedule80EEDtls = new List<Schedule80EEJson.Schedule80EEDtlsJson>();
                int loopTo2 = sprInt80EE_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var SecDet = new Schedule80EEJson.Schedule80EEDtlsJson();
                    SecDet.LoanTknFrom = Conversions.ToString(sprInt80EE_Sheet1.Cells[i, 0].Value);
                    SecDet.BankOrInstnName = Strings.Trim(sprInt80EE_Sheet1.Cells[i, 1].Text);
                    SecDet.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EE_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80EE_Sheet1.Cells[i, 3].Text))
                    {
                        SecDet.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    SecDet.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 4].Value));
                    SecDet.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 5].Value));
                    SecDet.Interest80EE = (long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 6].Value));
                    ITR3.Schedule80EE.Schedule80EEDtls.Add(SecDet);
                }
                ITR3.Schedule80EE.TotalInterest80EE = (long)Math.Round(Conversion.Val(txtTot80EE.Text));
            }

            if (Conversion.Val(txtTot80EEA.Text) > 0)
            {
                ITR3.Schedule80EEA = new Schedule80EEAJson();
                // The stamp duty value is a single figure for the whole schedule and comes from
                // its own text box, not from the grid.
                ITR3.Schedule80EEA.PropStmpDtyVal = (long)Math.Round(Conversion.Val(txt80EEAStampValue.Text));
                ITR3.Schedule80EEA.Schedule80EEADtls = new List<Schedule80EEAJson.Schedule80EEADtlsJson>();
                int loopTo3 = sprInt80EEA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var SecDet = new Schedule80EEAJson.Schedule80EEADtlsJson();
                    SecDet.LoanTknFrom = Conversions.ToString(sprInt80EEA_Sheet1.Cells[i, 0].Value);
                    SecDet.BankOrInstnName = Strings.Trim(sprInt80EEA_Sheet1.Cells[i, 1].Text);
                    SecDet.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEA_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80EEA_Sheet1.Cells[i, 3].Text))
                    {
                        SecDet.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    SecDet.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 4].Value));
                    SecDet.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 5].Value));
                    SecDet.Interest80EEA = (long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 6].Value));
                    ITR3.Schedule80EEA.Schedule80EEADtls.Add(SecDet);
                }
                ITR3.Schedule80EEA.TotalInterest80EEA = (long)Math.Round(Conversion.Val(txtTot80EEA.Text));
            }

            // The 80EEB grid has an extra column 7 holding the vehicle registration number; the
            // other columns follow the shared loan layout.
            if (Conversion.Val(txtTot80EEB.Text) > 0)
            {
                ITR3.Schedule80EEB = new Schedule80EEBJson();
                ITR3.Schedule80EEB.Schedule80EEBDtls = new List<Schedule80EEBJson.Schedule80EEBDtlsJson>();
                int loopTo4 = sprInt80EEB_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    var SecDet = new Schedule80EEBJson.Schedule80EEBDtlsJson();
                    SecDet.LoanTknFrom = Conversions.ToString(sprInt80EEB_Sheet1.Cells[i, 0].Value);
                    SecDet.BankOrInstnName = Strings.Trim(sprInt80EEB_Sheet1.Cells[i, 1].Text);
                    SecDet.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEB_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80EEB_Sheet1.Cells[i, 3].Text))
                    {
                        SecDet.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    SecDet.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 4].Value));
                    SecDet.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 5].Value));
                    SecDet.Interest80EEB = (long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 6].Value));
                    // The registration number is copied from the displayed Text without trimming,
                    // unlike the bank name and account number above it.
                    SecDet.VehicleRegNo = sprInt80EEB_Sheet1.Cells[i, 7].Text;
                    ITR3.Schedule80EEB.Schedule80EEBDtls.Add(SecDet);
                }
                // As in the other interest schedules, this total is read from its text box.
                ITR3.Schedule80EEB.TotalInterest80EEB = (long)Math.Round(Conversion.Val(txtTot80EEB.Text));
            }
        }
    }
}
