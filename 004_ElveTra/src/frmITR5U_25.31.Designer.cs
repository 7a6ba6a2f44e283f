using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5U_25
    {
        private void ImportScheduleDEP_DCG(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            {
                short col = 2;

                if (ITR5.ScheduleDEP is not null)
                {
                    if (ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary is not null)
                    {
                        sprDEP_Sheet1.Cells[1, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent);
                        sprDEP_Sheet1.Cells[2, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent);
                        sprDEP_Sheet1.Cells[3, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent);
                        sprDEP_Sheet1.Cells[4, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent);
                        sprDEP_Sheet1.Cells[5, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach);
                    }
                    if (ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary is not null)
                    {
                        sprDEP_Sheet1.Cells[7, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent);
                        sprDEP_Sheet1.Cells[8, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent);
                        sprDEP_Sheet1.Cells[9, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent);
                        sprDEP_Sheet1.Cells[10, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng);
                    }

                    sprDEP_Sheet1.Cells[11, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary);
                    sprDEP_Sheet1.Cells[12, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary);
                    sprDEP_Sheet1.Cells[13, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.ShipsSummary);
                    sprDEP_Sheet1.Cells[14, col].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation);
                }
            }

            {
                short col = 2;
                if (ITR5.ScheduleDCG is not null)
                {
                    if (ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG is not null)
                    {
                        sprDCG_Sheet1.Cells[1, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent);
                        sprDCG_Sheet1.Cells[2, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent);
                        sprDCG_Sheet1.Cells[3, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                        sprDCG_Sheet1.Cells[4, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent);
                        sprDCG_Sheet1.Cells[5, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach);
                    }
                    if (ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG is not null)
                    {
                        sprDCG_Sheet1.Cells[7, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent);
                        sprDCG_Sheet1.Cells[8, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent);
                        sprDCG_Sheet1.Cells[9, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent);
                        sprDCG_Sheet1.Cells[10, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng);
                    }

                    sprDCG_Sheet1.Cells[11, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary);
                    sprDCG_Sheet1.Cells[12, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary);
                    sprDCG_Sheet1.Cells[13, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary);
                    sprDCG_Sheet1.Cells[14, col].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation);
                }
            }
        }
    }
}
