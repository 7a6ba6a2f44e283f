using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        void GenerateSchedule_I_D_J(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            ITR7.ITRScheduleI = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleIJson();
            var loopTo = (sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1);
            if (Conversion.Val(txtAccumulate2.Text) != 0d | Conversion.Val(txtAccumulate4.Text) != 0d | Conversion.Val(txtAccumulate5.Text) != 0d | Conversion.Val(txtAccumulate6.Text) != 0d | Conversion.Val(txtAccumulate7.Text) != 0d | Conversion.Val(txtAccumulate8.Text) != 0d | Conversion.Val(txtAccumulate9.Text) != 0d | Conversion.Val(txtAccumulate10.Text) != 0d | Conversion.Val(txtAccumulate11.Text) != 0d | Conversion.Val(txtAccumulate12.Text) != 0d | Conversion.Val(txtAccumulate13.Text) != 0d)
            {
                ITR7.ITRScheduleI.ScheduleI = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson>();
                i = 0;
                while (i <= loopTo)
                {
                    var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson();
                    SchItem.AccumlatedYear = Conversions.ToLong(Interaction.IIf((sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text.Trim().Length > 5), Conversion.Val(Strings.Left(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, 4)), sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text));
                    SchItem.AmountAccumlated = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value));
                    SchItem.AccumulationPurpose = sprAmtAccumulatedDetail_Sheet1.Cells[i, 2].Text;
                    SchItem.AmountAppliedPreviousYear = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value));
                    SchItem.BalanceAfterPY = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value));
                    SchItem.AmtTxdErlAssYr = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value));
                    SchItem.BalAvailApp = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value));
                    SchItem.AmountAppliedDuringYear = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value));
                    SchItem.AmountAppliedDuringYearOtherPurpose = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value));
                    SchItem.AmountCreditedTrust = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value));
                    SchItem.BalanceAmount = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value));
                    SchItem.AmountInvested = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value));
                    SchItem.AmountInvestedInOtherMode = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value));
                    SchItem.AmountNotUtilized = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value));
                    SchItem.AmountDeemedUs11 = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value));
                    ITR7.ITRScheduleI.ScheduleI.Add(SchItem);
                    i = i + 1;
                }
            }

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
            ITR7.ITRScheduleIA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleIAJson();
            ITR7.ITRScheduleIA.YrOfAccDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson>();
            var loopTo1 = (sprSchIA_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= loopTo1)
            {
                var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson();
                SchItem.YrOfAccumulationIA = Conversions.ToString(sprSchIA_Sheet1.Cells[i, 0].Value);
                SchItem.AssYr21_22 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 1].Value));
                SchItem.AssYr22_23 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 2].Value));
                SchItem.AssYr23_24 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 3].Value));
                SchItem.AssYr24_25 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 4].Value));
                SchItem.Total = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 5].Value));
                ITR7.ITRScheduleIA.YrOfAccDtls.Add(SchItem);
                i = i + 1;
            }

            ITR7.ITRScheduleIA.GrandTotal = (long)Math.Round(Conversion.Val(txtTotIA.Text));
            ITR7.ITRScheduleD = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleDJson();
            ITR7.ITRScheduleD.ScheduleD = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson>();
            var loopTo2 = (sprScheduleD_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= loopTo2)
            {
                var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson();
                SchItem.AppliedYear = Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 0].Value);
                SchItem.AmountAppliedPY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
                SchItem.DeemedApplicationReason = Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 2].Value);
                SchItem.ReasonDesc = sprScheduleD_Sheet1.Cells[i, 3].Text;
                SchItem.OutOfDeemedAmtReqApp = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Text));
                SchItem.AmtTxdErlAssYr = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 5].Text));
                SchItem.AmountToBeApplied = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value));
                SchItem.AmountAppliedCurrAY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value));
                SchItem.AmountNotAppliedCurrAY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 8].Value));
                SchItem.BalanceAmount = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 9].Value));
                ITR7.ITRScheduleD.ScheduleD.Add(SchItem);
                i = i + 1;
            }

            ITR7.ITRScheduleD.TotAmountAppliedPY = (long)Math.Round(Conversion.Val(txtTotAmountAppliedPY.Text));
            ITR7.ITRScheduleD.TotOutOfDeemedAmtReqApp = (long)Math.Round(Conversion.Val(txtoutofdeemed.Text));
            ITR7.ITRScheduleD.TotAmtTxdErlAssYr = (long)Math.Round(Conversion.Val(txtAmtEalierAY.Text));
            ITR7.ITRScheduleD.TotAmountToBeApplied = (long)Math.Round(Conversion.Val(txtTotAmountToBeApplied.Text));
            ITR7.ITRScheduleD.TotAmountAppliedCurrAY = (long)Math.Round(Conversion.Val(txtTotAmountAppliedCurrAY.Text));
            ITR7.ITRScheduleD.TotAmountNotAppliedCurrAY = (long)Math.Round(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
            ITR7.ITRScheduleD.TotBalanceAmount = (long)Math.Round(Conversion.Val(txtTotBalanceAmount.Text));
            ITR7.ITRScheduleDA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleDAJson();
            ITR7.ITRScheduleDA.YrOfAccumDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson>();
            var loopTo3 = (sprSchDA_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= loopTo3)
            {
                var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson();
                SchItem.YrOfAccumulationDA = Conversions.ToString(sprSchDA_Sheet1.Cells[i, 0].Value);
                SchItem.AssYrPriorToAY = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 1].Value));
                SchItem.AssYr21_22 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 2].Value));
                SchItem.AssYr22_23 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 3].Value));
                SchItem.AssYr23_24 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 4].Value));
                SchItem.AssYr24_25 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 5].Value));
                SchItem.Total = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 6].Value));
                ITR7.ITRScheduleDA.YrOfAccumDtls.Add(SchItem);
                i = i + 1;
            }

            ITR7.ITRScheduleDA.GrandTotal = (long)Math.Round(Conversion.Val(txtTotDA.Text));
            ITR7.ITRScheduleJ = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson();
            ITR7.ITRScheduleJ.ScheduleJ_A1 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json();
            ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson>();
            var loopTo4 = (sprSchKPartB_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= loopTo4)
            {
                var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson();
                SchItem.CorpusDonation = Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 0].Value);
                SchItem.OpeningBlc = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 1].Value));
                SchItem.ReceivedCorpus = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 2].Value));
                SchItem.AppliedPY = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 3].Value));
                SchItem.AmtDepositedBack = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 4].Value));
                SchItem.TotAmtDepositedBack = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 5].Value));
                SchItem.FinacialYr = Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 6].Value);
                SchItem.ClosingBlc = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 7].Value));
                SchItem.Investment_11_5 = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 8].Value));
                SchItem.AmtTxdAssYr22_23 = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 9].Value));
                SchItem.Investment_11_5_Other = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 10].Value));
                ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls.Add(SchItem);
                i = i + 1;
            }

            ITR7.ITRScheduleJ.ScheduleJ_A1.TotOpeningBlc = (long)Math.Round(Conversion.Val(txtTotOpeningBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long)Math.Round(Conversion.Val(txtTotReceivedCorpus.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long)Math.Round(Conversion.Val(txtTotReceivedCorpus.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotAppliedPY = (long)Math.Round(Conversion.Val(txtTotAppliedPY.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtDepositedBack = (long)Math.Round(Conversion.Val(txtTotAmtDepositedBack.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotClosingBlc = (long)Math.Round(Conversion.Val(txtTotClosingBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5 = (long)Math.Round(Conversion.Val(txtTotInvestment_11_5.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtTxdAssYr22_23 = (long)Math.Round(Conversion.Val(txtAmtTaxed.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5_Other = (long)Math.Round(Conversion.Val(txtTotInvestment_11_5_Other.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json();
            ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson>();
            var loopTo5 = (sprSchjA2_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= loopTo5)
            {
                var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson();
                SchItem.OpeningBlc = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 0].Value));
                SchItem.LoanBorrow = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 1].Value));
                SchItem.AppliedPY = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 2].Value));
                SchItem.Repayment = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 3].Value));
                SchItem.FinacialYr = Conversions.ToString(sprSchjA2_Sheet1.Cells[i, 4].Value);
                SchItem.TotRepOfLoan = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 5].Value));
                SchItem.ClosingBlc = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 6].Value));
                ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls.Add(SchItem);
                i = i + 1;
            }

            ITR7.ITRScheduleJ.ScheduleJ_A2.TotOpeningBlc = (long)Math.Round(Conversion.Val(txtA2TotOpeningBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotLoanBorrow = (long)Math.Round(Conversion.Val(txtA2TotLoanBorrow.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotAppliedPY = (long)Math.Round(Conversion.Val(txtA2TotAppliedPY.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotRepayment = (long)Math.Round(Conversion.Val(txtA2TotRepayment.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotTotRepOfLoan = (long)Math.Round(Conversion.Val(txtA2TotClosingBlc.Text));
            ITR7.ITRScheduleJ.ScheduleJ_A2.TotClosingBlc = (long)Math.Round(Conversion.Val(txtA2TotInvestment_11_5.Text));
            ITR7.ITRScheduleJ.ScheduleJUs11_5 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json();
            ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson>();
            var loopTo6 = (sprschJB_Sheet1.NonEmptyRowCount - 1);
            j = 0;
            while (j <= loopTo6)
            {
                var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson();
                SchItem.InvestementOutOff = Conversions.ToString(sprschJB_Sheet1.Cells[j, 0].Value);
                SchItem.ModeOfInvestment = Conversions.ToString(sprschJB_Sheet1.Cells[j, 1].Value);
                SchItem.AmtOfInvestment = (long)Math.Round(Conversion.Val(sprschJB_Sheet1.Cells[j, 3].Value));
                ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls.Add(SchItem);
                j = j + 1;
            }

            ITR7.ITRScheduleJ.ScheduleJUs11_5.TotalInvestmentAmt = (long)Math.Round(Conversion.Val(txtSchJBTot.Text));
            ITR7.ITRScheduleJ.ScheduleJUs13_3 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json();
            ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson>();
            var loopTo7 = (sprSchKPartC_Sheet1.NonEmptyRowCount - 1);
            j = 0;
            while (j <= loopTo7)
            {
                var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson();
                SchItem.NameAndAddress = Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 0].Text);
                SchItem.ConcernIsCompany = Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 1].Value);
                SchItem.NoOfSharesHeld = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 2].Value)));
                SchItem.ClassOfSharesHeld = Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 3].Text);
                SchItem.NominalaValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 4].Value)));
                SchItem.IncFromInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 5].Value)));
                SchItem.PercentOfCapitalConcern = Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 6].Value);
                ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls.Add(SchItem);
                j = j + 1;
            }

            ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC.Text)));
            ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC1.Text)));
            ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC2.Text)));
            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson();
            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson>();
            var loopTo8 = (sprSchKPartD_Sheet1.NonEmptyRowCount - 1);
            for (int j = 0; j <= loopTo8; j++)
            {
                var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson();
                SchItem.NameAndAddress = Strings.Trim(sprSchKPartD_Sheet1.Cells[j, 0].Text);
                SchItem.ConcernIsCompany = Conversions.ToString(sprSchKPartD_Sheet1.Cells[j, 1].Value);
                SchItem.NoOfSharesHeld = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartD_Sheet1.Cells[j, 3].Value)));
                SchItem.ClassOfSharesHeld = Strings.Trim(sprSchKPartD_Sheet1.Cells[j, 2].Text);
                SchItem.NominalaValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartD_Sheet1.Cells[j, 4].Value)));
                ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls.Add(SchItem);
            }

            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartD1.Text)));
            ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartD2.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson();
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson>();
            var loopTo9 = (sprSchKPartE_Sheet1.NonEmptyRowCount - 1);
            for (int j = 0; j <= loopTo9; j++)
            {
                var SchItem = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson();
                SchItem.NameAndAddress = Strings.Trim(sprSchKPartE_Sheet1.Cells[j, 0].Text);
                SchItem.ValueOfContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[j, 1].Value)));
                SchItem.ValueOfContributionObj = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[j, 2].Value)));
                SchItem.AmtInvestedUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[j, 3].Value)));
                SchItem.BalIncUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[j, 4].Value)));
                ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls.Add(SchItem);
            }

            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE3.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE1.Text)));
            ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE2.Text)));
        }
    }
}
