using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private void ImportScheduleDEP_DCG(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            int colIndex = 2; // 3rd column

            // Depreciation Schedule (DEP)
            if ((ITR5.ScheduleDEP != null))
            {
                if ((ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary != null))
                {
                    sprDEP_Sheet1.Cells[1, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent);
                    sprDEP_Sheet1.Cells[2, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent);
                    sprDEP_Sheet1.Cells[3, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent);
                    sprDEP_Sheet1.Cells[4, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent);
                    sprDEP_Sheet1.Cells[5, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach);
                }

                if ((ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary != null))
                {
                    sprDEP_Sheet1.Cells[7, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent);
                    sprDEP_Sheet1.Cells[8, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent);
                    sprDEP_Sheet1.Cells[9, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent);
                    sprDEP_Sheet1.Cells[10, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng);
                }

                sprDEP_Sheet1.Cells[11, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary);
                sprDEP_Sheet1.Cells[12, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary);
                sprDEP_Sheet1.Cells[13, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.ShipsSummary);
                sprDEP_Sheet1.Cells[14, colIndex].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation);
            }

            colIndex = 2;

            // Depreciation Schedule for Capital Gains (DCG)
            if ((ITR5.ScheduleDCG != null))
            {
                if ((ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG != null))
                {
                    sprDCG_Sheet1.Cells[1, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent);
                    sprDCG_Sheet1.Cells[2, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent);
                    sprDCG_Sheet1.Cells[3, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[4, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent);
                    sprDCG_Sheet1.Cells[5, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach);
                }

                if ((ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG != null))
                {
                    sprDCG_Sheet1.Cells[7, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent);
                    sprDCG_Sheet1.Cells[8, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent);
                    sprDCG_Sheet1.Cells[9, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[10, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng);
                }

                sprDCG_Sheet1.Cells[11, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary);
                sprDCG_Sheet1.Cells[12, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary);
                sprDCG_Sheet1.Cells[13, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary);
                sprDCG_Sheet1.Cells[14, colIndex].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation);
            }
        }
    }
}
