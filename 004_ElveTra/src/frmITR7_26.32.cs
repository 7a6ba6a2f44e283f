/*
 * Copies the trust return's schedules I, IA, D, DA and J from the form's spreadsheet grids and
 * total text boxes into an ITR7Json object. Each schedule block follows the same pattern: create
 * the schedule object and its detail list, turn each grid row into one detail object, then copy
 * the schedule totals from text boxes. Schedules I, IA, D and DA are built only when their
 * condition holds, while every part of Schedule J is always created. Amounts go through
 * Conversion.Val and then rounding to whole numbers, and the loop counters i and j are shared
 * members of the form rather than locals.
 */
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using System;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.Drawing.Text;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR7_26MainJson;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes straight into the caller's ITR7 object, which is passed by ref, and returns
        /// nothing. When the condition for Schedule I, IA, D or DA fails, that property is never
        /// assigned, so it keeps whatever value the object already had. All totals are read from
        /// the form's text boxes as they are and are never worked out again from the grid rows, so
        /// they match the rows only if the form has already kept them in step.
        /// </summary>
        private void GenerateSchedule_I_D_J(ref ITR7Json ITR7)
        {
            if (Conversion.Val(txtAccumulate2.Text) != 0 | Conversion.Val(txtAccumulate4.Text) != 0 | Conversion.Val(txtAccumulate5.Text) != 0 | Conversion.Val(txtAccumulate6.Text) != 0 | Conversion.Val(txtAccumulate7.Text) != 0 | Conversion.Val(txtAccumulate8.Text) != 0 | Conversion.Val(txtAccumulate9.Text) != 0 | Conversion.Val(txtAccumulate10.Text) != 0 | Conversion.Val(txtAccumulate11.Text) != 0 | Conversion.Val(txtAccumulate12.Text) != 0 | Conversion.Val(txtAccumulate13.Text) != 0)
            {
                ITR7.ITRScheduleI = new ITR7Json.ITRScheduleIJson();
                ITR7.ITRScheduleI.ScheduleI = new List<ITR7Json.ITRScheduleIJson.ScheduleIJson>();
                // Reads rows 0 to NonEmptyRowCount − 1. With a count of 0 the bound is −1 and the
                // loop body never runs. The counter i is not declared in this method, so it is a
                // member of the form, and after the loop it is left equal to the row count.
                var loopTo = sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var _ScheduleI = new ITR7Json.ITRScheduleIJson.ScheduleIJson();
                    // A year cell longer than five characters after trimming is cut to its first
                    // four characters and then parsed. For example, "2019-20" (7 characters)
                    // becomes "2019", which gives 2019. A short entry such as "2019" is handed to
                    // Conversions.ToLong unchanged. IIf is an ordinary function, so both branches
                    // are evaluated before one is picked.
                    _ScheduleI.AccumlatedYear = Conversions.ToLong(Interaction.IIf(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text.Trim().Length > 5, Conversion.Val(Strings.Left(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, 4)), sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text)); // so that prefixing of F.Y. is allowed
                    // Conversion.Val reads only the leading numeric part of the cell value and
                    // gives 0 for an empty string. Math.Round then rounds to the nearest even
                    // number at .5, so 2.5 becomes 2 and 3.5 becomes 4, and the result is cast to
                    // long.
                    _ScheduleI.AmountAccumlated = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value));
                    // Purpose is the cell's display text, copied without trimming.
                    _ScheduleI.AccumulationPurpose = sprAmtAccumulatedDetail_Sheet1.Cells[i, 2].Text;
                    _ScheduleI.AmountAppliedPreviousYear = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value));
                    _ScheduleI.BalanceAfterPY = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value));
                    _ScheduleI.AmtTxdErlAssYr = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value));
                    _ScheduleI.BalAvailApp = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value));
                    _ScheduleI.AmountAppliedDuringYear = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value));
                    _ScheduleI.AmountAppliedDuringYearOtherPurpose = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value));
                    _ScheduleI.AmountCreditedTrust = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value));
                    _ScheduleI.BalanceAmount = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value));
                    _ScheduleI.AmountInvested = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value));
                    _ScheduleI.AmountInvestedInOtherMode = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value));
                    _ScheduleI.AmountNotUtilized = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value));
                    _ScheduleI.AmountDeemedUs11 = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value));
                    ITR7.ITRScheduleI.ScheduleI.Add(_ScheduleI);
                }
                // Schedule totals come from txtAccumulate2 to txtAccumulate15. Boxes 14 and 15 are
                // read here even though they play no part in deciding whether the schedule exists.
                ITR7.ITRScheduleI.TotAmountAccumlated = (long)Math.Round(Conversion.Val(txtAccumulate2.Text));
                ITR7.ITRScheduleI.TotAmountAppliedPreviousYear = (long)Math.Round(Conversion.Val(txtAccumulate4.Text));
                ITR7.ITRScheduleI.TotBalanceAfterPY = (long)Math.Round(Conversion.Val(txtAccumulate5.Text));
                ITR7.ITRScheduleI.TotAmtTxdErlAssYr = (long)Math.Round(Conversion.Val(txtAccumulate6.Text));
                ITR7.ITRScheduleI.TotBalAvailApp = (long)Math.Round(Conversion.Val(txtAccumulate7.Text));
                ITR7.ITRScheduleI.TotAmountAppliedDuringYear = (long)Math.Round(Conversion.Val(txtAccumulate8.Text));
                ITR7.ITRScheduleI.TotAmountAppliedDuringYearOtherPurpose = (long)Math.Round(Conversion.Val(txtAccumulate9.Text));
                ITR7.ITRScheduleI.TotAmountCreditedTrust = (long)Math.Round(Conversion.Val(txtAccumulate10.Text));
                ITR7.ITRScheduleI.TotBalanceAmount = (long)Math.Round(Conversion.Val(txtAccumulate11.Text));
                ITR7.ITRScheduleI.TotAmountInvested = (long)Math.Round(Conversion.Val(txtAccumulate12.Text));
                ITR7.ITRScheduleI.TotAmountInvestedInOtherMode = (long)Math.Round(Conversion.Val(txtAccumulate13.Text));
                ITR7.ITRScheduleI.TotAmountNotUtilized = (long)Math.Round(Conversion.Val(txtAccumulate14.Text));
                ITR7.ITRScheduleI.TotAmountDeemedUs11 = (long)Math.Round(Conversion.Val(txtAccumulate15.Text));
            }

            // Schedules IA, D and DA are built only when their grid has at least one non-empty
            // row. Their totals are therefore skipped as well when the grid is empty.
            if (sprSchIA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ITRScheduleIA = new ITR7Json.ITRScheduleIAJson();
                ITR7.ITRScheduleIA.YrOfAccDtls = new List<ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson>();
                var loopTo1 = sprSchIA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var _ScheduleIA = new ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson();
                    _ScheduleIA.YrOfAccumulationIA = Conversions.ToString(sprSchIA_Sheet1.Cells[i, 0].Value);
                    // Columns 1 to 4 are tied to fixed assessment-year fields, and column 5 holds
                    // the row total as entered in the grid.
                    _ScheduleIA.AssYr22_23 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 1].Value));
                    _ScheduleIA.AssYr23_24 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 2].Value));
                    _ScheduleIA.AssYr24_25 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 3].Value));
                    _ScheduleIA.AssYr25_26 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 4].Value));
                    _ScheduleIA.Total = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 5].Value));
                    ITR7.ITRScheduleIA.YrOfAccDtls.Add(_ScheduleIA);
                }
                // The grand total is taken from txtTotIA, not summed from the Total column above.
                ITR7.ITRScheduleIA.GrandTotal = (long)Math.Round(Conversion.Val(txtTotIA.Text));
            }

            // Each Schedule D row carries the applied year and the deemed-application reason as
            // strings, plus the amounts for that year.
            if (sprScheduleD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ITRScheduleD = new ITR7Json.ITRScheduleDJson();
                ITR7.ITRScheduleD.ScheduleD = new List<ITR7Json.ITRScheduleDJson.ScheduleDJson>();
                var loopTo2 = sprScheduleD_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var _ScheduleD = new ITR7Json.ITRScheduleDJson.ScheduleDJson();
                    _ScheduleD.AppliedYear = Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 0].Value);
                    _ScheduleD.AmountAppliedPY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
                    _ScheduleD.DeemedApplicationReason = Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 2].Value);
                    // The reason description uses the cell's display text, while the reason code
                    // on the line above uses its Value.
                    _ScheduleD.ReasonDesc = sprScheduleD_Sheet1.Cells[i, 3].Text;
                    // These two amounts are parsed from the cell's display Text rather than its
                    // Value. Val stops at the first character that is not part of a number, so it
                    // depends on how the cell displays its contents.
                    _ScheduleD.OutOfDeemedAmtReqApp = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Text));
                    _ScheduleD.AmtTxdErlAssYr = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 5].Text));
                    _ScheduleD.AmountToBeApplied = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value));
                    _ScheduleD.AmountAppliedCurrAY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value));
                    _ScheduleD.AmountNotAppliedCurrAY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 8].Value));
                    _ScheduleD.BalanceAmount = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 9].Value));
                    ITR7.ITRScheduleD.ScheduleD.Add(_ScheduleD);
                }
                // The seven Schedule D totals each come from their own text box.
                ITR7.ITRScheduleD.TotAmountAppliedPY = (long)Math.Round(Conversion.Val(txtTotAmountAppliedPY.Text));
                ITR7.ITRScheduleD.TotOutOfDeemedAmtReqApp = (long)Math.Round(Conversion.Val(txtoutofdeemed.Text));
                ITR7.ITRScheduleD.TotAmtTxdErlAssYr = (long)Math.Round(Conversion.Val(txtAmtEalierAY.Text));
                ITR7.ITRScheduleD.TotAmountToBeApplied = (long)Math.Round(Conversion.Val(txtTotAmountToBeApplied.Text));
                ITR7.ITRScheduleD.TotAmountAppliedCurrAY = (long)Math.Round(Conversion.Val(txtTotAmountAppliedCurrAY.Text));
                ITR7.ITRScheduleD.TotAmountNotAppliedCurrAY = (long)Math.Round(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
                ITR7.ITRScheduleD.TotBalanceAmount = (long)Math.Round(Conversion.Val(txtTotBalanceAmount.Text));
            }

            // Schedule DA has the same layout as IA, with one extra column for years before the
            // fixed ones.
            if (sprSchDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ITRScheduleDA = new ITR7Json.ITRScheduleDAJson();
                ITR7.ITRScheduleDA.YrOfAccumDtls = new List<ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson>();
                var loopTo3 = sprSchDA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var _ScheduleDA = new ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson();
                    _ScheduleDA.YrOfAccumulationDA = Conversions.ToString(sprSchDA_Sheet1.Cells[i, 0].Value);
                    // Column 1 holds the prior-years amount, so the fixed assessment-year fields
                    // start at column 2 here instead of column 1 as in Schedule IA. The total
                    // moves to column 6.
                    _ScheduleDA.AssYrPriorToAY = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 1].Value));
                    _ScheduleDA.AssYr22_23 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 2].Value));
                    _ScheduleDA.AssYr23_24 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 3].Value));
                    _ScheduleDA.AssYr24_25 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 4].Value));
                    _ScheduleDA.AssYr25_26 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 5].Value));
                    _ScheduleDA.Total = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 6].Value));
                    ITR7.ITRScheduleDA.YrOfAccumDtls.Add(_ScheduleDA);
                }
                ITR7.ITRScheduleDA.GrandTotal = (long)Math.Round(Conversion.Val(txtTotDA.Text));
            }

            // Schedule J and each of its six parts are created on every call, whatever the grids
            // hold. Any Schedule J already on ITR7 is replaced.
            ITR7.ITRScheduleJ = new ITR7Json.ITRScheduleJJson();
            ITR7.ITRScheduleJ.ScheduleJ_A1 = new ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json();
            // Rows for part A1 come from the sprSchKPartB grid.
            if (sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
            {
                // The detail list is created only inside the row check. With an empty grid,
                // ScheduleJ_A1Dtls stays null rather than becoming an empty list, while the totals
                // below are still filled in.
                ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls = new List<ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson>();
                var loopTo4 = sprSchKPartB_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    var _ScheduleJ_A1 = new ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson();
                    _ScheduleJ_A1.CorpusDonation = Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 0].Value);
                    _ScheduleJ_A1.OpeningBlc = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 1].Value));
                    _ScheduleJ_A1.ReceivedCorpus = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 2].Value));
                    _ScheduleJ_A1.AppliedPY = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 3].Value));
                    _ScheduleJ_A1.AmtDepositedBack = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 4].Value));
                    _ScheduleJ_A1.TotAmtDepositedBack = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 5].Value));
                    // The financial year is kept as a string, and its column sits between the
                    // amount columns.
                    _ScheduleJ_A1.FinacialYr = Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 6].Value);
                    _ScheduleJ_A1.ClosingBlc = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 7].Value));
                    _ScheduleJ_A1.Investment_11_5 = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 8].Value));
                    _ScheduleJ_A1.AmtTxdAssYr22_23 = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 9].Value));
                    _ScheduleJ_A1.Investment_11_5_Other = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 10].Value));
                    ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls.Add(_ScheduleJ_A1);
                }
            }
            // The A1 totals are set even when the grid had no rows. An empty text box gives 0
            // through Val.
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotOpeningBlc = (long)Math.Round(Conversion.Val(txtTotOpeningBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long)Math.Round(Conversion.Val(txtTotReceivedCorpus.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long)Math.Round(Conversion.Val(txtTotReceivedCorpus.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotAppliedPY = (long)Math.Round(Conversion.Val(txtTotAppliedPY.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtDepositedBack = (long)Math.Round(Conversion.Val(txtTotAmtDepositedBack.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotClosingBlc = (long)Math.Round(Conversion.Val(txtTotClosingBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5 = (long)Math.Round(Conversion.Val(txtTotInvestment_11_5.Text));
            // The taxed-amount total comes from txtAmtTaxed, whose name does not follow the
            // txtTot… pattern of the other boxes.
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtTxdAssYr22_23 = (long)Math.Round(Conversion.Val(txtAmtTaxed.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5_Other = (long)Math.Round(Conversion.Val(txtTotInvestment_11_5_Other.Text));

            // Part A2 follows the same pattern as A1, reading from sprSchjA2. Its detail list is
            // also left null when the grid is empty.
            ITR7.ITRScheduleJ.ScheduleJ_A2 = new ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json();
            if (sprSchjA2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls = new List<ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson>();
                var loopTo5 = sprSchjA2_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo5; i++)
                {
                    var _ScheduleJ_A2 = new ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson();
                    _ScheduleJ_A2.OpeningBlc = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 0].Value));
                    _ScheduleJ_A2.LoanBorrow = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 1].Value));
                    _ScheduleJ_A2.AppliedPY = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 2].Value));
                    _ScheduleJ_A2.Repayment = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 3].Value));
                    // Column 4 is a text financial-year value placed between amount columns, so
                    // the amount fields after it shift by one.
                    _ScheduleJ_A2.FinacialYr = Conversions.ToString(sprSchjA2_Sheet1.Cells[i, 4].Value);
                    _ScheduleJ_A2.TotRepOfLoan = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 5].Value));
                    _ScheduleJ_A2.ClosingBlc = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 6].Value));
                    ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls.Add(_ScheduleJ_A2);
                }
            }

            // The A2 totals come from the txtA2… boxes and are assigned whatever the row count.
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotOpeningBlc = (long)Math.Round(Conversion.Val(txtA2TotOpeningBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotLoanBorrow = (long)Math.Round(Conversion.Val(txtA2TotLoanBorrow.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotAppliedPY = (long)Math.Round(Conversion.Val(txtA2TotAppliedPY.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotRepayment = (long)Math.Round(Conversion.Val(txtA2TotRepayment.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotTotRepOfLoan = (long)Math.Round(Conversion.Val(txtA2TotClosingBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotClosingBlc = (long)Math.Round(Conversion.Val(txtA2TotInvestment_11_5.Text));


            // The section 11(5) investment part reads its rows from sprschJB.
            ITR7.ITRScheduleJ.ScheduleJUs11_5 = new ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json();
            if (sprschJB_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls = new List<ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson>();
                var loopTo6 = sprschJB_Sheet1.NonEmptyRowCount - 1;
                // This loop and the next one use j, another member of the form, as their counter.
                // After each loop, j is left equal to that grid's row count.
                for (j = 0; j <= loopTo6; j++)
                {
                    var _ScheduleJUs11_5 = new ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson();
                    _ScheduleJUs11_5.InvestementOutOff = Conversions.ToString(sprschJB_Sheet1.Cells[j, 0].Value);
                    _ScheduleJUs11_5.ModeOfInvestment = Conversions.ToString(sprschJB_Sheet1.Cells[j, 1].Value);
                    // The amount is read from column 3, and column 2 of this grid is not read at
                    // all.
                    _ScheduleJUs11_5.AmtOfInvestment = (long)Math.Round(Conversion.Val(sprschJB_Sheet1.Cells[j, 3].Value));
                    ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls.Add(_ScheduleJUs11_5);
                }
            }
            // The total investment amount comes from txtSchJBTot, even when there are no rows.
            ITR7.ITRScheduleJ.ScheduleJUs11_5.TotalInvestmentAmt = (long)Math.Round(Conversion.Val(txtSchJBTot.Text));

            // The section 13(3) part reads from the sprSchKPartC grid, trimming its name and
            // share-class text.
            ITR7.ITRScheduleJ.ScheduleJUs13_3 = new ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json();
            if (sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls = new List<ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson>();
                var loopTo7 = sprSchKPartC_Sheet1.NonEmptyRowCount - 1;
                for (j = 0; j <= loopTo7; j++)
                {
                    var _ScheduleJUs13_3 = new ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson();
                    _ScheduleJUs13_3.NameAndAddress = Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 0].Text);
                    _ScheduleJUs13_3.ConcernIsCompany = Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 1].Value);
                    // Numbers here take a different route from the Math.Round pattern: the double
                    // from Val is turned into a string and then parsed by Conversions.ToLong.
                    _ScheduleJUs13_3.NoOfSharesHeld = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 2].Value)));
                    _ScheduleJUs13_3.ClassOfSharesHeld = Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 3].Text);
                    _ScheduleJUs13_3.NominalaValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 4].Value)));
                    _ScheduleJUs13_3.IncFromInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 5].Value)));
                    // The capital percentage stays a string taken from the cell's Value, so no
                    // numeric check is made on it.
                    _ScheduleJUs13_3.PercentOfCapitalConcern = Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 6].Value);
                    ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls.Add(_ScheduleJUs13_3);
                }
            }
            // The three 13(3) totals come from txtSchKPartC, txtSchKPartC1 and txtSchKPartC2,
            // parsed the same way as the row values.
            ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC.Text)));
            ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC1.Text)));
            ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC2.Text)));

            // The other-investments part reads from the sprSchKPartD grid.
            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts = new ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson();
            if (sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls = new List<ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson>();
                var loopTo8 = sprSchKPartD_Sheet1.NonEmptyRowCount - 1;
                // This loop and the next one use a local row counter, so they leave the shared i
                // and j unchanged.
                for (int row = 0; row <= loopTo8; row++)
                {
                    var _ScheduleJOtherInvstmts = new ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson();
                    _ScheduleJOtherInvstmts.NameAndAddress = Strings.Trim(sprSchKPartD_Sheet1.Cells[row, 0].Text);
                    _ScheduleJOtherInvstmts.ConcernIsCompany = Conversions.ToString(sprSchKPartD_Sheet1.Cells[row, 1].Value);
                    // In this grid the share count is in column 3 and the share class in column 2,
                    // the reverse of the sprSchKPartC layout. This part has no income or
                    // percentage fields.
                    _ScheduleJOtherInvstmts.NoOfSharesHeld = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartD_Sheet1.Cells[row, 3].Value)));
                    _ScheduleJOtherInvstmts.ClassOfSharesHeld = Strings.Trim(sprSchKPartD_Sheet1.Cells[row, 2].Text);
                    _ScheduleJOtherInvstmts.NominalaValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartD_Sheet1.Cells[row, 4].Value)));
                    ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls.Add(_ScheduleJOtherInvstmts);
                }
            }
            // Only two totals are copied for this part: the number of shares and the value of
            // investment.
            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartD1.Text)));
            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartD2.Text)));

            // The voluntary-contribution part reads from the sprSchKPartE grid, one detail object
            // per row.
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution = new ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson();
            if (sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls = new List<ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson>();
                var loopTo9 = sprSchKPartE_Sheet1.NonEmptyRowCount - 1;
                for (int row = 0; row <= loopTo9; row++)
                {
                    var _ScheduleJVoluntaryContribution = new ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson();
                    _ScheduleJVoluntaryContribution.NameAndAddress = Strings.Trim(sprSchKPartE_Sheet1.Cells[row, 0].Text);
                    // Columns 1 to 4 are the contribution value, the value applied towards
                    // objects, the amount invested under section 11 and the balance. Each is
                    // parsed through Val, then a string, then Conversions.ToLong.
                    _ScheduleJVoluntaryContribution.ValueOfContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 1].Value)));
                    _ScheduleJVoluntaryContribution.ValueOfContributionObj = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 2].Value)));
                    _ScheduleJVoluntaryContribution.AmtInvestedUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 3].Value)));
                    _ScheduleJVoluntaryContribution.BalIncUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 4].Value)));
                    ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls.Add(_ScheduleJVoluntaryContribution);
                }
            }
            // The totals are not read from boxes in column order: the applied-towards-objects
            // total comes from txtSchKPartE3, and the invested and balance totals come from E1 and
            // E2.
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE3.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE1.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE2.Text)));
        }
    }
}
