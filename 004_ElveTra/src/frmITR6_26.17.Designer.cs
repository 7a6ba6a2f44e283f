namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using Word = Microsoft.Office.Interop.Word;
    using GalreRenAPI = BriteRex.API21;
    using Newtonsoft.Json;
    using ITR6JSON = BriteRex.API21.ITR6_26MainJson.ITRJSon;
    using ITJSON = BriteRex.API21.ITR6_26MainJson;

    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void ImportScheduleDOA(ref ITR6JSON.ITR6JSon ITR6)
        {
            short COL_NO;
            COL_NO = 1;
            if (!Information.IsNothing(ITR6.ScheduleDOA.Land))
            {
                // Column WDV
                sprDOA_Sheet1.Cells[0, 1].Text = Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay).ToString();
                sprDOA_Sheet1.Cells[15, 1].Text = Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVLastDay).ToString();
            }


            COL_NO = 2;
            if (!Information.IsNothing(ITR6.ScheduleDOA.Building.Rate5))
            {
                sprDOA_Sheet1.Cells[0, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay).ToString();
                sprDOA_Sheet1.Cells[1, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days).ToString();
                sprDOA_Sheet1.Cells[2, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod).ToString();
                sprDOA_Sheet1.Cells[3, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[4, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days).ToString();
                sprDOA_Sheet1.Cells[5, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear).ToString();
                sprDOA_Sheet1.Cells[6, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[7, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate).ToString();
                sprDOA_Sheet1.Cells[8, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate).ToString();
                sprDOA_Sheet1.Cells[9, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation).ToString();
                sprDOA_Sheet1.Cells[10, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2).ToString();
                sprDOA_Sheet1.Cells[11, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation).ToString();
                sprDOA_Sheet1.Cells[12, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation).ToString();
                sprDOA_Sheet1.Cells[13, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                sprDOA_Sheet1.Cells[14, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50).ToString();
                sprDOA_Sheet1.Cells[15, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay).ToString();
            }

            COL_NO = 3;
            if (!Information.IsNothing(ITR6.ScheduleDOA.Building.Rate10))
            {
                sprDOA_Sheet1.Cells[0, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay).ToString();
                sprDOA_Sheet1.Cells[1, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days).ToString();
                sprDOA_Sheet1.Cells[2, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod).ToString();
                sprDOA_Sheet1.Cells[3, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[4, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days).ToString();
                sprDOA_Sheet1.Cells[5, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear).ToString();
                sprDOA_Sheet1.Cells[6, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[7, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate).ToString();
                sprDOA_Sheet1.Cells[8, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate).ToString();
                sprDOA_Sheet1.Cells[9, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation).ToString();
                sprDOA_Sheet1.Cells[10, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2).ToString();
                sprDOA_Sheet1.Cells[11, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation).ToString();
                sprDOA_Sheet1.Cells[12, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation).ToString();
                sprDOA_Sheet1.Cells[13, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                sprDOA_Sheet1.Cells[14, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50).ToString();
                sprDOA_Sheet1.Cells[15, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay).ToString();
            }

            COL_NO = 4;
            if (!Information.IsNothing(ITR6.ScheduleDOA.Building.Rate40))
            {
                sprDOA_Sheet1.Cells[0, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay).ToString();
                sprDOA_Sheet1.Cells[1, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days).ToString();
                sprDOA_Sheet1.Cells[2, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod).ToString();
                sprDOA_Sheet1.Cells[3, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[4, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days).ToString();
                sprDOA_Sheet1.Cells[5, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear).ToString();
                sprDOA_Sheet1.Cells[6, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[7, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate).ToString();
                sprDOA_Sheet1.Cells[8, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate).ToString();
                sprDOA_Sheet1.Cells[9, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation).ToString();
                sprDOA_Sheet1.Cells[10, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2).ToString();
                sprDOA_Sheet1.Cells[11, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation).ToString();
                sprDOA_Sheet1.Cells[12, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation).ToString();
                sprDOA_Sheet1.Cells[13, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                sprDOA_Sheet1.Cells[14, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50).ToString();
                sprDOA_Sheet1.Cells[15, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay).ToString();
            }

            COL_NO = 5;
            sprDOA_Sheet1.Cells[0, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay).ToString();
            sprDOA_Sheet1.Cells[1, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days).ToString();
            sprDOA_Sheet1.Cells[2, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod).ToString();
            sprDOA_Sheet1.Cells[3, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt).ToString();
            sprDOA_Sheet1.Cells[4, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days).ToString();
            sprDOA_Sheet1.Cells[5, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear).ToString();
            sprDOA_Sheet1.Cells[6, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt).ToString();
            sprDOA_Sheet1.Cells[7, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate).ToString();
            sprDOA_Sheet1.Cells[8, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate).ToString();
            sprDOA_Sheet1.Cells[9, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation).ToString();
            sprDOA_Sheet1.Cells[10, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2).ToString();
            sprDOA_Sheet1.Cells[11, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation).ToString();
            sprDOA_Sheet1.Cells[12, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation).ToString();
            sprDOA_Sheet1.Cells[13, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
            sprDOA_Sheet1.Cells[14, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50).ToString();
            sprDOA_Sheet1.Cells[15, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay).ToString();

            COL_NO = 6;
            if (!Information.IsNothing(ITR6.ScheduleDOA.IntangibleAssets))
            {
                sprDOA_Sheet1.Cells[0, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay).ToString();
                sprDOA_Sheet1.Cells[1, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days).ToString();
                sprDOA_Sheet1.Cells[2, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod).ToString();
                sprDOA_Sheet1.Cells[3, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[4, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days).ToString();
                sprDOA_Sheet1.Cells[5, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear).ToString();
                sprDOA_Sheet1.Cells[6, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[7, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate).ToString();
                sprDOA_Sheet1.Cells[8, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate).ToString();
                sprDOA_Sheet1.Cells[9, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation).ToString();
                sprDOA_Sheet1.Cells[10, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2).ToString();
                sprDOA_Sheet1.Cells[11, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation).ToString();
                sprDOA_Sheet1.Cells[12, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation).ToString();
                sprDOA_Sheet1.Cells[13, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                sprDOA_Sheet1.Cells[14, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50).ToString();
                sprDOA_Sheet1.Cells[15, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay).ToString();
            }

            COL_NO = 7;
            if (!Information.IsNothing(ITR6.ScheduleDOA.Ships))
            {
                sprDOA_Sheet1.Cells[0, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay).ToString();
                sprDOA_Sheet1.Cells[1, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days).ToString();
                sprDOA_Sheet1.Cells[2, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod).ToString();
                sprDOA_Sheet1.Cells[3, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[4, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days).ToString();
                sprDOA_Sheet1.Cells[5, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear).ToString();
                sprDOA_Sheet1.Cells[6, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt).ToString();
                sprDOA_Sheet1.Cells[7, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate).ToString();
                sprDOA_Sheet1.Cells[8, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate).ToString();
                sprDOA_Sheet1.Cells[9, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation).ToString();
                sprDOA_Sheet1.Cells[10, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2).ToString();
                sprDOA_Sheet1.Cells[11, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation).ToString();
                sprDOA_Sheet1.Cells[12, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation).ToString();
                sprDOA_Sheet1.Cells[13, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                sprDOA_Sheet1.Cells[14, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50).ToString();
                sprDOA_Sheet1.Cells[15, COL_NO].Text = Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay).ToString();
            }
        }
}
}
