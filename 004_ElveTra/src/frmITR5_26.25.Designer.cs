using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR5_26MainJson.ITRJson;
using ElvaTec;

namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
        private void ImportScheduleCG(ref ITR5Json ITR5)
        {
            if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo))
            {
                short Row = 0;
                if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D))
                {
                    foreach (var DeducClaimDtlsUs54D in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                    {
                        if (Row >= checked(sprCGDeduction54D_Sheet1.RowCount - 1))
                        {
                            object switchValue = checked(sprCGDeduction54D_Sheet1.RowCount + 1);
                            sprCGDeduction54D_Sheet1.RowCount = Conversions.ToInteger(switchValue);
                        }

                        if (!Information.IsNothing(DeducClaimDtlsUs54D.DateofAcquisition))
                            sprCGDeduction54D_Sheet1.Cells[Row, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54D.DateofAcquisition), "dd/MM/yyyy");
                        sprCGDeduction54D_Sheet1.Cells[Row, 1].Text = Conversions.ToString(DeducClaimDtlsUs54D.CostofNewLandBuilding);
                        if (!Information.IsNothing(DeducClaimDtlsUs54D.DateofPurchase))
                            sprCGDeduction54D_Sheet1.Cells[Row, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54D.DateofPurchase), "dd/MM/yyyy");
                        sprCGDeduction54D_Sheet1.Cells[Row, 3].Text = Conversions.ToString(DeducClaimDtlsUs54D.AmtDeposited);
                        sprCGDeduction54D_Sheet1.Cells[Row, 4].Text = Conversions.ToString(DeducClaimDtlsUs54D.AmtDeducted);
                        if (Information.IsDate(DeducClaimDtlsUs54D.DepositDate))
                            sprCGDeduction54D_Sheet1.Cells[Row, 5].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54D.DepositDate), "dd/MM/yyyy");
                        sprCGDeduction54D_Sheet1.Cells[Row, 6].Text = DeducClaimDtlsUs54D.AccountNo;
                        sprCGDeduction54D_Sheet1.Cells[Row, 7].Text = DeducClaimDtlsUs54D.IFSC;

                        object switchValue2 = checked(Row + 1);
                        Row = Conversions.ToShort(switchValue2);
                    }
                }

                if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC))
                {
                    Row = 0;
                    foreach (var DeducClaimDtlsUs54EC in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                    {
                        if (Row >= checked(sprCGDeduction54EC_Sheet1.RowCount - 1))
                        {
                            object switchValue = checked(sprCGDeduction54EC_Sheet1.RowCount + 1);
                            sprCGDeduction54EC_Sheet1.RowCount = Conversions.ToInteger(switchValue);
                        }

                        if (!Information.IsNothing(DeducClaimDtlsUs54EC.DateofTransfer))
                            sprCGDeduction54EC_Sheet1.Cells[Row, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54EC.DateofTransfer), "dd/MM/yyyy");
                        sprCGDeduction54EC_Sheet1.Cells[Row, 1].Text = Conversions.ToString(DeducClaimDtlsUs54EC.AmtInvested);
                        if (!Information.IsNothing(DeducClaimDtlsUs54EC.DateofInvestment))
                            sprCGDeduction54EC_Sheet1.Cells[Row, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54EC.DateofInvestment), "dd/MM/yyyy");
                        sprCGDeduction54EC_Sheet1.Cells[Row, 3].Text = Conversions.ToString(DeducClaimDtlsUs54EC.AmtDeducted);

                        object switchValue2 = checked(Row + 1);
                        Row = Conversions.ToShort(switchValue2);
                    }
                }

                if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G))
                {
                    Row = 0;
                    foreach (var DeducClaimDtlsUs54G in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                    {

                        if (Row <= checked(sprCGDeduction54G_Sheet1.RowCount - 1))
                            sprCGDeduction54G_Sheet1.RowCount = checked(sprCGDeduction54G_Sheet1.RowCount + 1);

                        if (!Information.IsNothing(DeducClaimDtlsUs54G.DateofTransfer))
                            sprCGDeduction54G_Sheet1.Cells[Row, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54G.DateofTransfer), "dd/MM/yyyy");
                        sprCGDeduction54G_Sheet1.Cells[Row, 1].Text = Conversions.ToString(DeducClaimDtlsUs54G.CostofNewAsset);
                        if (!Information.IsNothing(DeducClaimDtlsUs54G.DateofPurchase))
                            sprCGDeduction54G_Sheet1.Cells[Row, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54G.DateofPurchase), "dd/MM/yyyy");
                        sprCGDeduction54G_Sheet1.Cells[Row, 3].Text = Conversions.ToString(DeducClaimDtlsUs54G.AmtDeposited);
                        sprCGDeduction54G_Sheet1.Cells[Row, 4].Text = Conversions.ToString(DeducClaimDtlsUs54G.AmtDeducted);
                        if (Information.IsDate(DeducClaimDtlsUs54G.DepositDate))
                            sprCGDeduction54G_Sheet1.Cells[Row, 5].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54G.DepositDate), "dd/MM/yyyy");
                        sprCGDeduction54G_Sheet1.Cells[Row, 6].Text = DeducClaimDtlsUs54G.AccountNo;
                        sprCGDeduction54G_Sheet1.Cells[Row, 7].Text = DeducClaimDtlsUs54G.IFSC;

                        object switchValue = checked(Row + 1);
                        Row = Conversions.ToShort(switchValue);
                    }
                }

                if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA))
                {
                    Row = 0;
                    foreach (var DeducClaimDtlsUs54GA in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                    {

                        if (Row <= checked(sprCGDeduction54GA_Sheet1.RowCount - 1))
                            sprCGDeduction54GA_Sheet1.RowCount = checked(sprCGDeduction54GA_Sheet1.RowCount + 1);

                        if (!Information.IsNothing(DeducClaimDtlsUs54GA.DateofTransfer))
                            sprCGDeduction54GA_Sheet1.Cells[Row, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54GA.DateofTransfer), "dd/MM/yyyy");
                        sprCGDeduction54GA_Sheet1.Cells[Row, 1].Text = Conversions.ToString(DeducClaimDtlsUs54GA.CostofNewAsset);
                        if (!Information.IsNothing(DeducClaimDtlsUs54GA.DateofPurchase))
                            sprCGDeduction54GA_Sheet1.Cells[Row, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54GA.DateofPurchase), "dd/MM/yyyy");
                        sprCGDeduction54GA_Sheet1.Cells[Row, 3].Text = Conversions.ToString(DeducClaimDtlsUs54GA.AmtDeposited);
                        sprCGDeduction54GA_Sheet1.Cells[Row, 4].Text = Conversions.ToString(DeducClaimDtlsUs54GA.AmtDeducted);
                        if (Information.IsDate(DeducClaimDtlsUs54GA.DepositDate))
                            sprCGDeduction54GA_Sheet1.Cells[Row, 5].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54GA.DepositDate), "dd/MM/yyyy");
                        sprCGDeduction54GA_Sheet1.Cells[Row, 6].Text = DeducClaimDtlsUs54GA.AccountNo;
                        sprCGDeduction54GA_Sheet1.Cells[Row, 7].Text = DeducClaimDtlsUs54GA.IFSC;

                        object switchValue = checked(Row + 1);
                        Row = Conversions.ToShort(switchValue);
                    }
                }

                txtTotalDeductClaim.Text = Conversions.ToString(ITR5.ScheduleCG.DeducClaimInfo.TotDeductClaim);
            }

            //setoff
            {
                if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses))
                {
                    if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[1, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[2, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[3, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[4, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
                    }
                }

                if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG))
                {
                    if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per))
                    {
                        sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of9);
                        sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per))
                    {
                        sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
                        sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate))
                    {
                        sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
                        sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate))
                    {
                        sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
                        sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per))
                    {
                        sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of9);
                        sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate))
                    {
                        sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
                        sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                    }

                    if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
                    {
                        sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
                        sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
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
