namespace ElveTra
{
    using FarPoint.Win.Spread;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System.Windows.Forms;
    using ITR5Json = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json;

    public partial class frmITR5_24 : Form
    {

        private void ImportScheduleDOA(ref ITR5Json ITR5)
        {
            short num = 1;
            if (Information.IsNothing(ITR5.ScheduleDOA.Land) != true)
            {
                this.sprDOA_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay));
                this.sprDOA_Sheet1.Cells[15, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVLastDay));
            }
            num = 2;
            if (Information.IsNothing(ITR5.ScheduleDOA.Building) != true && Information.IsNothing(ITR5.ScheduleDOA.Building.Rate5) != true)
            {
                this.sprDOA_Sheet1.Cells[0, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay));
                this.sprDOA_Sheet1.Cells[1, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days));
                this.sprDOA_Sheet1.Cells[2, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod));
                this.sprDOA_Sheet1.Cells[3, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt));
                this.sprDOA_Sheet1.Cells[4, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days));
                this.sprDOA_Sheet1.Cells[5, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear));
                this.sprDOA_Sheet1.Cells[6, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt));
                this.sprDOA_Sheet1.Cells[7, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate));
                this.sprDOA_Sheet1.Cells[8, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate));
                this.sprDOA_Sheet1.Cells[9, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation));
                this.sprDOA_Sheet1.Cells[10, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2));
                this.sprDOA_Sheet1.Cells[11, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation));
                this.sprDOA_Sheet1.Cells[12, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation));
                this.sprDOA_Sheet1.Cells[13, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset));
                this.sprDOA_Sheet1.Cells[14, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50));
                this.sprDOA_Sheet1.Cells[15, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay));
            }
            num = 3;
            if (Information.IsNothing(ITR5.ScheduleDOA.Building) != true)
            {
                this.sprDOA_Sheet1.Cells[0, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay));
                this.sprDOA_Sheet1.Cells[1, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days));
                this.sprDOA_Sheet1.Cells[2, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod));
                this.sprDOA_Sheet1.Cells[3, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt));
                this.sprDOA_Sheet1.Cells[4, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days));
                this.sprDOA_Sheet1.Cells[5, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
                this.sprDOA_Sheet1.Cells[6, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt));
                this.sprDOA_Sheet1.Cells[7, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate));
                this.sprDOA_Sheet1.Cells[8, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate));
                this.sprDOA_Sheet1.Cells[9, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation));
                this.sprDOA_Sheet1.Cells[10, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2));
                this.sprDOA_Sheet1.Cells[11, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation));
                this.sprDOA_Sheet1.Cells[12, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation));
                this.sprDOA_Sheet1.Cells[13, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
                this.sprDOA_Sheet1.Cells[14, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50));
                this.sprDOA_Sheet1.Cells[15, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay));
                num = 4;
                if (Information.IsNothing(ITR5.ScheduleDOA.Building.Rate40) != true)
                {
                    this.sprDOA_Sheet1.Cells[0, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay));
                    this.sprDOA_Sheet1.Cells[1, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                    this.sprDOA_Sheet1.Cells[2, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod));
                    this.sprDOA_Sheet1.Cells[3, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt));
                    this.sprDOA_Sheet1.Cells[4, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                    this.sprDOA_Sheet1.Cells[5, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                    this.sprDOA_Sheet1.Cells[6, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt));
                    this.sprDOA_Sheet1.Cells[7, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate));
                    this.sprDOA_Sheet1.Cells[8, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                    this.sprDOA_Sheet1.Cells[9, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation));
                    this.sprDOA_Sheet1.Cells[10, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                    this.sprDOA_Sheet1.Cells[11, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation));
                    this.sprDOA_Sheet1.Cells[12, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                    this.sprDOA_Sheet1.Cells[13, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                    this.sprDOA_Sheet1.Cells[14, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50));
                    this.sprDOA_Sheet1.Cells[15, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay));
                }
            }
            num = 5;
            if (Information.IsNothing(ITR5.ScheduleDOA.FurnitureFittings) != true)
            {
                this.sprDOA_Sheet1.Cells[0, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay));
                this.sprDOA_Sheet1.Cells[1, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days));
                this.sprDOA_Sheet1.Cells[2, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod));
                this.sprDOA_Sheet1.Cells[3, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt));
                this.sprDOA_Sheet1.Cells[4, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days));
                this.sprDOA_Sheet1.Cells[5, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
                this.sprDOA_Sheet1.Cells[6, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt));
                this.sprDOA_Sheet1.Cells[7, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate));
                this.sprDOA_Sheet1.Cells[8, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate));
                this.sprDOA_Sheet1.Cells[9, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation));
                this.sprDOA_Sheet1.Cells[10, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2));
                this.sprDOA_Sheet1.Cells[11, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation));
                this.sprDOA_Sheet1.Cells[12, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation));
                this.sprDOA_Sheet1.Cells[13, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
                this.sprDOA_Sheet1.Cells[14, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50));
                this.sprDOA_Sheet1.Cells[15, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay));
            }
            if (Information.IsNothing(ITR5.ScheduleDOA.IntangibleAssets) != true)
            {
                num = 6;
                this.sprDOA_Sheet1.Cells[0, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay));
                this.sprDOA_Sheet1.Cells[1, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days));
                this.sprDOA_Sheet1.Cells[2, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod));
                this.sprDOA_Sheet1.Cells[3, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt));
                this.sprDOA_Sheet1.Cells[4, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days));
                this.sprDOA_Sheet1.Cells[5, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear));
                this.sprDOA_Sheet1.Cells[6, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt));
                this.sprDOA_Sheet1.Cells[7, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate));
                this.sprDOA_Sheet1.Cells[8, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate));
                this.sprDOA_Sheet1.Cells[9, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation));
                this.sprDOA_Sheet1.Cells[10, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2));
                this.sprDOA_Sheet1.Cells[11, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation));
                this.sprDOA_Sheet1.Cells[12, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation));
                this.sprDOA_Sheet1.Cells[13, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset));
                this.sprDOA_Sheet1.Cells[14, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50));
                this.sprDOA_Sheet1.Cells[15, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay));
            }
            num = 7;
            if (Information.IsNothing(ITR5.ScheduleDOA.Ships) != true)
            {
                this.sprDOA_Sheet1.Cells[0, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay));
                this.sprDOA_Sheet1.Cells[1, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days));
                this.sprDOA_Sheet1.Cells[2, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod));
                this.sprDOA_Sheet1.Cells[3, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt));
                this.sprDOA_Sheet1.Cells[4, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days));
                this.sprDOA_Sheet1.Cells[5, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear));
                this.sprDOA_Sheet1.Cells[6, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt));
                this.sprDOA_Sheet1.Cells[7, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate));
                this.sprDOA_Sheet1.Cells[8, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate));
                this.sprDOA_Sheet1.Cells[9, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation));
                this.sprDOA_Sheet1.Cells[10, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2));
                this.sprDOA_Sheet1.Cells[11, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation));
                this.sprDOA_Sheet1.Cells[12, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation));
                this.sprDOA_Sheet1.Cells[13, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset));
                this.sprDOA_Sheet1.Cells[14, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50));
                this.sprDOA_Sheet1.Cells[15, (int)num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay));
            }
        }
    }
}
