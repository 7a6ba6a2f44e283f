/*
 * Copies the ITR-7 accumulation, deemed-application and investment schedules from the form's
 * spreadsheet grids and total text boxes into the ITR7 JSON object passed in by reference.
 * GenerateSchedule_I_D_J builds Schedules I, IA, D, DA and the six Schedule J parts one after
 * another. Each part gets a new object whose detail list holds one entry per grid row and whose
 * totals are read from text boxes. Most numeric cells go through Conversion.Val and then become
 * whole numbers, so blank or non-numeric text becomes 0 rather than raising an error. The loop
 * counters i and j are class members, not locals, so this method changes state that the rest of
 * the form can see.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Assigns a newly built object to every schedule property it touches, so whatever ITR7
        /// held in those properties before is replaced. The parts are built independently of one
        /// another. Their order here only sets the order of work: no part reads a value that an
        /// earlier part produced.
        /// </summary>
        private void GenerateSchedule_I_D_J(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            // Created before the row check so that the totals assigned further down always have an
            // object to write to, even when no detail rows are copied.
            ITR7.ITRScheduleI = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleIJson();

            int lastRow;
            BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson objScheduleI;

            // Detail rows are copied only when at least one of txtAccumulate2 and txtAccumulate4
            // through txtAccumulate13 parses to a non-zero number; txtAccumulate3, 14 and 15 are
            // not tested. The non-short-circuit | runs every Val call, but the outcome is the same
            // as with ||. When all of them are zero, ScheduleI is not assigned here and keeps
            // whatever the constructor gave it.
            if ((Conversion.Val(txtAccumulate2.Text) != 0.0) | (Conversion.Val(txtAccumulate4.Text) != 0.0) | (Conversion.Val(txtAccumulate5.Text) != 0.0) | (Conversion.Val(txtAccumulate6.Text) != 0.0) | (Conversion.Val(txtAccumulate7.Text) != 0.0) | (Conversion.Val(txtAccumulate8.Text) != 0.0) | (Conversion.Val(txtAccumulate9.Text) != 0.0) | (Conversion.Val(txtAccumulate10.Text) != 0.0) | (Conversion.Val(txtAccumulate11.Text) != 0.0) | (Conversion.Val(txtAccumulate12.Text) != 0.0) | (Conversion.Val(txtAccumulate13.Text) != 0.0))
            {
                ITR7.ITRScheduleI.ScheduleI = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson>();
                // Rows 0 through NonEmptyRowCount - 1 are read. For example, three filled rows
                // give lastRow = 2 and rows 0, 1 and 2 are read. An empty grid gives lastRow = -1,
                // so the loop body never runs.
                lastRow = sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1;
                // i is a class member rather than a local. After this loop it holds lastRow + 1,
                // and each later loop that uses it starts again from 0.
                for (i = 0; i <= lastRow; i++)
                {
                    objScheduleI = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson();
                    // If the trimmed year cell is longer than five characters, only its first four
                    // characters are kept: "2019-20" becomes Val("2019") = 2019. Shorter text such
                    // as "2021" is handed straight to Conversions.ToLong, giving 2021. IIf
                    // evaluates both branches before choosing one, so the Val(Left(...)) call runs
                    // even for short text.
                    objScheduleI.AccumlatedYear = Conversions.ToLong(Interaction.IIf(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text.Trim().Length > 5, Conversion.Val(Strings.Left(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, 4)), sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text));
                    // Math.Round with no mode rounds halves to the even neighbour, so 1234.5
                    // becomes 1234 and 1235.5 becomes 1236. ToInt64 then receives a whole number.
                    // The remaining amount columns, 3 through 14, follow the same pattern.
                    objScheduleI.AmountAccumlated = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value)));
                    // The purpose is stored as the cell's displayed text, untrimmed.
                    objScheduleI.AccumulationPurpose = sprAmtAccumulatedDetail_Sheet1.Cells[i, 2].Text;
                    objScheduleI.AmountAppliedPreviousYear = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value)));
                    objScheduleI.BalanceAfterPY = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value)));
                    objScheduleI.AmtTxdErlAssYr = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value)));
                    objScheduleI.BalAvailApp = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value)));
                    objScheduleI.AmountAppliedDuringYear = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value)));
                    objScheduleI.AmountAppliedDuringYearOtherPurpose = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value)));
                    objScheduleI.AmountCreditedTrust = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value)));
                    objScheduleI.BalanceAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value)));
                    objScheduleI.AmountInvested = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value)));
                    objScheduleI.AmountInvestedInOtherMode = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value)));
                    objScheduleI.AmountNotUtilized = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value)));
                    objScheduleI.AmountDeemedUs11 = System.Convert.ToInt64(Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value)));
                    ITR7.ITRScheduleI.ScheduleI.Add(objScheduleI);
                }
            }

            // Totals are not summed from the detail rows here. They are read from the text boxes
            // and written whether or not the row list was built. For example, a box showing
            // "5000.6" gives 5001.
            ITR7.ITRScheduleI.TotAmountAccumlated = (long)System.Math.Round(Conversion.Val(txtAccumulate2.Text));
            ITR7.ITRScheduleI.TotAmountAppliedPreviousYear = (long)System.Math.Round(Conversion.Val(txtAccumulate4.Text));
            ITR7.ITRScheduleI.TotBalanceAfterPY = (long)System.Math.Round(Conversion.Val(txtAccumulate5.Text));
            ITR7.ITRScheduleI.TotAmtTxdErlAssYr = (long)System.Math.Round(Conversion.Val(txtAccumulate6.Text));
            ITR7.ITRScheduleI.TotBalAvailApp = (long)System.Math.Round(Conversion.Val(txtAccumulate7.Text));
            ITR7.ITRScheduleI.TotAmountAppliedDuringYear = (long)System.Math.Round(Conversion.Val(txtAccumulate8.Text));
            ITR7.ITRScheduleI.TotAmountAppliedDuringYearOtherPurpose = (long)System.Math.Round(Conversion.Val(txtAccumulate9.Text));
            ITR7.ITRScheduleI.TotAmountCreditedTrust = (long)System.Math.Round(Conversion.Val(txtAccumulate10.Text));
            ITR7.ITRScheduleI.TotBalanceAmount = (long)System.Math.Round(Conversion.Val(txtAccumulate11.Text));
            ITR7.ITRScheduleI.TotAmountInvested = (long)System.Math.Round(Conversion.Val(txtAccumulate12.Text));
            ITR7.ITRScheduleI.TotAmountInvestedInOtherMode = (long)System.Math.Round(Conversion.Val(txtAccumulate13.Text));
            ITR7.ITRScheduleI.TotAmountNotUtilized = (long)System.Math.Round(Conversion.Val(txtAccumulate14.Text));
            ITR7.ITRScheduleI.TotAmountDeemedUs11 = (long)System.Math.Round(Conversion.Val(txtAccumulate15.Text));

            // Unlike Schedule I, the IA detail list is always created. An empty grid therefore
            // yields an empty list rather than an unassigned one.
            ITR7.ITRScheduleIA = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleIAJson();
            ITR7.ITRScheduleIA.YrOfAccDtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson>();
            lastRow = sprSchIA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                var YealWiseData = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson();
                // Column 0 holds the accumulation year as text. Columns 1 to 4 are the four fixed
                // assessment-year amounts, and column 5 is the row total exactly as stored in the
                // grid; it is not recomputed from columns 1 to 4.
                YealWiseData.YrOfAccumulationIA = Conversions.ToString(sprSchIA_Sheet1.Cells[i, 0].Value);
                YealWiseData.AssYr20_21 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 1].Value));
                YealWiseData.AssYr21_22 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 2].Value));
                YealWiseData.AssYr22_23 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 3].Value));
                YealWiseData.AssYr23_24 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 4].Value));
                YealWiseData.Total = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 5].Value));

                ITR7.ITRScheduleIA.YrOfAccDtls.Add(YealWiseData);

            }
            // The grand total comes from txtTotIA, independent of the row totals copied above.
            ITR7.ITRScheduleIA.GrandTotal = (long)Math.Round(Conversion.Val(txtTotIA.Text));

            ITR7.ITRScheduleD = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleDJson();

            // Schedule D rows are read from sprScheduleD_Sheet1. Columns 0 and 2 are text, and the
            // rest are amounts apart from the description in column 3.
            ITR7.ITRScheduleD.ScheduleD = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson>();
            lastRow = sprScheduleD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                var objScheduleD = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson();
                objScheduleD.AppliedYear = Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 0].Value);
                objScheduleD.AmountAppliedPY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
                objScheduleD.DeemedApplicationReason = Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 2].Value);
                // Columns 3 to 5 are read from the cell's displayed Text, while the other columns
                // use the underlying Value.
                objScheduleD.ReasonDesc = Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 3].Text);
                // Val reads only the leading digits of the displayed text, so a formatted string
                // such as "1,200" yields 1 and a blank cell yields 0.
                objScheduleD.OutOfDeemedAmtReqApp = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Text));
                objScheduleD.AmtTxdErlAssYr = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 5].Text));
                objScheduleD.AmountToBeApplied = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value));
                objScheduleD.AmountAppliedCurrAY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value));
                objScheduleD.AmountNotAppliedCurrAY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 8].Value));
                objScheduleD.BalanceAmount = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 9].Value));
                ITR7.ITRScheduleD.ScheduleD.Add(objScheduleD);
            }
            // Schedule D totals are taken from seven separate text boxes, not from the rows
            // collected above.
            ITR7.ITRScheduleD.TotAmountAppliedPY = (long)Math.Round(Conversion.Val(txtTotAmountAppliedPY.Text));
            ITR7.ITRScheduleD.TotOutOfDeemedAmtReqApp = (long)Math.Round(Conversion.Val(txtoutofdeemed.Text));
            ITR7.ITRScheduleD.TotAmtTxdErlAssYr = (long)Math.Round(Conversion.Val(txtAmtEalierAY.Text));
            ITR7.ITRScheduleD.TotAmountToBeApplied = (long)Math.Round(Conversion.Val(txtTotAmountToBeApplied.Text));
            ITR7.ITRScheduleD.TotAmountAppliedCurrAY = (long)Math.Round(Conversion.Val(txtTotAmountAppliedCurrAY.Text));
            ITR7.ITRScheduleD.TotAmountNotAppliedCurrAY = (long)Math.Round(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
            ITR7.ITRScheduleD.TotBalanceAmount = (long)Math.Round(Conversion.Val(txtTotBalanceAmount.Text));



            ITR7.ITRScheduleDA = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleDAJson();
            ITR7.ITRScheduleDA.YrOfAccumDtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson>();
            lastRow = sprSchDA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                var YealWiseData = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson();
                // DA has an extra "prior to AY" amount in column 1. As a result, its four
                // assessment-year columns sit at 2 to 5 and its total at 6, one column to the
                // right of the matching IA layout.
                YealWiseData.YrOfAccumulationDA = Conversions.ToString(sprSchDA_Sheet1.Cells[i, 0].Value);
                YealWiseData.AssYrPriorToAY = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 1].Value));
                YealWiseData.AssYr20_21 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 2].Value));
                YealWiseData.AssYr21_22 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 3].Value));
                YealWiseData.AssYr22_23 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 4].Value));
                YealWiseData.AssYr23_24 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 5].Value));
                YealWiseData.Total = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 6].Value));

                ITR7.ITRScheduleDA.YrOfAccumDtls.Add(YealWiseData);

            }
            // The DA grand total is read from txtTotDA.
            ITR7.ITRScheduleDA.GrandTotal = (long)Math.Round(Conversion.Val(txtTotDA.Text));

            // The Schedule J container is created once here. Each of its six parts below is then
            // attached as a new object with its own detail list.
            ITR7.ITRScheduleJ = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson();
            ITR7.ITRScheduleJ.ScheduleJ_A1 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json();
            ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson>();
            // Part A1 rows are read from the sprSchKPartB grid. Columns 0 and 6 are kept as text
            // (the donation description and the financial year), and every other column is rounded
            // to a whole amount.
            lastRow = sprSchKPartB_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                var objScheduleJ = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson();
                objScheduleJ.CorpusDonation = Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 0].Value);
                objScheduleJ.OpeningBlc = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 1].Value));
                objScheduleJ.ReceivedCorpus = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 2].Value));
                objScheduleJ.AppliedPY = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 3].Value));
                objScheduleJ.AmtDepositedBack = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 4].Value));
                objScheduleJ.TotAmtDepositedBack = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 5].Value));
                objScheduleJ.FinacialYr = Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 6].Value);
                objScheduleJ.ClosingBlc = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 7].Value));
                objScheduleJ.Investment_11_5 = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 8].Value));
                objScheduleJ.AmtTxdAssYr22_23 = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 9].Value));
                objScheduleJ.Investment_11_5_Other = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 10].Value));
                ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls.Add(objScheduleJ);
            }
            // A1 totals come from text boxes, one per amount column, except the per-row
            // total-deposited-back column, which has no total here.
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotOpeningBlc = (long)Math.Round(Conversion.Val(txtTotOpeningBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long)Math.Round(Conversion.Val(txtTotReceivedCorpus.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long)Math.Round(Conversion.Val(txtTotReceivedCorpus.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotAppliedPY = (long)Math.Round(Conversion.Val(txtTotAppliedPY.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtDepositedBack = (long)Math.Round(Conversion.Val(txtTotAmtDepositedBack.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotClosingBlc = (long)Math.Round(Conversion.Val(txtTotClosingBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5 = (long)Math.Round(Conversion.Val(txtTotInvestment_11_5.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtTxdAssYr22_23 = (long)Math.Round(Conversion.Val(txtAmtTaxed.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5_Other = (long)Math.Round(Conversion.Val(txtTotInvestment_11_5_Other.Text));

            ITR7.ITRScheduleJ.ScheduleJ_A2 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json();
            ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson>();
            // Part A2 rows come from sprSchjA2. Column 4 is the financial year as text, sitting
            // between the numeric columns 0 to 3 and 5 to 6.
            lastRow = sprSchjA2_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                var objScheduleJ = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson();
                objScheduleJ.OpeningBlc = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 0].Value));
                objScheduleJ.LoanBorrow = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 1].Value));
                objScheduleJ.AppliedPY = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 2].Value));
                objScheduleJ.Repayment = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 3].Value));
                objScheduleJ.FinacialYr = Conversions.ToString(sprSchjA2_Sheet1.Cells[i, 4].Value);
                objScheduleJ.TotRepOfLoan = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 5].Value));
                objScheduleJ.ClosingBlc = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 6].Value));
                ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls.Add(objScheduleJ);
            }
            // A2 totals are read from the txtA2 text boxes; the last two are taken from
            // txtA2TotClosingBlc and txtA2TotInvestment_11_5 as written.
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotOpeningBlc = (long)Math.Round(Conversion.Val(txtA2TotOpeningBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotLoanBorrow = (long)Math.Round(Conversion.Val(txtA2TotLoanBorrow.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotAppliedPY = (long)Math.Round(Conversion.Val(txtA2TotAppliedPY.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotRepayment = (long)Math.Round(Conversion.Val(txtA2TotRepayment.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotTotRepOfLoan = (long)Math.Round(Conversion.Val(txtA2TotClosingBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotClosingBlc = (long)Math.Round(Conversion.Val(txtA2TotInvestment_11_5.Text));

            ITR7.ITRScheduleJ.ScheduleJUs11_5 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json();
            ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson>();
            lastRow = sprschJB_Sheet1.NonEmptyRowCount - 1;
            // This loop and the next use the class member j instead of i. After both loops, j
            // holds the last grid's lastRow + 1.
            for (j = 0; j <= lastRow; j++)
            {
                var objScheduleJ = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson();
                // Only columns 0, 1 and 3 of sprschJB are copied: two text fields and the amount.
                // Column 2 is not read.
                objScheduleJ.InvestementOutOff = Conversions.ToString(sprschJB_Sheet1.Cells[j, 0].Value);
                objScheduleJ.ModeOfInvestment = Conversions.ToString(sprschJB_Sheet1.Cells[j, 1].Value);
                objScheduleJ.AmtOfInvestment = (long)Math.Round(Conversion.Val(sprschJB_Sheet1.Cells[j, 3].Value));
                ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls.Add(objScheduleJ);
            }
            // The investment total is read from txtSchJBTot, not summed from the rows.
            ITR7.ITRScheduleJ.ScheduleJUs11_5.TotalInvestmentAmt = (long)Math.Round(Conversion.Val(txtSchJBTot.Text));

            ITR7.ITRScheduleJ.ScheduleJUs13_3 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json();
            ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson>();
            // Part C rows from sprSchKPartC fill the 13(3) investment list. Name and class of
            // shares are trimmed, and the concern flag and percentage stay as text.
            lastRow = sprSchKPartC_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= lastRow; j++)
            {
                var objScheduleJ = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson();
                objScheduleJ.NameAndAddress = Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 0].Text);
                objScheduleJ.ConcernIsCompany = Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 1].Value);
                // Val returns a double, which is turned into a string and then parsed as a long. A
                // blank cell gives Val = 0, which becomes "0" and then 0.
                objScheduleJ.NoOfSharesHeld = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 2].Value)));
                objScheduleJ.ClassOfSharesHeld = Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 3].Text);
                objScheduleJ.NominalaValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 4].Value)));
                objScheduleJ.IncFromInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 5].Value)));
                // The capital percentage is kept as the cell's value converted to a string,
                // without numeric parsing.
                objScheduleJ.PercentOfCapitalConcern = Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 6].Value);
                ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls.Add(objScheduleJ);
            }
            // Totals for shares, value and income come from txtSchKPartC, txtSchKPartC1 and
            // txtSchKPartC2, in that order.
            ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC.Text)));
            ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC1.Text)));
            ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC2.Text)));


            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson();
            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson>();
            lastRow = sprSchKPartD_Sheet1.NonEmptyRowCount - 1;
            // A local counter is used here, so this loop and the next leave the class members i
            // and j unchanged.
            for (int row = 0; row <= lastRow; row++)
            {
                var objScheduleJ = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson();
                objScheduleJ.NameAndAddress = Strings.Trim(sprSchKPartD_Sheet1.Cells[row, 0].Text);
                objScheduleJ.ConcernIsCompany = Conversions.ToString(sprSchKPartD_Sheet1.Cells[row, 1].Value);
                // Part D's column layout differs from Part C: the share count is in column 3 and
                // the class of shares is in column 2, the reverse of the Part C sheet.
                objScheduleJ.NoOfSharesHeld = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartD_Sheet1.Cells[row, 3].Value)));
                objScheduleJ.ClassOfSharesHeld = Strings.Trim(sprSchKPartD_Sheet1.Cells[row, 2].Text);
                objScheduleJ.NominalaValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartD_Sheet1.Cells[row, 4].Value)));
                ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls.Add(objScheduleJ);
            }

            // The other-investments totals come from txtSchKPartD1 and txtSchKPartD2, using the
            // same string-then-long conversion as the row cells.
            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartD1.Text)));
            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartD2.Text)));

            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson();
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson>();
            // Part E rows hold a contributor name in column 0 followed by four amounts in columns
            // 1 to 4, each converted through Val, a string and then a long.
            lastRow = sprSchKPartE_Sheet1.NonEmptyRowCount - 1;
            for (int row = 0; row <= lastRow; row++)
            {
                var objScheduleJ = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson();
                objScheduleJ.NameAndAddress = Strings.Trim(sprSchKPartE_Sheet1.Cells[row, 0].Text);
                objScheduleJ.ValueOfContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 1].Value)));
                objScheduleJ.ValueOfContributionObj = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 2].Value)));
                objScheduleJ.AmtInvestedUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 3].Value)));
                objScheduleJ.BalIncUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 4].Value)));
                ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls.Add(objScheduleJ);
            }
            // The total-box suffixes do not follow column order. txtSchKPartE feeds the
            // contribution total, E3 the amount applied towards objects, E1 the amount invested,
            // and E2 the balance.
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE3.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE1.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE2.Text)));
        }
    }

}
