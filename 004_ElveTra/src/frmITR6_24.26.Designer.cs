using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;
using System.Runtime;
using System.Windows.Forms;
using static BriteRex.API21.ITR6_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        private void ImportScheduleDOA(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short idx = 1;
            if (!(ITR6.ScheduleDOA.Land == null))
            {
                sprDOA_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[15, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVLastDay));
            }

            idx = 2;
            if (!(ITR6.ScheduleDOA.Building.Rate5 == null))
            {
                sprDOA_Sheet1.Cells[0, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay));
            }

            idx = 3;
            if (!(ITR6.ScheduleDOA.Building.Rate10 == null))
            {
                sprDOA_Sheet1.Cells[0, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay));
            }

            idx = 4;
            if (!(ITR6.ScheduleDOA.Building.Rate40 == null))
            {
                sprDOA_Sheet1.Cells[0, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay));

            }

            idx = 5;
            sprDOA_Sheet1.Cells[0, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay));
            sprDOA_Sheet1.Cells[1, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days));
            sprDOA_Sheet1.Cells[2, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod));
            sprDOA_Sheet1.Cells[3, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt));
            sprDOA_Sheet1.Cells[4, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days));
            sprDOA_Sheet1.Cells[5, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
            sprDOA_Sheet1.Cells[6, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt));
            sprDOA_Sheet1.Cells[7, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate));
            sprDOA_Sheet1.Cells[8, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate));
            sprDOA_Sheet1.Cells[9, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation));
            sprDOA_Sheet1.Cells[10, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2));
            sprDOA_Sheet1.Cells[11, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation));
            sprDOA_Sheet1.Cells[12, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation));
            sprDOA_Sheet1.Cells[13, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
            sprDOA_Sheet1.Cells[14, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50));
            sprDOA_Sheet1.Cells[15, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay));


            idx = 6;
            if (!(ITR6.ScheduleDOA.IntangibleAssets == null))
            {
                sprDOA_Sheet1.Cells[0, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay));
            }

            idx = 7;
            if (!(ITR6.ScheduleDOA.Ships == null))
            {
                sprDOA_Sheet1.Cells[0, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, idx].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay));
            }

        }
    }
}
