using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System.Windows.Forms;
using static BriteRex.API21.ITR7_26MainJson;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        private int i;





        private void ImportSchedule_I_J_K(ref ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ITRScheduleI) && !Information.IsNothing(ITR7.ITRScheduleI.ScheduleI))


            {


                sprAmtAccumulatedDetail_Sheet1.RowCount = 7;


                foreach (ITR7Json.ITRScheduleIJson.ScheduleIJson ScheduleIIM in ITR7.ITRScheduleI.ScheduleI)
                {




                    switch (ScheduleIIM.AccumlatedYear)
                    {
                        case 2020L:
                            {
                                i = 0;
                                break;
                            }

                        case 2021L:
                            {
                                i = 1;
                                break;
                            }

                        case 2022L:
                            {
                                i = 2;
                                break;
                            }

                        case 2023L:
                            {
                                i = 3;
                                break;
                            }

                        case 2024L:
                            {
                                i = 4;
                                break;
                            }

                        case 2025L:
                            {
                                i = 5;
                                break;
                            }

                        default:
                            {
                                i = -1;
                                break;
                            }
                    }
                    if (i != -1)
                    {
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value = ScheduleIIM.AmountAccumlated;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 2].Text = ScheduleIIM.AccumulationPurpose;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value = ScheduleIIM.AmountAppliedPreviousYear;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value = ScheduleIIM.BalanceAfterPY;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value = ScheduleIIM.AmtTxdErlAssYr;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value = ScheduleIIM.BalAvailApp;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value = ScheduleIIM.AmountAppliedDuringYear;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value = ScheduleIIM.AmountAppliedDuringYearOtherPurpose;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value = ScheduleIIM.AmountCreditedTrust;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value = ScheduleIIM.BalanceAmount;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value = ScheduleIIM.AmountInvested;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value = ScheduleIIM.AmountInvestedInOtherMode;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value = ScheduleIIM.AmountNotUtilized;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = ScheduleIIM.AmountDeemedUs11;
                    }
                }

            }






            sprAmtAccumulatedDetail_Change(null, null);


            if (!Information.IsNothing(ITR7.ITRScheduleD) && !Information.IsNothing(ITR7.ITRScheduleD.ScheduleD))
            {
                i = 0;
                foreach (ITR7Json.ITRScheduleDJson.ScheduleDJson ScheduleDIM in ITR7.ITRScheduleD.ScheduleD)
                {
                    if (i >= sprScheduleD_Sheet1.RowCount - 1)

                        sprScheduleD_Sheet1.RowCount += 1;

                    sprScheduleD_Sheet1.Cells[i, 0].Value = ScheduleDIM.AppliedYear;
                    sprScheduleD_Sheet1.Cells[i, 1].Text = Conversions.ToString(ScheduleDIM.AmountAppliedPY);
                    sprScheduleD_Sheet1.Cells[i, 2].Value = ScheduleDIM.DeemedApplicationReason;
                    sprScheduleD_Sheet1.Cells[i, 3].Text = ScheduleDIM.ReasonDesc;
                    sprScheduleD_Sheet1.Cells[i, 4].Value = ScheduleDIM.OutOfDeemedAmtReqApp;
                    sprScheduleD_Sheet1.Cells[i, 5].Value = ScheduleDIM.AmtTxdErlAssYr;
                    sprScheduleD_Sheet1.Cells[i, 6].Value = ScheduleDIM.AmountToBeApplied;
                    sprScheduleD_Sheet1.Cells[i, 7].Value = ScheduleDIM.AmountAppliedCurrAY;
                    sprScheduleD_Sheet1.Cells[i, 8].Value = ScheduleDIM.AmountNotAppliedCurrAY;
                    sprScheduleD_Sheet1.Cells[i, 9].Value = ScheduleDIM.BalanceAmount;

                    i += 1;
                }

                txtTotAmountAppliedPY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountAppliedPY);
                txtTotAmountToBeApplied.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountToBeApplied);
                txtTotAmountAppliedCurrAY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountAppliedCurrAY);
                txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountNotAppliedCurrAY);
                txtTotBalanceAmount.Text = Conversions.ToString(ITR7.ITRScheduleD.TotBalanceAmount);

            }

            sprScheduleD_Change(null, null);

            if (!Information.IsNothing(ITR7.ITRScheduleIA) && !Information.IsNothing(ITR7.ITRScheduleIA.YrOfAccDtls))
            {
                i = 0;

                foreach (ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson YrOfAccDtlsIM in ITR7.ITRScheduleIA.YrOfAccDtls)
                {
                    if (i >= sprSchIA_Sheet1.RowCount - 1)

                        sprSchIA_Sheet1.RowCount += 1;


                    sprSchIA_Sheet1.Cells[i, 0].Value = YrOfAccDtlsIM.YrOfAccumulationIA;
                    sprSchIA_Sheet1.Cells[i, 1].Value = YrOfAccDtlsIM.AssYr22_23;
                    sprSchIA_Sheet1.Cells[i, 2].Value = YrOfAccDtlsIM.AssYr23_24;
                    sprSchIA_Sheet1.Cells[i, 3].Value = YrOfAccDtlsIM.AssYr24_25;
                    sprSchIA_Sheet1.Cells[i, 4].Value = YrOfAccDtlsIM.AssYr25_26;
                    sprSchIA_Sheet1.Cells[i, 5].Value = YrOfAccDtlsIM.Total;
                    i += 1;

                }

                txtTotIA.Text = Conversions.ToString(ITR7.ITRScheduleIA.GrandTotal);
            }



            sprSchIA_Change(null, null);


            if (!Information.IsNothing(ITR7.ITRScheduleDA) && !Information.IsNothing(ITR7.ITRScheduleDA.YrOfAccumDtls))
            {
                i = 0;
                foreach (ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson YrOfAccumDtlsIM in ITR7.ITRScheduleDA.YrOfAccumDtls)
                {
                    if (i >= sprSchDA_Sheet1.RowCount - 1)

                        sprSchDA_Sheet1.RowCount += 1;

                    sprSchDA_Sheet1.Cells[i, 0].Value = YrOfAccumDtlsIM.YrOfAccumulationDA;
                    sprSchDA_Sheet1.Cells[i, 1].Value = YrOfAccumDtlsIM.AssYrPriorToAY;
                    sprSchDA_Sheet1.Cells[i, 2].Value = YrOfAccumDtlsIM.AssYr22_23;
                    sprSchDA_Sheet1.Cells[i, 3].Value = YrOfAccumDtlsIM.AssYr23_24;
                    sprSchDA_Sheet1.Cells[i, 4].Value = YrOfAccumDtlsIM.AssYr24_25;
                    sprSchDA_Sheet1.Cells[i, 5].Value = YrOfAccumDtlsIM.AssYr25_26;
                    sprSchDA_Sheet1.Cells[i, 6].Value = YrOfAccumDtlsIM.Total;
                    i += 1;


                }

                txtTotDA.Text = Conversions.ToString(ITR7.ITRScheduleDA.GrandTotal);
            }


            sprSchDA_Change(null, null);

            if (!Information.IsNothing(ITR7.ITRScheduleJ))
            {

                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A1))
                {
                    i = 0;


                    if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls))
                    {
                        i = 0;

                        foreach (ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson ScheduleJ_A1DtlsIM in ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls)
                        {
                            if (i >= sprSchKPartB_Sheet1.RowCount - 1)

                                sprSchKPartB_Sheet1.RowCount += 1;

                            sprSchKPartB_Sheet1.Cells[i, 0].Value = ScheduleJ_A1DtlsIM.CorpusDonation;

                            sprSchKPartB_Sheet1.Cells[i, 1].Text = Conversions.ToString(ScheduleJ_A1DtlsIM.OpeningBlc);
                            sprSchKPartB_Sheet1.Cells[i, 2].Text = Conversions.ToString(ScheduleJ_A1DtlsIM.ReceivedCorpus);
                            sprSchKPartB_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScheduleJ_A1DtlsIM.AppliedPY);
                            sprSchKPartB_Sheet1.Cells[i, 4].Text = Conversions.ToString(ScheduleJ_A1DtlsIM.AmtDepositedBack);
                            sprSchKPartB_Sheet1.Cells[i, 5].Text = Conversions.ToString(ScheduleJ_A1DtlsIM.TotAmtDepositedBack);
                            sprSchKPartB_Sheet1.Cells[i, 6].Value = Conversion.Val(ScheduleJ_A1DtlsIM.FinacialYr);
                            sprSchKPartB_Sheet1.Cells[i, 7].Text = Conversions.ToString(ScheduleJ_A1DtlsIM.ClosingBlc);
                            sprSchKPartB_Sheet1.Cells[i, 8].Text = Conversions.ToString(ScheduleJ_A1DtlsIM.Investment_11_5);
                            sprSchKPartB_Sheet1.Cells[i, 9].Text = Conversions.ToString(ScheduleJ_A1DtlsIM.AmtTxdAssYr22_23);
                            sprSchKPartB_Sheet1.Cells[i, 10].Text = Conversions.ToString(ScheduleJ_A1DtlsIM.Investment_11_5_Other);
                            i += 1;
                        }
                    }
                }


                sprSchKPartB_Change(null, null);



                //////SchjA2


                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A2) && !Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls))
                {
                    i = 0;


                    foreach (ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson ScheduleJ_A2DtlsIM in ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls)
                    {
                        if (i >= sprSchjA2_Sheet1.RowCount - 1)

                            sprSchjA2_Sheet1.RowCount += 1;


                        sprSchjA2_Sheet1.Cells[i, 0].Value = ScheduleJ_A2DtlsIM.OpeningBlc;

                        sprSchjA2_Sheet1.Cells[i, 1].Value = ScheduleJ_A2DtlsIM.LoanBorrow;
                        sprSchjA2_Sheet1.Cells[i, 2].Value = ScheduleJ_A2DtlsIM.AppliedPY;
                        sprSchjA2_Sheet1.Cells[i, 3].Value = ScheduleJ_A2DtlsIM.Repayment;
                        sprSchjA2_Sheet1.Cells[i, 4].Value = Conversion.Val(ScheduleJ_A2DtlsIM.FinacialYr);
                        sprSchjA2_Sheet1.Cells[i, 5].Value = ScheduleJ_A2DtlsIM.TotRepOfLoan;
                        sprSchjA2_Sheet1.Cells[i, 6].Value = ScheduleJ_A2DtlsIM.ClosingBlc;
                        i += 1;
                    }
                }


                sprSchjA2_Change(null, null);


                // ''Schjb 11(5)



                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs11_5) && !Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls))
                {
                    i = 0;
                    foreach (ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson ScheduleJUs11_5DtlsIM in ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls)
                    {
                        if (i >= sprschJB_Sheet1.RowCount - 1)

                            sprschJB_Sheet1.RowCount += 1;



                        sprschJB_Sheet1.Cells[i, 0].Value = ScheduleJUs11_5DtlsIM.InvestementOutOff;
                        sprschJB_Sheet1.Cells[i, 1].Value = ScheduleJUs11_5DtlsIM.ModeOfInvestment;
                        sprschJB_Sheet1.Cells[i, 3].Value = ScheduleJUs11_5DtlsIM.AmtOfInvestment;
                        i += 1;
                    }
                }

                sprschJB_Change(null, null);


                //// 13(3)a

                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs13_3) )
                {
                    if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls))
                    {
                        {
                            i = 0;
                            foreach (ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson ScheduleJUs13_3DtlsIM in ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls)
                            {
                                if (i >= sprSchKPartC_Sheet1.RowCount - 1)

                                    sprSchKPartC_Sheet1.RowCount += 1;

                                sprSchKPartC_Sheet1.Cells[i, 0].Text = ScheduleJUs13_3DtlsIM.NameAndAddress;
                                sprSchKPartC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ScheduleJUs13_3DtlsIM.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
                                sprSchKPartC_Sheet1.Cells[i, 2].Text = Conversions.ToString(ScheduleJUs13_3DtlsIM.NoOfSharesHeld);
                                if (!Information.IsNothing(ScheduleJUs13_3DtlsIM.ClassOfSharesHeld))
                                {
                                    sprSchKPartC_Sheet1.Cells[i, 3].Text = ScheduleJUs13_3DtlsIM.ClassOfSharesHeld;
                                }
                                sprSchKPartC_Sheet1.Cells[i, 4].Value = ScheduleJUs13_3DtlsIM.NominalaValueOfInvestment;
                                sprSchKPartC_Sheet1.Cells[i, 5].Value = ScheduleJUs13_3DtlsIM.IncFromInvestment;
                                sprSchKPartC_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ScheduleJUs13_3DtlsIM.PercentOfCapitalConcern, "Y", false) == 0, "Yes", "No"));
                                i += 1;
                            }
                        }

                    }

                    txtSchKPartC.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares);
                    txtSchKPartC1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment);
                    txtSchKPartC2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment);
                }



                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts))
                {

                    if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls))
                    {
                        i = 0;

                        foreach (ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson ScheduleJOtherInvstmtsDtlsIM in ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls)
                        {

                            if (ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls.Count >= sprSchKPartD_Sheet1.RowCount - 1)

                                sprSchKPartD_Sheet1.RowCount += 1;


                            sprSchKPartD_Sheet1.Cells[i, 0].Text = ScheduleJOtherInvstmtsDtlsIM.NameAndAddress;
                            sprSchKPartD_Sheet1.Cells[i, 1].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ScheduleJOtherInvstmtsDtlsIM.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
                            if (!Information.IsNothing(ScheduleJOtherInvstmtsDtlsIM.ClassOfSharesHeld))
                            {
                                sprSchKPartD_Sheet1.Cells[i, 2].Text = ScheduleJOtherInvstmtsDtlsIM.ClassOfSharesHeld;
                            }

                            sprSchKPartD_Sheet1.Cells[i, 3].Value = ScheduleJOtherInvstmtsDtlsIM.NoOfSharesHeld;
                            sprSchKPartD_Sheet1.Cells[i, 4].Value = ScheduleJOtherInvstmtsDtlsIM.NominalaValueOfInvestment;
                            i += 1;
                        }
                    }


                    txtSchKPartD1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares);
                    txtSchKPartD2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment);
                }



                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution))
                {

                    if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls))
                    {
                        i = 0;

                        foreach (ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson ScheduleJVoluntaryContributionDtlsIM in ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls)
                        {

                            if (ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls.Count >= sprSchKPartE_Sheet1.RowCount - 1)

                                sprSchKPartE_Sheet1.RowCount += 1;


                            sprSchKPartE_Sheet1.Cells[i, 0].Text = ScheduleJVoluntaryContributionDtlsIM.NameAndAddress;
                            sprSchKPartE_Sheet1.Cells[i, 1].Value = ScheduleJVoluntaryContributionDtlsIM.ValueOfContribution;
                            sprSchKPartE_Sheet1.Cells[i, 2].Value = ScheduleJVoluntaryContributionDtlsIM.ValueOfContributionObj;
                            sprSchKPartE_Sheet1.Cells[i, 3].Value = ScheduleJVoluntaryContributionDtlsIM.AmtInvestedUs11;
                            sprSchKPartE_Sheet1.Cells[i, 4].Value = ScheduleJVoluntaryContributionDtlsIM.BalIncUs11;

                            i += 1;
                        }
                    }


                    txtSchKPartE.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution);
                    txtSchKPartE3.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj);
                    txtSchKPartE1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11);
                    txtSchKPartE2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11);
                }



            }





        }

    }
}
