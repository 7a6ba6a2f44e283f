namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Prop = BriteRex.API21.ITR5U_25MainJson.ITRJson;

    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        private void ImportScheduleDPM(ref Prop.ITR5Json ITR5)
        {
            short iCntr = 1;

            sprDPM_Sheet1.Cells[0, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay));
            sprDPM_Sheet1.Cells[1, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdjustmentSec115BAC));
            sprDPM_Sheet1.Cells[2, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.Total));
            sprDPM_Sheet1.Cells[3, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days));
            sprDPM_Sheet1.Cells[4, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod));
            sprDPM_Sheet1.Cells[5, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt));
            sprDPM_Sheet1.Cells[6, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days));
            sprDPM_Sheet1.Cells[7, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear));
            sprDPM_Sheet1.Cells[8, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt));
            sprDPM_Sheet1.Cells[9, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate));
            sprDPM_Sheet1.Cells[10, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate));
            sprDPM_Sheet1.Cells[11, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
            sprDPM_Sheet1.Cells[12, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions));
            sprDPM_Sheet1.Cells[13, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions));
            sprDPM_Sheet1.Cells[14, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation));
            sprDPM_Sheet1.Cells[15, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2));
            sprDPM_Sheet1.Cells[16, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation));
            sprDPM_Sheet1.Cells[17, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation));
            sprDPM_Sheet1.Cells[18, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset));
            sprDPM_Sheet1.Cells[19, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50));
            sprDPM_Sheet1.Cells[20, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay));

            iCntr = 2;
            if (!Information.IsNothing(ITR5.ScheduleDPM.PlantMachinery.Rate30))
            {
                sprDPM_Sheet1.Cells[0, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdjustmentSec115BAC));
                sprDPM_Sheet1.Cells[2, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.Total));
                sprDPM_Sheet1.Cells[3, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[4, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[5, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[6, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[7, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[8, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[9, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[10, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[11, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[12, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[13, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions));
                sprDPM_Sheet1.Cells[14, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[15, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[16, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[17, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[18, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[19, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[20, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay));
            }

            iCntr = 3;
            if (!Information.IsNothing(ITR5.ScheduleDPM.PlantMachinery.Rate40))
            {
                sprDPM_Sheet1.Cells[0, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdjustmentSec115BAC));
                sprDPM_Sheet1.Cells[2, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.Total));
                sprDPM_Sheet1.Cells[3, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[4, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[5, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[6, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[7, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[8, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[9, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[10, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[11, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[12, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[13, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions));
                sprDPM_Sheet1.Cells[14, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[15, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[16, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[17, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[18, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[19, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[20, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay));
            }

            iCntr = 4;
            if (!Information.IsNothing(ITR5.ScheduleDPM.PlantMachinery.Rate45))
            {
                sprDPM_Sheet1.Cells[0, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.AdjustmentSec115BAC));
                sprDPM_Sheet1.Cells[2, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.Total));
                sprDPM_Sheet1.Cells[4, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[5, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[9, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[14, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[15, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[16, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[17, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[18, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[19, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[20, iCntr].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay));
            }
        }
    }
}
