using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_25
	{
		private void ImportScheduleCG(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {

            // *********** New Schdule CG
            if (!(ITR6.ScheduleCG == null))
            {
                txtTotalCG.Text = Convert.ToString(Conversion.Val(ITR6.ScheduleCG.IncChargeableHeadCapGain));
                if (!(ITR6.ScheduleCG.DeducClaimInfo == null))
                {
                    if (!(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D == null))
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson objDeducClm in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                        {
                            if (i >= (sprCGDeduction54D_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54D_Sheet1.RowCount += 1;
                            }

                            if (!(objDeducClm.DateofAcquisition == null))
                                sprCGDeduction54D_Sheet1.Cells[i, 0].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DateofAcquisition), "dd/MM/yyyy");
                            sprCGDeduction54D_Sheet1.Cells[i, 1].Text = Convert.ToString(objDeducClm.CostofNewLandBuilding);
                            if (!(objDeducClm.DateofPurchase == null))
                                sprCGDeduction54D_Sheet1.Cells[i, 2].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54D_Sheet1.Cells[i, 3].Text = Convert.ToString(objDeducClm.AmtDeposited);
                            sprCGDeduction54D_Sheet1.Cells[i, 4].Text = Convert.ToString(objDeducClm.AmtDeducted);
                            if (!(objDeducClm.DepositDate == null))
                                sprCGDeduction54D_Sheet1.Cells[i, 5].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54D_Sheet1.Cells[i, 6].Text = (objDeducClm.AccountNo);
                            sprCGDeduction54D_Sheet1.Cells[i, 7].Text = (objDeducClm.IFSC);
                            i += 1;
                        }
                    }

                    if (!(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC == null))
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson objDeducClm in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                        {
                            if (i >= (sprCGDeduction54EC_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54EC_Sheet1.RowCount += 1;
                            }

                            if (!(objDeducClm.DateofTransfer == null))
                                sprCGDeduction54EC_Sheet1.Cells[i, 0].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54EC_Sheet1.Cells[i, 1].Text = Convert.ToString(objDeducClm.AmtInvested);
                            if (!(objDeducClm.DateofInvestment == null))
                                sprCGDeduction54EC_Sheet1.Cells[i, 2].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DateofInvestment), "dd/MM/yyyy"); ;
                            sprCGDeduction54EC_Sheet1.Cells[i, 3].Text = Convert.ToString(objDeducClm.AmtDeducted);
                            i += 1;
                        }
                    }

                    if (!(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G == null))
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson objDeducClm in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                        {
                            if (i <= (sprCGDeduction54G_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54G_Sheet1.RowCount += 1;
                            }

                            if (!(objDeducClm.DateofTransfer == null))
                                sprCGDeduction54G_Sheet1.Cells[i, 0].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54G_Sheet1.Cells[i, 1].Text = Convert.ToString(objDeducClm.CostofNewAsset);
                            if (!(objDeducClm.DateofPurchase == null))
                                sprCGDeduction54G_Sheet1.Cells[i, 2].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54G_Sheet1.Cells[i, 3].Text = Convert.ToString(objDeducClm.AmtDeposited);
                            sprCGDeduction54G_Sheet1.Cells[i, 4].Text = Convert.ToString(objDeducClm.AmtDeducted);
                            if (!(objDeducClm.DepositDate == null))
                                sprCGDeduction54G_Sheet1.Cells[i, 5].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54G_Sheet1.Cells[i, 6].Text = (objDeducClm.AccountNo);
                            sprCGDeduction54G_Sheet1.Cells[i, 7].Text = (objDeducClm.IFSC);
                            i += 1;
                        }
                    }

                    if (!(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA == null))
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson objDeducClm in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                        {
                            if (i <= (sprCGDeduction54GA_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54GA_Sheet1.RowCount += 1;
                            }

                            if (!(objDeducClm.DateofTransfer == null))
                                sprCGDeduction54GA_Sheet1.Cells[i, 0].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54GA_Sheet1.Cells[i, 1].Text = Convert.ToString(objDeducClm.CostofNewAsset);
                            if (!(objDeducClm.DateofPurchase == null))
                                sprCGDeduction54GA_Sheet1.Cells[i, 2].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54GA_Sheet1.Cells[i, 3].Text = Convert.ToString(objDeducClm.AmtDeposited);
                            sprCGDeduction54GA_Sheet1.Cells[i, 4].Text = Convert.ToString(objDeducClm.AmtDeducted);
                            if (!(objDeducClm.DepositDate == null))
                                sprCGDeduction54GA_Sheet1.Cells[i, 5].Text = Strings.Format(Convert.ToDateTime(objDeducClm.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54GA_Sheet1.Cells[i, 6].Text = (objDeducClm.AccountNo);
                            sprCGDeduction54GA_Sheet1.Cells[i, 7].Text = (objDeducClm.IFSC);
                            i += 1;
                        }
                    }

                    txtTotalDeductClaim.Text = Convert.ToString(ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim);
                }

                BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleCGJSon.CurrYrLosses objChgGain;
                if (!(ITR6.ScheduleCG.CurrYrLosses == null))
                {
                    objChgGain = ITR6.ScheduleCG.CurrYrLosses;
                    //Set Off Losses
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Convert.ToString(objChgGain.InLossSetOff.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Convert.ToString(objChgGain.InLossSetOff.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Convert.ToString(objChgGain.InLossSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Convert.ToString(objChgGain.InLossSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Convert.ToString(objChgGain.InLossSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Convert.ToString(objChgGain.InLossSetOff.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Convert.ToString(objChgGain.InLossSetOff.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Convert.ToString(objChgGain.InLossSetOff.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = Convert.ToString(objChgGain.InLossSetOff.LtclSetOffDTAARate);

                    //STCG @15%
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Convert.ToString(objChgGain.InStcg15Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Convert.ToString(objChgGain.InStcg15Per.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Convert.ToString(objChgGain.InStcg15Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Convert.ToString(objChgGain.InStcg15Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Text = Convert.ToString(objChgGain.InStcg15Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 12].Text = Convert.ToString(objChgGain.InStcg15Per.CurrYrCapGain);
                    //STCG @20%
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Convert.ToString(objChgGain.InStcg20Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Convert.ToString(objChgGain.InStcg20Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Convert.ToString(objChgGain.InStcg20Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Convert.ToString(objChgGain.InStcg20Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Text = Convert.ToString(objChgGain.InStcg20Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 12].Text = Convert.ToString(objChgGain.InStcg20Per.CurrYrCapGain);
                    //STCG @30
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Convert.ToString(objChgGain.InStcg30Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Convert.ToString(objChgGain.InStcg30Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Convert.ToString(objChgGain.InStcg30Per.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Convert.ToString(objChgGain.InStcg30Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Text = Convert.ToString(objChgGain.InStcg30Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 12].Text = Convert.ToString(objChgGain.InStcg30Per.CurrYrCapGain);
                    //STCG @ Applicable Slab rates
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Convert.ToString(objChgGain.InStcgAppRate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Convert.ToString(objChgGain.InStcgAppRate.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Convert.ToString(objChgGain.InStcgAppRate.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Convert.ToString(objChgGain.InStcgAppRate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Text = Convert.ToString(objChgGain.InStcgAppRate.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 12].Text = Convert.ToString(objChgGain.InStcgAppRate.CurrYrCapGain);

                    //STCG @ Special Rates
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Convert.ToString(objChgGain.InStcgDTAARate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Convert.ToString(objChgGain.InStcgDTAARate.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Convert.ToString(objChgGain.InStcgDTAARate.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Convert.ToString(objChgGain.InStcgDTAARate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Convert.ToString(objChgGain.InStcgDTAARate.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 12].Text = Convert.ToString(objChgGain.InStcgDTAARate.CurrYrCapGain);
                    //LTCG @10%

                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Convert.ToString(objChgGain.InLtcg10Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Convert.ToString(objChgGain.InLtcg10Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Convert.ToString(objChgGain.InLtcg10Per.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Convert.ToString(objChgGain.InLtcg10Per.StclSetoff30Per);

                    sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Convert.ToString(objChgGain.InLtcg10Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Convert.ToString(objChgGain.InLtcg10Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Convert.ToString(objChgGain.InLtcg10Per.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Convert.ToString(objChgGain.InLtcg10Per.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 11].Text = Convert.ToString(objChgGain.InLtcg10Per.LtclSetOffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 12].Text = Convert.ToString(objChgGain.InLtcg10Per.CurrYrCapGain);
                    //Ltcg @ 12.5
                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Convert.ToString(objChgGain.InLtcg12_5Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Convert.ToString(objChgGain.InLtcg12_5Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Convert.ToString(objChgGain.InLtcg12_5Per.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Convert.ToString(objChgGain.InLtcg12_5Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Convert.ToString(objChgGain.InLtcg12_5Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Convert.ToString(objChgGain.InLtcg12_5Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Convert.ToString(objChgGain.InLtcg12_5Per.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Convert.ToString(objChgGain.InLtcg12_5Per.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 11].Text = Convert.ToString(objChgGain.InLtcg12_5Per.LtclSetOffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 12].Text = Convert.ToString(objChgGain.InLtcg12_5Per.CurrYrCapGain);
                    //LTCG @20%

                    sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Convert.ToString(objChgGain.InLtcg20Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Convert.ToString(objChgGain.InLtcg20Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Convert.ToString(objChgGain.InLtcg20Per.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Convert.ToString(objChgGain.InLtcg20Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Convert.ToString(objChgGain.InLtcg20Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Convert.ToString(objChgGain.InLtcg20Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Convert.ToString(objChgGain.InLtcg20Per.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Convert.ToString(objChgGain.InLtcg20Per.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 11].Text = Convert.ToString(objChgGain.InLtcg20Per.LtclSetOffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 12].Text = Convert.ToString(objChgGain.InLtcg20Per.CurrYrCapGain);

                    //LTCG are taxable at Special Rates
                    sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = Convert.ToString(objChgGain.InLtcgDTAARate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Convert.ToString(objChgGain.InLtcgDTAARate.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Convert.ToString(objChgGain.InLtcgDTAARate.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Convert.ToString(objChgGain.InLtcgDTAARate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Convert.ToString(objChgGain.InLtcgDTAARate.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Convert.ToString(objChgGain.InLtcgDTAARate.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Convert.ToString(objChgGain.InLtcgDTAARate.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Convert.ToString(objChgGain.InLtcgDTAARate.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 10].Text = Convert.ToString(objChgGain.InLtcgDTAARate.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 12].Text = Convert.ToString(objChgGain.InLtcgDTAARate.CurrYrCapGain);
                    //Totals
                    sprCGSetOffLOsses_Sheet1.Cells[10, 3].Text = Convert.ToString(objChgGain.TotLossSetOff.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 4].Text = Convert.ToString(objChgGain.TotLossSetOff.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 5].Text = Convert.ToString(objChgGain.TotLossSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 6].Text = Convert.ToString(objChgGain.TotLossSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 7].Text = Convert.ToString(objChgGain.TotLossSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 8].Text = Convert.ToString(objChgGain.TotLossSetOff.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 9].Text = Convert.ToString(objChgGain.TotLossSetOff.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 10].Text = Convert.ToString(objChgGain.TotLossSetOff.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[10, 11].Text = Convert.ToString(objChgGain.TotLossSetOff.LtclSetOffDTAARate);

                    sprCGSetOffLOsses_Sheet1.Cells[11, 3].Text = Convert.ToString(objChgGain.LossRemainSetOff.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 4].Text = Convert.ToString(objChgGain.LossRemainSetOff.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 5].Text = Convert.ToString(objChgGain.LossRemainSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 6].Text = Convert.ToString(objChgGain.LossRemainSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 7].Text = Convert.ToString(objChgGain.LossRemainSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 8].Text = Convert.ToString(objChgGain.LossRemainSetOff.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 9].Text = Convert.ToString(objChgGain.LossRemainSetOff.LtclSetOff12_5Per);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 10].Text = Convert.ToString(objChgGain.LossRemainSetOff.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[11, 11].Text = Convert.ToString(objChgGain.LossRemainSetOff.LtclSetOffDTAARate);
                }

                if (!(ITR6.ScheduleCG.AccruOrRecOfCG == null))
                {
                    sprSetOffCY_Sheet1.Cells[0, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[0, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[0, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[0, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[0, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[1, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[1, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[1, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[1, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[1, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[2, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[2, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[2, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[2, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[2, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[3, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[3, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[3, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[3, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[3, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[4, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[4, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[4, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[4, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[4, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[5, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[5, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[5, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[5, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[5, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[7, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[7, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[7, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[7, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[7, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);

                    if (!(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate == null))
                    {
                        sprSetOffCY_Sheet1.Cells[8, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[8, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                        sprSetOffCY_Sheet1.Cells[8, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[8, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[8, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                    }

                    //Cells 30% vda
                    if (!(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per == null))
                    {
                        sprSetOffCY_Sheet1.Cells[9, 1].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[9, 2].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
                        sprSetOffCY_Sheet1.Cells[9, 3].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[9, 4].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[9, 5].Text = Convert.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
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
