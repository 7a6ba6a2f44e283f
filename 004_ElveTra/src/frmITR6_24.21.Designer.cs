using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        private void ImportSchedule80G_80RA_80GGA(ref ITR6JSon ITR6)
        {
            // ' ''For Schedule 80G
            if (!Information.IsNothing(ITR6.Schedule80G))
            {
                short Count;
                if (!Information.IsNothing(ITR6.Schedule80G.Don100Percent))
                {
                    Count = 0;
                    if (!Information.IsNothing(ITR6.Schedule80G.Don100Percent.DoneeDetail))
                    {
                        foreach (var DoneeDetail in ITR6.Schedule80G.Don100Percent.DoneeDetail)
                        {
                            if (Count >= spr80GA_Sheet1.RowCount - 1)
                                spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1;
                            spr80GA_Sheet1.Cells[Count, 0].Text = DoneeDetail.DoneeName;
                            spr80GA_Sheet1.Cells[Count, 5].Text = DoneeDetail.DoneePAN;
                            spr80GA_Sheet1.Cells[Count, 1].Text = DoneeDetail.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[Count, 2].Text = DoneeDetail.AddressDetail.CityOrTownOrDistrict;
                            spr80GA_Sheet1.Cells[Count, 3].Text = TPITRMod1.DecodeState(DoneeDetail.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[Count, 4].Text = Conversions.ToString(DoneeDetail.AddressDetail.PinCode);
                            spr80GA_Sheet1.Cells[Count, 6].Value = DoneeDetail.DonationAmtCash;
                            spr80GA_Sheet1.Cells[Count, 7].Value = DoneeDetail.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[Count, 8].Value = DoneeDetail.DonationAmt;
                            spr80GA_Sheet1.Cells[Count, 9].Value = DoneeDetail.DonationElgAmt;
                            Count = (short)(Count + 1);
                        }
                    }

                    txtCashDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotElgDon100Percent);
                }

                if (!Information.IsNothing(ITR6.Schedule80G.Don50PercentNoApprReqd))
                {
                    Count = 0;
                    if (!Information.IsNothing(ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail))
                    {
                        foreach (var DoneeDetail3 in ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail)
                        {
                            if (Count >= spr80GB_Sheet1.RowCount - 1)
                            {
                                spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1;
                            }

                            spr80GB_Sheet1.Cells[Count, 0].Text = DoneeDetail3.DoneeName;
                            spr80GB_Sheet1.Cells[Count, 5].Text = DoneeDetail3.DoneePAN;
                            spr80GB_Sheet1.Cells[Count, 1].Text = DoneeDetail3.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[Count, 2].Text = DoneeDetail3.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[Count, 3].Text = TPITRMod1.DecodeState(DoneeDetail3.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[Count, 4].Text = Conversions.ToString(DoneeDetail3.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[Count, 6].Value = DoneeDetail3.DonationAmtCash;
                            spr80GB_Sheet1.Cells[Count, 7].Value = DoneeDetail3.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[Count, 8].Value = DoneeDetail3.DonationAmt;
                            spr80GB_Sheet1.Cells[Count, 9].Value = DoneeDetail3.DonationElgAmt;
                            Count = (short)(Count + 1);
                        }
                    }

                    txtCashDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd);
                }

                if (!Information.IsNothing(ITR6.Schedule80G.Don100PercentApprReqd))
                {
                    Count = 0;
                    if (!Information.IsNothing(ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail))
                    {
                        foreach (var DoneeDetail5 in ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail)
                        {
                            if (Count >= spr80GC_Sheet1.RowCount - 1)
                            {
                                spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1;
                            }

                            spr80GC_Sheet1.Cells[Count, 0].Text = DoneeDetail5.DoneeName;
                            spr80GC_Sheet1.Cells[Count, 5].Text = DoneeDetail5.DoneePAN;
                            spr80GC_Sheet1.Cells[Count, 1].Text = DoneeDetail5.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[Count, 2].Text = DoneeDetail5.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[Count, 3].Text = TPITRMod1.DecodeState(DoneeDetail5.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[Count, 4].Text = Conversions.ToString(DoneeDetail5.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[Count, 6].Value = DoneeDetail5.DonationAmtCash;
                            spr80GC_Sheet1.Cells[Count, 7].Value = DoneeDetail5.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[Count, 8].Value = DoneeDetail5.DonationAmt;
                            spr80GC_Sheet1.Cells[Count, 9].Value = DoneeDetail5.DonationElgAmt;
                            Count = (short)(Count + 1);
                        }
                    }

                    txtCashDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100Percent);
                    txtELgAmtDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent);
                }

                if (!Information.IsNothing(ITR6.Schedule80G.Don50PercentApprReqd))
                {
                    Count = 0;
                    if (!Information.IsNothing(ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail))
                    {
                        foreach (var DoneeDetail7 in ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail)
                        {
                            if (Count >= spr80GD_Sheet1.RowCount - 1)
                            {
                                spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1;
                            }

                            spr80GD_Sheet1.Cells[Count, 0].Text = DoneeDetail7.DoneeName;
                            spr80GD_Sheet1.Cells[Count, 5].Text = DoneeDetail7.DoneePAN;
                            spr80GD_Sheet1.Cells[Count, 6].Text = DoneeDetail7.ArnNbr;
                            spr80GD_Sheet1.Cells[Count, 1].Text = DoneeDetail7.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[Count, 2].Text = DoneeDetail7.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[Count, 3].Text = TPITRMod1.DecodeState(DoneeDetail7.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[Count, 4].Text = Conversions.ToString(DoneeDetail7.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[Count, 7].Value = DoneeDetail7.DonationAmtCash;
                            spr80GD_Sheet1.Cells[Count, 8].Value = DoneeDetail7.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[Count, 9].Value = DoneeDetail7.DonationAmt;
                            spr80GD_Sheet1.Cells[Count, 10].Value = DoneeDetail7.DonationElgAmt;
                            Count = (short)(Count + 1);
                        }
                    }

                    txtCashDonationd.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd);
                }

                txtTotalCashDonat80G.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(ITR6.Schedule80G.TotalEligibleDonationsUs80G);
            }

            i = 0;

            if (!Information.IsNothing(ITR6.Schedule80RA))
            {
                if (!Information.IsNothing(ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev))
                {
                    foreach (var DonationDtlsSciRsrchRuralDev in ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev)
                    {
                        if (i >= spr80RA_Sheet1.RowCount - 1)
                        {
                            spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1;
                        }

                        spr80RA_Sheet1.Cells[i, 0].Text = DonationDtlsSciRsrchRuralDev.NameOfDonee;
                        spr80RA_Sheet1.Cells[i, 1].Text = DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail;
                        spr80RA_Sheet1.Cells[i, 2].Text = DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict;
                        spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode);
                        spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode);
                        spr80RA_Sheet1.Cells[i, 5].Text = DonationDtlsSciRsrchRuralDev.DoneePAN;
                        spr80RA_Sheet1.Cells[i, 6].Value = Conversion.Val(DonationDtlsSciRsrchRuralDev.DonationAmtCash);
                        spr80RA_Sheet1.Cells[i, 7].Value = Conversion.Val(DonationDtlsSciRsrchRuralDev.DonationAmtOtherMode);
                        spr80RA_Sheet1.Cells[i, 8].Value = Conversion.Val(DonationDtlsSciRsrchRuralDev.DonationAmt);
                        spr80RA_Sheet1.Cells[i, 9].Value = Conversion.Val(DonationDtlsSciRsrchRuralDev.EligibleDonationAmt);
                        checked { i++; }
                    }
                }

                txt80RACash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationAmtCash80GGA));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationAmtOtherMode80GGA));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationsUs80GGA));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalEligibleDonationAmt80GGA));
                j = 0;
                if (!Information.IsNothing(ITR6.Schedule80GGA) && !Information.IsNothing(ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev))
                {
                    foreach (var Schedule80GGADonationDtlsSciRsrchRuralDev in ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                    {
                        if (j >= spr80GGA_Sheet1.RowCount - 1)
                        {
                            spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1;
                        }

                        spr80GGA_Sheet1.Cells[j, 0].Value = Schedule80GGADonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed;
                        spr80GGA_Sheet1.Cells[j, 1].Text = Schedule80GGADonationDtlsSciRsrchRuralDev.NameOfDonee;
                        spr80GGA_Sheet1.Cells[j, 2].Text = Schedule80GGADonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail;
                        spr80GGA_Sheet1.Cells[j, 3].Text = Schedule80GGADonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict;
                        spr80GGA_Sheet1.Cells[j, 4].Text = TPITRMod1.DecodeState(Schedule80GGADonationDtlsSciRsrchRuralDev.AddressDetail.StateCode);
                        spr80GGA_Sheet1.Cells[j, 5].Text = Conversions.ToString(Schedule80GGADonationDtlsSciRsrchRuralDev.AddressDetail.PinCode);
                        spr80GGA_Sheet1.Cells[j, 6].Text = Schedule80GGADonationDtlsSciRsrchRuralDev.DoneePAN;
                        spr80GGA_Sheet1.Cells[j, 7].Text = Conversions.ToString(Schedule80GGADonationDtlsSciRsrchRuralDev.DonationAmtCash);
                        spr80GGA_Sheet1.Cells[j, 8].Text = Conversions.ToString(Schedule80GGADonationDtlsSciRsrchRuralDev.DonationAmtOtherMode);
                        spr80GGA_Sheet1.Cells[j, 9].Text = Conversions.ToString(Schedule80GGADonationDtlsSciRsrchRuralDev.DonationAmt);
                        spr80GGA_Sheet1.Cells[j, 10].Text = Conversions.ToString(Schedule80GGADonationDtlsSciRsrchRuralDev.EligibleDonationAmt);
                        checked { j++; }
                    }
                }
            }

            spr80GA_Change(null, null);
            spr80GB_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
            spr80GGA_Change(null, null);
            spr80RA_Change(null, null);
        } // ImportSchedule80G_80RA_80GGA

        private void ImportScheduleMAT(ref ITR6JSon ITR6)
        {
            // ' ''For Schedule MAT
            if (Operators.CompareString(ITR6.ScheduleMAT.PLAcntPrepSchedVICompAct, "1", false) == 0)
            {
                cboPLAcntPrepSchedVICompAct.Text = "Yes";
            }
            else
            {
                cboPLAcntPrepSchedVICompAct.Text = "No";
            }

            if (Operators.CompareString(ITR6.ScheduleMAT.PLAcctFlg, "1", false) == 0)
            {
                cboPLAcctFlg.Text = "Yes";
            }
            else
            {
                cboPLAcctFlg.Text = "No";
            }

            if (Operators.CompareString(ITR6.ScheduleMAT.PLAcntPrepAsperAGM, "1", false) == 0)
            {
                cboPLAcntPrepAsperAGM.Text = "Yes";
            }
            else
            {
                cboPLAcntPrepAsperAGM.Text = "No";
            }

            // ' ''MAT - main form
            sprMAT_Sheet1.Cells[0, 4].Value = Conversion.Val(ITR6.ScheduleMAT.ProfAfterTaxPLAcnt);
            sprMAT_Sheet1.Cells[2, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ITPaidInclDefTax);
            sprMAT_Sheet1.Cells[3, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ResvrNo33AC);
            sprMAT_Sheet1.Cells[4, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ProvUncertainLiab);
            sprMAT_Sheet1.Cells[5, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ProvLossOfSubsComp);
            sprMAT_Sheet1.Cells[6, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.DividendPaidOrProposed);
            sprMAT_Sheet1.Cells[7, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ExpendExempIncUs10s);
            sprMAT_Sheet1.Cells[8, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ExpAopBoi);
            sprMAT_Sheet1.Cells[9, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ExpClauseFb);
            sprMAT_Sheet1.Cells[10, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.NotLossClauseFc);
            sprMAT_Sheet1.Cells[11, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.NotLossUs115bbf);
            sprMAT_Sheet1.Cells[12, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.DepreciatAttribToRevalAsset);
            sprMAT_Sheet1.Cells[13, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.GainClauseK);
            sprMAT_Sheet1.Cells[14, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.Others);
            sprMAT_Sheet1.Cells[15, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.TotAdditions);
            sprMAT_Sheet1.Cells[17, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.AmtWithdrawFromResvrIfCredPL);
            sprMAT_Sheet1.Cells[18, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.IncExempIncUs10s);
            sprMAT_Sheet1.Cells[19, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.AmtWithdrawFromResvrIfCredPLNoAttrib);
            sprMAT_Sheet1.Cells[20, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.ShareIncAopBoi);
            sprMAT_Sheet1.Cells[21, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.IncClauseiid);
            sprMAT_Sheet1.Cells[22, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.NotGainClauseiie);
            sprMAT_Sheet1.Cells[23, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.LossTrnsClauseiif);
            sprMAT_Sheet1.Cells[24, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.LossTrnsClauseiig);
            sprMAT_Sheet1.Cells[25, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.UnAbsorbedDepreciat);
            sprMAT_Sheet1.Cells[26, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.ProSickIndustryOrExcedAccumLos);
            sprMAT_Sheet1.Cells[27, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.Others);
            sprMAT_Sheet1.Cells[28, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.TotDeducts);
            sprMAT_Sheet1.Cells[29, 4].Value = Conversion.Val(ITR6.ScheduleMAT.BookProfUs115JB);
            if (Operators.CompareString(ITR6.ScheduleMAT.FinancialStamentFlag, "Y", false) == 0)
            {
                sprMAT_Sheet1.Cells[30, 4].Value = "Yes";
            }
            else
            {
                sprMAT_Sheet1.Cells[30, 4].Value = "No";
            }

            if (!Information.IsNothing(ITR6.ScheduleMAT.AdditionsProfUs115JB))
            {
                sprMAT_Sheet1.Cells[32, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.AmountsCredited);
                sprMAT_Sheet1.Cells[33, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.AmountsDebited);
                sprMAT_Sheet1.Cells[34, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.OneFifthTransitionAmt);
                sprMAT_Sheet1.Cells[35, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.OthersInclResidualAdjust);
                sprMAT_Sheet1.Cells[36, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.TotalAdditions);
            }

            if (!Information.IsNothing(ITR6.ScheduleMAT.DeductionsProfUs115JB))
            {
                sprMAT_Sheet1.Cells[38, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.AmountsCredited);
                sprMAT_Sheet1.Cells[39, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.AmountsDebited);
                sprMAT_Sheet1.Cells[40, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.OneFifthTransitionAmt);
                sprMAT_Sheet1.Cells[41, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.OthersInclResidualAdjust);
                sprMAT_Sheet1.Cells[42, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.TotalAdditions);
            }

            sprMAT_Sheet1.Cells[43, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JB);
            sprMAT_Sheet1.Cells[44, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JBIFSC);
            sprMAT_Sheet1.Cells[45, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JBOther);
            sprMAT_Sheet1.Cells[46, 4].Value = Conversion.Val(ITR6.ScheduleMAT.TaxPayableUs115JB);
        } // ImportScheduleMAT
    }
}
