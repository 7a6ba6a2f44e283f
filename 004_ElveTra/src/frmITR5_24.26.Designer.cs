using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
		private void ImportScheduleDEP_DCG(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
		{

			short clm = 2;
			if (ITR5.ScheduleDEP != null)
			{
				if (ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary != null)
				{
					sprDEP_Sheet1.Cells[1, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent);
					sprDEP_Sheet1.Cells[2, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent);
					sprDEP_Sheet1.Cells[3, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent);
					sprDEP_Sheet1.Cells[4, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent);
					sprDEP_Sheet1.Cells[5, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach);
				}
				if (ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary != null)
				{
					sprDEP_Sheet1.Cells[7, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent);
					sprDEP_Sheet1.Cells[8, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent);
					sprDEP_Sheet1.Cells[9, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent);
					sprDEP_Sheet1.Cells[10, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng);
				}
				sprDEP_Sheet1.Cells[11, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary);
				sprDEP_Sheet1.Cells[12, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary);
				sprDEP_Sheet1.Cells[13, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.ShipsSummary);
				sprDEP_Sheet1.Cells[14, clm].Value = Conversion.Val(ITR5.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation);
			}


			clm = 2;
			if (ITR5.ScheduleDCG != null)
			{
				if (ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG != null)
				{
					sprDCG_Sheet1.Cells[1, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent);
					sprDCG_Sheet1.Cells[2, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent);
					sprDCG_Sheet1.Cells[3, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
					sprDCG_Sheet1.Cells[4, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent);
					sprDCG_Sheet1.Cells[5, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach);
				}
				if (ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG != null)
				{
					sprDCG_Sheet1.Cells[7, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent);
					sprDCG_Sheet1.Cells[8, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent);
					sprDCG_Sheet1.Cells[9, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent);
					sprDCG_Sheet1.Cells[10, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng);
				}
				sprDCG_Sheet1.Cells[11, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary);
				sprDCG_Sheet1.Cells[12, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary);
				sprDCG_Sheet1.Cells[13, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary);
				sprDCG_Sheet1.Cells[14, clm].Value = Conversion.Val(ITR5.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation);
			}
		}
	}
}
