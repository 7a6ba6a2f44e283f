using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Timers;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private void ImportScheduleDOA(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!ReferenceEquals(ITR3.ScheduleDOA, null))
            {
                if (!ReferenceEquals(ITR3.ScheduleDOA.Land, null))
                {
                    {
                        sprDOA_Sheet1.Cells[0, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay;
                        sprDOA_Sheet1.Cells[15, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVLastDay;
                    }
                }

                i = 2;
                do
                {
                    if (i == 2)
                    {
                        if (!ReferenceEquals(ITR3.ScheduleDOA.Building, null))
                        {
                            {
                                sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay;
                                sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days;
                                sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod;
                                sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt;
                                sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days;
                                sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodLessThan180days;
                                sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt;
                                sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate;
                                sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate;
                                sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation;
                                sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2;
                                sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation;
                                sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation;
                                sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset;
                                sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50;
                                sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay;
                            }
                        }
                    }
                    else if (i == 3)
                    {
                        if (!ReferenceEquals(ITR3.ScheduleDOA.Building, null))
                        {
                            {
                                sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay;
                                sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days;
                                sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod;
                                sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt;
                                sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days;
                                sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodLessThan180days;
                                sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt;
                                sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate;
                                sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate;
                                sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation;
                                sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2;
                                sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation;
                                sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation;
                                sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset;
                                sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50;
                                sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay;
                            }
                        }
                    }
                    else
                    {
                        if (i == 4)
                        {
                            if (!ReferenceEquals(ITR3.ScheduleDOA.Building, null))
                            {
                                {
                                    sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay;
                                    sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days;
                                    sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod;
                                    sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt;
                                    sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days;
                                    sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodLessThan180days;
                                    sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt;
                                    sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate;
                                    sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate;
                                    sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation;
                                    sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2;
                                    sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation;
                                    sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation;
                                    sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset;
                                    sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50;
                                    sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay;
                                }
                            }
                        }
                    }

                    i = checked(i + 1);
                }
                while (i <= 4);

                i = 5;
                {
                    sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay;
                    sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days;
                    sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod;
                    sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt;
                    sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days;
                    sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodLessThan180days;
                    sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt;
                    sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate;
                    sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate;
                    sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation;
                    sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2;
                    sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation;
                    sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation;
                    sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset;
                    sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50;
                    sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay;
                }
                i = 6;
                if (!ReferenceEquals(ITR3.ScheduleDOA.IntangibleAssets, null))
                {
                    {
                        sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay;
                        sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days;
                        sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod;
                        sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt;
                        sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days;
                        sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodLessThan180days;
                        sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt;
                        sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate;
                        sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate;
                        sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation;
                        sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2;
                        sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation;
                        sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation;
                        sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset;
                        sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50;
                        sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay;
                    }
                }

                i = 7;
                if (!ReferenceEquals(ITR3.ScheduleDOA.Ships, null))
                {
                    {
                        sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay;
                        sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days;
                        sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod;
                        sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt;
                        sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days;
                        sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodLessThan180days;
                        sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt;
                        sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate;
                        sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate;
                        sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation;
                        sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2;
                        sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation;
                        sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation;
                        sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset;
                        sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50;
                        sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay;
                    }
                }
            }
        }
    }
}
