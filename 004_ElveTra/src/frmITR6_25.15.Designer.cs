using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        private void ImportScheduleDOA(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short strCol = 1;

            if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleDOA.Land))
            {
                this.sprDOA_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay));
                                                                                                
                this.sprDOA_Sheet1.Cells[15, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVLastDay)); 
            }

            strCol = 2;

            if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleDOA.Building.Rate5))
            {
                this.sprDOA_Sheet1.Cells[0, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay));       

                this.sprDOA_Sheet1.Cells[1, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days));                     

                this.sprDOA_Sheet1.Cells[2, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod));                               this.sprDOA_Sheet1.Cells[3, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt));                                           this.sprDOA_Sheet1.Cells[4, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days));                                this.sprDOA_Sheet1.Cells[5, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear));              

                this.sprDOA_Sheet1.Cells[6, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt));

                 
                this.sprDOA_Sheet1.Cells[7, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate));          

                this.sprDOA_Sheet1.Cells[8, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate));              

                this.sprDOA_Sheet1.Cells[9, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation));                        

                this.sprDOA_Sheet1.Cells[10, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2));

                this.sprDOA_Sheet1.Cells[11, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation));                     

                this.sprDOA_Sheet1.Cells[12, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation));                

                this.sprDOA_Sheet1.Cells[13, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset));                         

                this.sprDOA_Sheet1.Cells[14, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50));                                 

                this.sprDOA_Sheet1.Cells[15, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay));
            }

            strCol = 3;

            if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleDOA.Building.Rate10))
            {
                this.sprDOA_Sheet1.Cells[0, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay));

                this.sprDOA_Sheet1.Cells[1, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days));

                this.sprDOA_Sheet1.Cells[2, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod));

                this.sprDOA_Sheet1.Cells[3, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt));                                           this.sprDOA_Sheet1.Cells[4, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days));                                this.sprDOA_Sheet1.Cells[5, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear));              

                this.sprDOA_Sheet1.Cells[6, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt));

                this.sprDOA_Sheet1.Cells[7, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate));

                this.sprDOA_Sheet1.Cells[8, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate));

                this.sprDOA_Sheet1.Cells[9, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation));

                this.sprDOA_Sheet1.Cells[10, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2));

                this.sprDOA_Sheet1.Cells[11, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation));

                this.sprDOA_Sheet1.Cells[12, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation));

                this.sprDOA_Sheet1.Cells[13, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));

                this.sprDOA_Sheet1.Cells[14, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50));

                this.sprDOA_Sheet1.Cells[15, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay));
            }

            strCol = 4;

            if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleDOA.Building.Rate40))
            {
                this.sprDOA_Sheet1.Cells[0, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay));

                this.sprDOA_Sheet1.Cells[1, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days));

                this.sprDOA_Sheet1.Cells[2, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod));

                this.sprDOA_Sheet1.Cells[3, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt));                                           this.sprDOA_Sheet1.Cells[4, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days));                                this.sprDOA_Sheet1.Cells[5, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear));              

                this.sprDOA_Sheet1.Cells[6, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt));

                this.sprDOA_Sheet1.Cells[7, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate));

                this.sprDOA_Sheet1.Cells[8, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate));

                this.sprDOA_Sheet1.Cells[9, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation));

                this.sprDOA_Sheet1.Cells[10, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2));

                this.sprDOA_Sheet1.Cells[11, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation));

                this.sprDOA_Sheet1.Cells[12, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation));

                this.sprDOA_Sheet1.Cells[13, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));

                this.sprDOA_Sheet1.Cells[14, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50));

                this.sprDOA_Sheet1.Cells[15, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay));
            }


            strCol = 5;

            this.sprDOA_Sheet1.Cells[0, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay));

            this.sprDOA_Sheet1.Cells[1, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days));

            this.sprDOA_Sheet1.Cells[2, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod));

            this.sprDOA_Sheet1.Cells[3, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt));                                           this.sprDOA_Sheet1.Cells[4, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days));                                this.sprDOA_Sheet1.Cells[5, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear));              

            this.sprDOA_Sheet1.Cells[6, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt));

            this.sprDOA_Sheet1.Cells[7, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate));

            this.sprDOA_Sheet1.Cells[8, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate));

            this.sprDOA_Sheet1.Cells[9, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation));

            this.sprDOA_Sheet1.Cells[10, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2));

            this.sprDOA_Sheet1.Cells[11, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation));

            this.sprDOA_Sheet1.Cells[12, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation));

            this.sprDOA_Sheet1.Cells[13, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));

            this.sprDOA_Sheet1.Cells[14, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50));

            this.sprDOA_Sheet1.Cells[15, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay));

            strCol = 6;

            if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleDOA.IntangibleAssets))
            {
                this.sprDOA_Sheet1.Cells[0, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay));

                this.sprDOA_Sheet1.Cells[1, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days));

                this.sprDOA_Sheet1.Cells[2, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod));

                this.sprDOA_Sheet1.Cells[3, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt));                                           this.sprDOA_Sheet1.Cells[4, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days));                                this.sprDOA_Sheet1.Cells[5, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear));              

                this.sprDOA_Sheet1.Cells[6, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt));

                this.sprDOA_Sheet1.Cells[7, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate));

                this.sprDOA_Sheet1.Cells[8, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate));

                this.sprDOA_Sheet1.Cells[9, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation));

                this.sprDOA_Sheet1.Cells[10, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2));

                this.sprDOA_Sheet1.Cells[11, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation));

                this.sprDOA_Sheet1.Cells[12, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation));

                this.sprDOA_Sheet1.Cells[13, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset));

                this.sprDOA_Sheet1.Cells[14, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50));

                this.sprDOA_Sheet1.Cells[15, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay));
            }

            strCol = 7;

            if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleDOA.Ships))
            {
                this.sprDOA_Sheet1.Cells[0, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay));

                this.sprDOA_Sheet1.Cells[1, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days));

                this.sprDOA_Sheet1.Cells[2, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod));

                this.sprDOA_Sheet1.Cells[3, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt));                                           this.sprDOA_Sheet1.Cells[4, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days));                                this.sprDOA_Sheet1.Cells[5, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear));              

                this.sprDOA_Sheet1.Cells[6, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt));

                this.sprDOA_Sheet1.Cells[7, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate));

                this.sprDOA_Sheet1.Cells[8, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate));

                this.sprDOA_Sheet1.Cells[9, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation));

                this.sprDOA_Sheet1.Cells[10, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2));

                this.sprDOA_Sheet1.Cells[11, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation));

                this.sprDOA_Sheet1.Cells[12, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation));

                this.sprDOA_Sheet1.Cells[13, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset));

                this.sprDOA_Sheet1.Cells[14, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50));

                this.sprDOA_Sheet1.Cells[15, strCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay));
            }



        }
    }
}
