using System;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3U_25
    {
        private void ImportScheduleDEP_DCG(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            int r = 2;
            if (ITR3.ScheduleDEP != null)
            {
                if (ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary != null)
                {
                    sprDEP_Sheet1.Cells[1, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent;
                    sprDEP_Sheet1.Cells[2, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent;
                    sprDEP_Sheet1.Cells[3, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[4, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent;
                    sprDEP_Sheet1.Cells[5, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach;
                }
                if (ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary != null)
                {
                    sprDEP_Sheet1.Cells[7, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent;
                    sprDEP_Sheet1.Cells[8, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent;
                    sprDEP_Sheet1.Cells[9, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[10, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng;
                }
                sprDEP_Sheet1.Cells[11, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary;
                sprDEP_Sheet1.Cells[12, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary;
                sprDEP_Sheet1.Cells[13, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.ShipsSummary;
                sprDEP_Sheet1.Cells[14, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation;
            }

            r = 2;
            if (ITR3.ScheduleDCG != null)
            {
                if (ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG != null)
                {
                    sprDCG_Sheet1.Cells[1, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent;
                    sprDCG_Sheet1.Cells[2, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent;
                    sprDCG_Sheet1.Cells[3, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[4, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent;
                    sprDCG_Sheet1.Cells[5, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach;
                }
                if (ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG != null)
                {
                    sprDCG_Sheet1.Cells[7, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent;
                    sprDCG_Sheet1.Cells[8, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent;
                    sprDCG_Sheet1.Cells[9, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[10, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng;
                }
                sprDCG_Sheet1.Cells[11, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }

        private void ImportScheduleICDS(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            i = 0;
            if (ITR3.ScheduleICDS != null)
            {
                if (ITR3.ScheduleICDS.AccPolicyAmtDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Accounting Policies";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (ITR3.ScheduleICDS.InventoriesValueDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Valuation Of Inventories";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.InventoriesValueDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (ITR3.ScheduleICDS.ConstContractsAmtDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Construction Contracts";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (ITR3.ScheduleICDS.RevenueRcgAmtDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Revenue Recognition";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (ITR3.ScheduleICDS.TangibleFixedAssetDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Tangible Fixed Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (ITR3.ScheduleICDS.ForeignExgRatesDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Changes In Foreign Exchange Rates";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (ITR3.ScheduleICDS.GovtGrantsDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Government Grants";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.GovtGrantsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (ITR3.ScheduleICDS.SecuritiesDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Securities";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.SecuritiesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (ITR3.ScheduleICDS.BorrowingCostsDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Borrowing Costs";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (ITR3.ScheduleICDS.ProvAssetsDetl != null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Provisions, Contingent Liabilities And Contingent Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ProvAssetsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                txtSchICDSTotal.Text = Convert.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
                txtSchICDSTotalNegative.Text = Convert.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
            }
        }

        private void ImportSchedule10AA(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (ITR3.Schedule10AA != null)
            {
                i = 0;
                if (ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy != null)
                {
                    foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule10AAJSon.DeductSEZJson.DedUs10DetailJson.UndertakingJson.DedFromUndertakingWithAyJson itAyJson in ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
                    {
                        if (i >= sprSch10AA_Sheet1.RowCount - 1)
                            sprSch10AA_Sheet1.RowCount += 1;
                        sprSch10AA_Sheet1.Cells[i, 0].Text = itAyJson.AssmtYrUnit;
                        sprSch10AA_Sheet1.Cells[i, 1].Value = itAyJson.DedUs10Sub;
                        i += 1;
                    }
                }
                txtTotalSch10AA.Text = Convert.ToString(ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.TotalDedUs10Sub);
            }
            sprSch10AA_Change(null, null);
        }
    }
}
