using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint;
using FarPoint.Win.Spread;
using System.Data.Common;
using System.Data.OleDb;
using System.Data.SqlClient;
using System.Xml.XPath;
using System.Xml.Xsl;
using System.Xml.Serialization;
using System.Net.Security;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography;
using Newtonsoft.Json;
using static Newtonsoft.Json.JsonConvert;


namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{

private void ImportScheduleDOA(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
{
	short pvRow = 1;

	if ((ITR5.ScheduleDOA.Land != null)) {
		sprDOA_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay));
		sprDOA_Sheet1.Cells[15, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVLastDay));
	}
	
	pvRow = 2;
	if ((ITR5.ScheduleDOA.Building != null) && ITR5.ScheduleDOA.Building.Rate5 != null) {
		sprDOA_Sheet1.Cells[0, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay));
		sprDOA_Sheet1.Cells[1, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days));
		sprDOA_Sheet1.Cells[2, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod));
		sprDOA_Sheet1.Cells[3, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt));
		sprDOA_Sheet1.Cells[4, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days));
		sprDOA_Sheet1.Cells[5, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear));
		sprDOA_Sheet1.Cells[6, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt));
		sprDOA_Sheet1.Cells[7, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate));
		sprDOA_Sheet1.Cells[8, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate));
		sprDOA_Sheet1.Cells[9, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation));
		sprDOA_Sheet1.Cells[10, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2));
		sprDOA_Sheet1.Cells[11, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation));
		sprDOA_Sheet1.Cells[12, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation));
		sprDOA_Sheet1.Cells[13, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset));
		sprDOA_Sheet1.Cells[14, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50));
		sprDOA_Sheet1.Cells[15, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay));
	}
	
	pvRow = 3;
	if ((ITR5.ScheduleDOA.Building != null)) {
		sprDOA_Sheet1.Cells[0, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay));
		sprDOA_Sheet1.Cells[1, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days));
		sprDOA_Sheet1.Cells[2, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod));
		sprDOA_Sheet1.Cells[3, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt));
		sprDOA_Sheet1.Cells[4, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days));
		sprDOA_Sheet1.Cells[5, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
		sprDOA_Sheet1.Cells[6, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt));
		sprDOA_Sheet1.Cells[7, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate));
		sprDOA_Sheet1.Cells[8, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate));
		sprDOA_Sheet1.Cells[9, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation));
		sprDOA_Sheet1.Cells[10, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2));
		sprDOA_Sheet1.Cells[11, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation));
		sprDOA_Sheet1.Cells[12, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation));
		sprDOA_Sheet1.Cells[13, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
		sprDOA_Sheet1.Cells[14, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50));
		sprDOA_Sheet1.Cells[15, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay));
		pvRow = 4;
		if ((ITR5.ScheduleDOA.Building.Rate40 != null)) {
			sprDOA_Sheet1.Cells[0, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay));
			sprDOA_Sheet1.Cells[1, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days));
			sprDOA_Sheet1.Cells[2, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod));
			sprDOA_Sheet1.Cells[3, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt));
			sprDOA_Sheet1.Cells[4, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days));
			sprDOA_Sheet1.Cells[5, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
			sprDOA_Sheet1.Cells[6, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt));
			sprDOA_Sheet1.Cells[7, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate));
			sprDOA_Sheet1.Cells[8, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate));
			sprDOA_Sheet1.Cells[9, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation));
			sprDOA_Sheet1.Cells[10, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2));
			sprDOA_Sheet1.Cells[11, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation));
			sprDOA_Sheet1.Cells[12, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation));
			sprDOA_Sheet1.Cells[13, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
			sprDOA_Sheet1.Cells[14, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50));
			sprDOA_Sheet1.Cells[15, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay));
		}
	}
	
	pvRow = 5;
	if ((ITR5.ScheduleDOA.FurnitureFittings != null)) {
		sprDOA_Sheet1.Cells[0, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay));
		sprDOA_Sheet1.Cells[1, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days));
		sprDOA_Sheet1.Cells[2, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod));
		sprDOA_Sheet1.Cells[3, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt));
		sprDOA_Sheet1.Cells[4, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days));
		sprDOA_Sheet1.Cells[5, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
		sprDOA_Sheet1.Cells[6, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt));
		sprDOA_Sheet1.Cells[7, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate));
		sprDOA_Sheet1.Cells[8, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate));
		sprDOA_Sheet1.Cells[9, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation));
		sprDOA_Sheet1.Cells[10, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2));
		sprDOA_Sheet1.Cells[11, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation));
		sprDOA_Sheet1.Cells[12, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation));
		sprDOA_Sheet1.Cells[13, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
		sprDOA_Sheet1.Cells[14, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50));
		sprDOA_Sheet1.Cells[15, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay));
	}
	
	if ((ITR5.ScheduleDOA.IntangibleAssets != null)) {
		pvRow = 6;
		sprDOA_Sheet1.Cells[0, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay));
		sprDOA_Sheet1.Cells[1, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days));
		sprDOA_Sheet1.Cells[2, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod));
		sprDOA_Sheet1.Cells[3, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt));
		sprDOA_Sheet1.Cells[4, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days));
		sprDOA_Sheet1.Cells[5, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear));
		sprDOA_Sheet1.Cells[6, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt));
		sprDOA_Sheet1.Cells[7, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate));
		sprDOA_Sheet1.Cells[8, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate));
		sprDOA_Sheet1.Cells[9, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation));
		sprDOA_Sheet1.Cells[10, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2));
		sprDOA_Sheet1.Cells[11, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation));
		sprDOA_Sheet1.Cells[12, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation));
		sprDOA_Sheet1.Cells[13, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset));
		sprDOA_Sheet1.Cells[14, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50));
		sprDOA_Sheet1.Cells[15, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay));
	}
	
	pvRow = 7;
	if ((ITR5.ScheduleDOA.Ships != null)) {
		sprDOA_Sheet1.Cells[0, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay));
		sprDOA_Sheet1.Cells[1, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days));
		sprDOA_Sheet1.Cells[2, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod));
		sprDOA_Sheet1.Cells[3, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt));
		sprDOA_Sheet1.Cells[4, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days));
		sprDOA_Sheet1.Cells[5, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear));
		sprDOA_Sheet1.Cells[6, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt));
		sprDOA_Sheet1.Cells[7, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate));
		sprDOA_Sheet1.Cells[8, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate));
		sprDOA_Sheet1.Cells[9, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation));
		sprDOA_Sheet1.Cells[10, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2));
		sprDOA_Sheet1.Cells[11, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation));
		sprDOA_Sheet1.Cells[12, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation));
		sprDOA_Sheet1.Cells[13, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset));
		sprDOA_Sheet1.Cells[14, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50));
		sprDOA_Sheet1.Cells[15, pvRow].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay));
	}
}

	}
}
