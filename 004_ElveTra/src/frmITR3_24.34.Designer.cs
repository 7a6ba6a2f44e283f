using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;
using API21 = BriteRex.API21;
using Conversions = Microsoft.VisualBasic.CompilerServices.Conversions;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        private void ImportScheduleDEP_DCG(ref API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            int column = 2;
            if (!Information.IsNothing(ITR3.ScheduleDEP))
            {
                if (!Information.IsNothing(ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary))
                {
                    sprDEP_Sheet1.Cells[1, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent;
                    sprDEP_Sheet1.Cells[2, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent;
                    sprDEP_Sheet1.Cells[3, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[4, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent;
                    sprDEP_Sheet1.Cells[5, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach;
                }
                if (!Information.IsNothing(ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary))
                {
                    sprDEP_Sheet1.Cells[7, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent;
                    sprDEP_Sheet1.Cells[8, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent;
                    sprDEP_Sheet1.Cells[9, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[10, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng;
                }
                sprDEP_Sheet1.Cells[11, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary;
                sprDEP_Sheet1.Cells[12, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary;
                sprDEP_Sheet1.Cells[13, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.ShipsSummary;
                sprDEP_Sheet1.Cells[14, column].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation;
            }
            column = 2;
            if (!Information.IsNothing(ITR3.ScheduleDCG))
            {
                if (!Information.IsNothing(ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG))
                {
                    sprDCG_Sheet1.Cells[1, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent;
                    sprDCG_Sheet1.Cells[2, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent;
                    sprDCG_Sheet1.Cells[3, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[4, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent;
                    sprDCG_Sheet1.Cells[5, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach;
                }
                if (!Information.IsNothing(ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG))
                {
                    sprDCG_Sheet1.Cells[7, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent;
                    sprDCG_Sheet1.Cells[8, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent;
                    sprDCG_Sheet1.Cells[9, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[10, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng;
                }
                sprDCG_Sheet1.Cells[11, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, column].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }

        private void ImportScheduleICDS(ref API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            i = 0;
            if (!Information.IsNothing(ITR3.ScheduleICDS))
            {
                if (!Information.IsNothing(ITR3.ScheduleICDS.AccPolicyAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Accounting Policies";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                if (!Information.IsNothing(ITR3.ScheduleICDS.InventoriesValueDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Valuation Of Inventories";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.InventoriesValueDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                if (!Information.IsNothing(ITR3.ScheduleICDS.ConstContractsAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Construction Contracts";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                if (!Information.IsNothing(ITR3.ScheduleICDS.RevenueRcgAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Revenue Recognition";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                if (!Information.IsNothing(ITR3.ScheduleICDS.TangibleFixedAssetDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Tangible Fixed Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                if (!Information.IsNothing(ITR3.ScheduleICDS.ForeignExgRatesDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Changes In Foreign Exchange Rates";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                if (!Information.IsNothing(ITR3.ScheduleICDS.GovtGrantsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Government Grants";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.GovtGrantsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                if (!Information.IsNothing(ITR3.ScheduleICDS.SecuritiesDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Securities";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.SecuritiesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                if (!Information.IsNothing(ITR3.ScheduleICDS.BorrowingCostsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Borrowing Costs";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                if (!Information.IsNothing(ITR3.ScheduleICDS.ProvAssetsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Provisions, Contingent Liabilities And Contingent Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ProvAssetsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }
                txtSchICDSTotal.Text = Conversions.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
                txtSchICDSTotalNegative.Text = Conversions.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
            }
        }

        private void ImportSchedule10AA(ref API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.Schedule10AA))
            {
                i = 0;
                if (!Information.IsNothing(ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy))
                {
                    foreach (API21.ITR3_24MainJson.ITRJSon.Schedule10AAJSon.DeductSEZJson.DedUs10DetailJson.UndertakingJson.DedFromUndertakingWithAyJson yearDeduction in ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
                    {
                        if (i >= checked(sprSch10AA_Sheet1.RowCount - 1))
                        {
                            sprSch10AA_Sheet1.RowCount = checked(sprSch10AA_Sheet1.RowCount + 1);
                        }
                        sprSch10AA_Sheet1.Cells[i, 0].Text = yearDeduction.AssmtYrUnit;
                        sprSch10AA_Sheet1.Cells[i, 1].Value = yearDeduction.DedUs10Sub;
                        i = checked(i + 1);
                    }
                }
                txtTotalSch10AA.Text = Conversions.ToString(ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.TotalDedUs10Sub);
            }
            sprSch10AA_Change(null, null);
        }
    }
}
