using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6_26
    {
        private void ImportScheduleCG(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!(ITR6.ScheduleCG is null))
            {
                txtTotalCG.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.IncChargeableHeadCapGain));
                if (!(ITR6.ScheduleCG.DeducClaimInfo is null))
                {
                    if (!(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D is null))
                    {
                        i = 0;
                        foreach (var deduction in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                        {
                            if (i >= sprCGDeduction54D_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1;
                            }

                            if (!(deduction.DateofAcquisition is null))
                            {
                                sprCGDeduction54D_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(deduction.DateofAcquisition), "dd/MM/yyyy");
                            }

                            sprCGDeduction54D_Sheet1.Cells[i, 1].Text = Conversions.ToString(deduction.CostofNewLandBuilding);
                            if (!(deduction.DateofPurchase is null))
                            {
                                sprCGDeduction54D_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(deduction.DateofPurchase), "dd/MM/yyyy");
                            }

                            sprCGDeduction54D_Sheet1.Cells[i, 3].Text = Conversions.ToString(deduction.AmtDeposited);
                            sprCGDeduction54D_Sheet1.Cells[i, 4].Text = Conversions.ToString(deduction.AmtDeducted);
                            if (!(deduction.DepositDate is null))
                            {
                                sprCGDeduction54D_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(deduction.DepositDate), "dd/MM/yyyy");
                            }

                            sprCGDeduction54D_Sheet1.Cells[i, 6].Text = deduction.AccountNo;
                            sprCGDeduction54D_Sheet1.Cells[i, 7].Text = deduction.IFSC;
                            i += 1;
                        }
                    }

                    if (!(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC is null))
                    {
                        i = 0;
                        foreach (var deduction in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                        {
                            if (i >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                            {
                                var sheet54EC = sprCGDeduction54EC_Sheet1;
                                sheet54EC.RowCount = sheet54EC.RowCount + 1;
                            }

                            if (!(deduction.DateofTransfer is null))
                            {
                                sprCGDeduction54EC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(deduction.DateofTransfer), "dd/MM/yyyy");
                            }

                            sprCGDeduction54EC_Sheet1.Cells[i, 1].Text = Conversions.ToString(deduction.AmtInvested);
                            if (!(deduction.DateofInvestment is null))
                            {
                                sprCGDeduction54EC_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(deduction.DateofInvestment), "dd/MM/yyyy");
                            }

                            sprCGDeduction54EC_Sheet1.Cells[i, 3].Text = Conversions.ToString(deduction.AmtDeducted);
                            i += 1;
                        }
                    }

                    if (!(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G is null))
                    {
                        i = 0;
                        foreach (var deduction in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                        {
                            if (i >= sprCGDeduction54G_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1;
                            }

                            if (!(deduction.DateofTransfer is null))
                            {
                                sprCGDeduction54G_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(deduction.DateofTransfer), "dd/MM/yyyy");
                            }

                            sprCGDeduction54G_Sheet1.Cells[i, 1].Text = Conversions.ToString(deduction.CostofNewAsset);
                            if (!(deduction.DateofPurchase is null))
                            {
                                sprCGDeduction54G_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(deduction.DateofPurchase), "dd/MM/yyyy");
                            }

                            sprCGDeduction54G_Sheet1.Cells[i, 3].Text = Conversions.ToString(deduction.AmtDeposited);
                            sprCGDeduction54G_Sheet1.Cells[i, 4].Text = Conversions.ToString(deduction.AmtDeducted);
                            if (!(deduction.DepositDate is null))
                            {
                                sprCGDeduction54G_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(deduction.DepositDate), "dd/MM/yyyy");
                            }

                            sprCGDeduction54G_Sheet1.Cells[i, 6].Text = deduction.AccountNo;
                            sprCGDeduction54G_Sheet1.Cells[i, 7].Text = deduction.IFSC;
                            i += 1;
                        }
                    }

                    if (!(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA is null))
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson deduction in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                        {
                            if (i >= sprCGDeduction54GA_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54GA_Sheet1.RowCount = sprCGDeduction54GA_Sheet1.RowCount + 1;
                            }

                            if (!(deduction.DateofTransfer is null))
                            {
                                sprCGDeduction54GA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(deduction.DateofTransfer), "dd/MM/yyyy");
                            }

                            sprCGDeduction54GA_Sheet1.Cells[i, 1].Text = Conversions.ToString(deduction.CostofNewAsset);
                            if (!(deduction.DateofPurchase is null))
                            {
                                sprCGDeduction54GA_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(deduction.DateofPurchase), "dd/MM/yyyy");
                            }

                            sprCGDeduction54GA_Sheet1.Cells[i, 3].Text = Conversions.ToString(deduction.AmtDeposited);
                            sprCGDeduction54GA_Sheet1.Cells[i, 4].Text = Conversions.ToString(deduction.AmtDeducted);
                            if (!(deduction.DepositDate is null))
                            {
                                sprCGDeduction54GA_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(deduction.DepositDate), "dd/MM/yyyy");
                            }

                            sprCGDeduction54GA_Sheet1.Cells[i, 6].Text = deduction.AccountNo;
                            sprCGDeduction54GA_Sheet1.Cells[i, 7].Text = deduction.IFSC;
                            i += 1;
                        }
                    }

                    txtTotalDeductClaim.Text = Conversions.ToString(ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim);
                }

                if (!(ITR6.ScheduleCG.CurrYrLosses is null))
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
                }

                if (!(ITR6.ScheduleCG.AccruOrRecOfCG is null))
                {
                    sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);
                    sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                    sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                    sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);
                    if (!(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate is null))
                    {
                        sprSetOffCY_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                        sprSetOffCY_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                    }

                    if (!(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per is null))
                    {
                        sprSetOffCY_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
                        sprSetOffCY_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                    }
                }
            }

            sprCGDeduction54EC_Change(null, null);
            sprCGDeduction54G_Change(null, null);
            sprCGDeduction54GA_Change(null, null);
            sprCGDeduction54D_Change(null, null);
        }
    }
}
