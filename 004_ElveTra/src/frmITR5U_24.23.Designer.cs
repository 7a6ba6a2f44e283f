namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;

    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleDPM(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            short col = 1;
            sprDPM_Sheet1.Cells[0, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay));
            sprDPM_Sheet1.Cells[1, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdjustmentSec115BAC));
            sprDPM_Sheet1.Cells[2, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.Total));
            sprDPM_Sheet1.Cells[3, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days));
            sprDPM_Sheet1.Cells[4, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod));
            sprDPM_Sheet1.Cells[5, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt));
            sprDPM_Sheet1.Cells[6, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days));
            sprDPM_Sheet1.Cells[7, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear));
            sprDPM_Sheet1.Cells[8, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt));
            sprDPM_Sheet1.Cells[9, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate));
            sprDPM_Sheet1.Cells[10, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate));
            sprDPM_Sheet1.Cells[11, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
            sprDPM_Sheet1.Cells[12, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions));
            sprDPM_Sheet1.Cells[13, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions));
            sprDPM_Sheet1.Cells[14, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation));
            sprDPM_Sheet1.Cells[15, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2));
            sprDPM_Sheet1.Cells[16, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation));
            sprDPM_Sheet1.Cells[17, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation));
            sprDPM_Sheet1.Cells[18, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset));
            sprDPM_Sheet1.Cells[19, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50));
            sprDPM_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay));
            col = 2;
            if (ITR5.ScheduleDPM.PlantMachinery.Rate30 != null)
            {
                sprDPM_Sheet1.Cells[0, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdjustmentSec115BAC));
                sprDPM_Sheet1.Cells[2, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.Total));
                sprDPM_Sheet1.Cells[3, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[4, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[5, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[6, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[7, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[8, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[9, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[10, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[11, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[12, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[13, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions));
                sprDPM_Sheet1.Cells[14, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[15, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[16, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[17, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[18, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[19, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay));
            }

            col = 3;
            if (ITR5.ScheduleDPM.PlantMachinery.Rate40 != null)
            {
                sprDPM_Sheet1.Cells[0, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdjustmentSec115BAC));
                sprDPM_Sheet1.Cells[2, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.Total));
                sprDPM_Sheet1.Cells[3, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[4, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[5, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[6, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[7, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[8, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[9, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[10, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[11, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[12, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[13, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions));
                sprDPM_Sheet1.Cells[14, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[15, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[16, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[17, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[18, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[19, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay));
            }

            col = 4;
            if (ITR5.ScheduleDPM.PlantMachinery.Rate45 != null)
            {
                sprDPM_Sheet1.Cells[0, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.AdjustmentSec115BAC));
                sprDPM_Sheet1.Cells[2, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.Total));
                sprDPM_Sheet1.Cells[4, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[5, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[9, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[14, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[15, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[16, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[17, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[18, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[19, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay));
            }
        }
    }
}
