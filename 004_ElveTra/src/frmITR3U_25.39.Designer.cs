using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25
    {

        private void ImportScheduleDPM(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.ScheduleDPM))
            {
                short colcnt = 1;
                while (colcnt <= 4)
                {
                    switch (colcnt)
                    {
                        case 1:
                            {
                                sprDPM_Sheet1.Cells[0, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay);
                                sprDPM_Sheet1.Cells[1, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdjustmentSec115BAC);
                                sprDPM_Sheet1.Cells[2, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.Total);
                                sprDPM_Sheet1.Cells[3, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days);
                                sprDPM_Sheet1.Cells[4, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod);
                                sprDPM_Sheet1.Cells[5, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt);
                                sprDPM_Sheet1.Cells[6, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days);
                                sprDPM_Sheet1.Cells[7, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodLessThan180days);
                                sprDPM_Sheet1.Cells[8, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt);
                                sprDPM_Sheet1.Cells[9, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate);
                                sprDPM_Sheet1.Cells[10, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate);
                                sprDPM_Sheet1.Cells[11, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions);
                                sprDPM_Sheet1.Cells[12, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions);
                                sprDPM_Sheet1.Cells[13, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnAssetLessThan180Days);
                                sprDPM_Sheet1.Cells[14, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation);
                                sprDPM_Sheet1.Cells[15, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2);
                                sprDPM_Sheet1.Cells[16, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation);
                                sprDPM_Sheet1.Cells[17, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation);
                                sprDPM_Sheet1.Cells[18, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset);
                                sprDPM_Sheet1.Cells[19, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50);
                                sprDPM_Sheet1.Cells[20, colcnt].Text = Conversions.ToString(
                                            ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay);
                                break;
                            }
                        case 2:
                            {
                                if (!Information.IsNothing(ITR3.ScheduleDPM.PlantMachinery.Rate30))
                                {
                                    sprDPM_Sheet1.Cells[0, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay);
                                    sprDPM_Sheet1.Cells[1, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdjustmentSec115BAC);
                                    sprDPM_Sheet1.Cells[2, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.Total);
                                    sprDPM_Sheet1.Cells[3, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days);
                                    sprDPM_Sheet1.Cells[4, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod);
                                    sprDPM_Sheet1.Cells[5, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt);
                                    sprDPM_Sheet1.Cells[6, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days);
                                    sprDPM_Sheet1.Cells[7, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodLessThan180days);
                                    sprDPM_Sheet1.Cells[8, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt);
                                    sprDPM_Sheet1.Cells[9, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate);
                                    sprDPM_Sheet1.Cells[10, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate);
                                    sprDPM_Sheet1.Cells[11, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions);
                                    sprDPM_Sheet1.Cells[12, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions);
                                    sprDPM_Sheet1.Cells[13, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnAssetLessThan180Days);
                                    sprDPM_Sheet1.Cells[14, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation);
                                    sprDPM_Sheet1.Cells[15, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2);
                                    sprDPM_Sheet1.Cells[16, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation);
                                    sprDPM_Sheet1.Cells[17, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation);
                                    sprDPM_Sheet1.Cells[18, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset);
                                    sprDPM_Sheet1.Cells[19, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50);
                                    sprDPM_Sheet1.Cells[20, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay);
                                }

                                break;
                            }
                        case 3:
                            {
                                if (!Information.IsNothing(ITR3.ScheduleDPM.PlantMachinery.Rate40))
                                {
                                    sprDPM_Sheet1.Cells[0, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay);
                                    sprDPM_Sheet1.Cells[1, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdjustmentSec115BAC);
                                    sprDPM_Sheet1.Cells[2, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.Total);
                                    sprDPM_Sheet1.Cells[3, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days);
                                    sprDPM_Sheet1.Cells[4, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod);
                                    sprDPM_Sheet1.Cells[5, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt);
                                    sprDPM_Sheet1.Cells[6, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days);
                                    sprDPM_Sheet1.Cells[7, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodLessThan180days);
                                    sprDPM_Sheet1.Cells[8, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt);
                                    sprDPM_Sheet1.Cells[9, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate);
                                    sprDPM_Sheet1.Cells[10, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate);
                                    sprDPM_Sheet1.Cells[11, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions);
                                    sprDPM_Sheet1.Cells[12, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions);
                                    sprDPM_Sheet1.Cells[13, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnAssetLessThan180Days);
                                    sprDPM_Sheet1.Cells[14, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation);
                                    sprDPM_Sheet1.Cells[15, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2);
                                    sprDPM_Sheet1.Cells[16, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation);
                                    sprDPM_Sheet1.Cells[17, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation);
                                    sprDPM_Sheet1.Cells[18, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset);
                                    sprDPM_Sheet1.Cells[19, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50);
                                    sprDPM_Sheet1.Cells[20, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay);
                                }

                                break;
                            }
                        case 4:
                            {
                                if (!Information.IsNothing(ITR3.ScheduleDPM.PlantMachinery.Rate45))
                                {
                                    sprDPM_Sheet1.Cells[0, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay);
                                    sprDPM_Sheet1.Cells[1, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.AdjustmentSec115BAC);
                                    sprDPM_Sheet1.Cells[2, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.Total);
                                    sprDPM_Sheet1.Cells[4, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod);
                                    sprDPM_Sheet1.Cells[5, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt);
                                    sprDPM_Sheet1.Cells[9, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate);
                                    sprDPM_Sheet1.Cells[14, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation);
                                    sprDPM_Sheet1.Cells[15, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2);
                                    sprDPM_Sheet1.Cells[16, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation);
                                    sprDPM_Sheet1.Cells[17, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation);
                                    sprDPM_Sheet1.Cells[18, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset);
                                    sprDPM_Sheet1.Cells[19, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50);
                                    sprDPM_Sheet1.Cells[20, colcnt].Text = Conversions.ToString(
                                        ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay);
                                }

                                break;
                            }
                    }

                    colcnt = checked((short)(colcnt + 1));
                }
            }
        }

    }
}
