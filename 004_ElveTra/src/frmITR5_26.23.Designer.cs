using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {

        private void ImportScheduleDOA(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            short inst = 1;
            if (Information.IsNothing(ITR5.ScheduleDOA.Land) == false)
            {
                sprDOA_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[15, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVLastDay));
            }

            inst = 2;
            if (Information.IsNothing(ITR5.ScheduleDOA.Building) == false && Information.IsNothing(ITR5.ScheduleDOA.Building.Rate5) == false)
            {
                sprDOA_Sheet1.Cells[0, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay));
            }

            inst = 3;
            if (Information.IsNothing(ITR5.ScheduleDOA.Building) == false)
            {
                sprDOA_Sheet1.Cells[0, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay));
                inst = 4;
                if (Information.IsNothing(ITR5.ScheduleDOA.Building.Rate40) == false)
                {
                    sprDOA_Sheet1.Cells[0, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay));
                    sprDOA_Sheet1.Cells[1, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                    sprDOA_Sheet1.Cells[2, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod));
                    sprDOA_Sheet1.Cells[3, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt));
                    sprDOA_Sheet1.Cells[4, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                    sprDOA_Sheet1.Cells[5, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                    sprDOA_Sheet1.Cells[6, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt));
                    sprDOA_Sheet1.Cells[7, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate));
                    sprDOA_Sheet1.Cells[8, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                    sprDOA_Sheet1.Cells[9, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation));
                    sprDOA_Sheet1.Cells[10, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                    sprDOA_Sheet1.Cells[11, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation));
                    sprDOA_Sheet1.Cells[12, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                    sprDOA_Sheet1.Cells[13, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                    sprDOA_Sheet1.Cells[14, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50));
                    sprDOA_Sheet1.Cells[15, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay));
                }
            }

            inst = 5;
            if (Information.IsNothing(ITR5.ScheduleDOA.FurnitureFittings) == false)
            {
                sprDOA_Sheet1.Cells[0, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay));
            }

            if (Information.IsNothing(ITR5.ScheduleDOA.IntangibleAssets) == false)
            {
                inst = 6;
                sprDOA_Sheet1.Cells[0, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay));
            }

            inst = 7;
            if (Information.IsNothing(ITR5.ScheduleDOA.Ships) == false)
            {
                sprDOA_Sheet1.Cells[0, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, inst].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay));
            }
        }
    }
}
