using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR5U_24 : Form
	{
        private void ImportScheduleDEP_DCG(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
		{
			short num = 2;
			if (!Information.IsNothing((object)ITR5.ScheduleDEP))
			{
				if (!Information.IsNothing((object)ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary))
				{
					sprDEP_Sheet1.Cells[1, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent);
					sprDEP_Sheet1.Cells[2, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent);
					sprDEP_Sheet1.Cells[3, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent);
					sprDEP_Sheet1.Cells[4, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent);
					sprDEP_Sheet1.Cells[5, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach);
				}
				if (!Information.IsNothing((object)ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary))
				{
					sprDEP_Sheet1.Cells[7, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent);
					sprDEP_Sheet1.Cells[8, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent);
					sprDEP_Sheet1.Cells[9, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent);
					sprDEP_Sheet1.Cells[10, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng);
					sprDEP_Sheet1.Cells[11, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary);
					sprDEP_Sheet1.Cells[12, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary);
					sprDEP_Sheet1.Cells[13, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.ShipsSummary);
					sprDEP_Sheet1.Cells[14, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation);
				}
			}
			num = 2;
			if (!Information.IsNothing((object)ITR5.ScheduleDCG))
			{
				if (!Information.IsNothing((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG))
				{
					sprDCG_Sheet1.Cells[1, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent);
					sprDCG_Sheet1.Cells[2, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent);
					sprDCG_Sheet1.Cells[3, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
					sprDCG_Sheet1.Cells[4, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent);
					sprDCG_Sheet1.Cells[5, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach);
				}
				if (!Information.IsNothing((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG))
				{
					sprDCG_Sheet1.Cells[7, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent);
					sprDCG_Sheet1.Cells[8, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent);
					sprDCG_Sheet1.Cells[9, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent);
					sprDCG_Sheet1.Cells[10, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng);
				}
				sprDCG_Sheet1.Cells[11, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary);
				sprDCG_Sheet1.Cells[12, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary);
				sprDCG_Sheet1.Cells[13, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary);
				sprDCG_Sheet1.Cells[14, num].Value = (object)Conversion.Val((object)ITR5.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation);
			}
		}
	}
}
