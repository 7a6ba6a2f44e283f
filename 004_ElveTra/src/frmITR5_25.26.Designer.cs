using System.Collections;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private void ImportScheduleCG(ref ITR5Json ITR5)
        {
            short i;
            IEnumerator cgEnumerator;
            IEnumerator cgEnumerator1;
            IEnumerator cgEnumerator2;
            IEnumerator cgEnumerator3;

            ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54DJson des54D = default;
            ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54ECJson des54Ec = default;
            ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54GJson des54G = default;
            ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54GAJson des54Ga = default;

            if ((ITR5.ScheduleCG.DeducClaimInfo != null))
            {
                i = Conversions.ToShort("0");
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D != null)
                {
                {
                    cgEnumerator = ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.GetEnumerator();
                    while (cgEnumerator.MoveNext())
                    {
                        des54D = (ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54DJson)cgEnumerator.Current;
                        if (i >= sprCGDeduction54D_Sheet1.RowCount - 1)
                            sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1;
                        if (Information.IsNothing(des54D.DateofAcquisition) == false)
                            sprCGDeduction54D_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(des54D.DateofAcquisition), "dd/MM/yyyy");
                        sprCGDeduction54D_Sheet1.Cells[i, 1].Text = Conversions.ToString(des54D.CostofNewLandBuilding);

                        if (Information.IsNothing(des54D.DateofPurchase) == false)
                            sprCGDeduction54D_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(des54D.DateofPurchase), "dd/MM/yyyy");
                        sprCGDeduction54D_Sheet1.Cells[i, 3].Text = Conversions.ToString(des54D.AmtDeposited);
                        sprCGDeduction54D_Sheet1.Cells[i, 4].Text = Conversions.ToString(des54D.AmtDeducted);
                        if (Information.IsDate(des54D.DepositDate))
                            sprCGDeduction54D_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(des54D.DepositDate), "dd/MM/yyyy");
                        sprCGDeduction54D_Sheet1.Cells[i, 6].Text = des54D.AccountNo;
                        sprCGDeduction54D_Sheet1.Cells[i, 7].Text = des54D.IFSC;

                        i = (short)(i + 1);
                    }
                }
                }
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC != null)
                {
                    i = Conversions.ToShort("0");
                    cgEnumerator1 = ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.GetEnumerator();
                    while (cgEnumerator1.MoveNext())
                    {
                        des54Ec = (ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54ECJson)cgEnumerator1.Current;
                        if (i >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                            sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
                        if (Information.IsNothing(des54Ec.DateofTransfer) == false)
                            sprCGDeduction54EC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(des54Ec.DateofTransfer), "dd/MM/yyyy");
                        sprCGDeduction54EC_Sheet1.Cells[i, 1].Text = Conversions.ToString(des54Ec.AmtInvested);

                        if (Information.IsNothing(des54Ec.DateofInvestment) == false)
                            sprCGDeduction54EC_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(des54Ec.DateofInvestment), "dd/MM/yyyy");
                        sprCGDeduction54EC_Sheet1.Cells[i, 3].Text = Conversions.ToString(des54Ec.AmtDeducted);

                        i = (short)(i + 1);
                    }
                }
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G != null)
                {
                    i = Conversions.ToShort("0");
                    cgEnumerator2 = ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.GetEnumerator();
                    while (cgEnumerator2.MoveNext())
                    {
                        des54G = (ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54GJson)cgEnumerator2.Current;
                        if (i >= sprCGDeduction54G_Sheet1.RowCount - 1)
                            sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1;
                        if (Information.IsNothing(des54G.DateofTransfer) == false)
                            sprCGDeduction54G_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(des54G.DateofTransfer), "dd/MM/yyyy");
                        sprCGDeduction54G_Sheet1.Cells[i, 1].Text = Conversions.ToString(des54G.CostofNewAsset);

                        if (Information.IsNothing(des54G.DateofPurchase) == false)
                            sprCGDeduction54G_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(des54G.DateofPurchase), "dd/MM/yyyy");
                        sprCGDeduction54G_Sheet1.Cells[i, 3].Text = Conversions.ToString(des54G.AmtDeposited);
                        sprCGDeduction54G_Sheet1.Cells[i, 4].Text = Conversions.ToString(des54G.AmtDeducted);
                        if (Information.IsDate(des54G.DepositDate))
                            sprCGDeduction54G_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(des54G.DepositDate), "dd/MM/yyyy");
                        sprCGDeduction54G_Sheet1.Cells[i, 6].Text = des54G.AccountNo;
                        sprCGDeduction54G_Sheet1.Cells[i, 7].Text = des54G.IFSC;

                        i = (short)(i + 1);
                    }
                }
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA != null)
                {
                    i = Conversions.ToShort("0");
                    cgEnumerator3 = ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA.GetEnumerator();
                    while (cgEnumerator3.MoveNext())
                    {
                        des54Ga = (ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs54GAJson)cgEnumerator3.Current;
                        if (i >= sprCGDeduction54GA_Sheet1.RowCount - 1)
                            sprCGDeduction54GA_Sheet1.RowCount = sprCGDeduction54GA_Sheet1.RowCount + 1;
                        if (Information.IsNothing(des54Ga.DateofTransfer) == false)
                            sprCGDeduction54GA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(des54Ga.DateofTransfer), "dd/MM/yyyy");
                        sprCGDeduction54GA_Sheet1.Cells[i, 1].Text = Conversions.ToString(des54Ga.CostofNewAsset);

                        if (Information.IsNothing(des54Ga.DateofPurchase) == false)
                            sprCGDeduction54GA_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(des54Ga.DateofPurchase), "dd/MM/yyyy");
                        sprCGDeduction54GA_Sheet1.Cells[i, 3].Text = Conversions.ToString(des54Ga.AmtDeposited);
                        sprCGDeduction54GA_Sheet1.Cells[i, 4].Text = Conversions.ToString(des54Ga.AmtDeducted);
                        if (Information.IsDate(des54Ga.DepositDate))
                            sprCGDeduction54GA_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(des54Ga.DepositDate), "dd/MM/yyyy");
                        sprCGDeduction54GA_Sheet1.Cells[i, 6].Text = des54Ga.AccountNo;
                        sprCGDeduction54GA_Sheet1.Cells[i, 7].Text = des54Ga.IFSC;

                        i = (short)(i + 1);
                    }
                }
                txtTotalDeductClaim.Text = Conversions.ToString(ITR5.ScheduleCG.DeducClaimInfo.TotDeductClaim);
            }

            if ((ITR5.ScheduleCG.CurrYrLosses != null))
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);

                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[4, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[10, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[10, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[10, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);

                sprCGSetOffLOsses_Sheet1.Cells[11, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[11, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[11, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
            }
            if ((ITR5.ScheduleCG.AccruOrRecOfCG != null))
            {
                sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);

                if ((ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate != null))
                {
                    sprSetOffCY_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                if ((ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per != null))
                {
                    sprSetOffCY_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }
            sprCGDeduction54EC_Change(null, null);
            sprCGDeduction54G_Change(null, null);
            sprCGDeduction54GA_Change(null, null);
            sprCGDeduction54D_Change(null, null);
        }
    }
}
