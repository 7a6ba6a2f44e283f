/*
 * Fills the depreciation-of-assets grid sprDOA_Sheet1 from a deserialized ITR5 return object, with
 * one asset block per column. The method walks ScheduleDOA group by group: Land, Building at three
 * rates, FurnitureFittings, IntangibleAssets and Ships. For each block that is present, it writes
 * the same sixteen DepreciationDetail fields down rows 0 to 15 of that block's column. Every value
 * passes through Conversion.Val and then Conversions.ToString, so the grid receives a re-rendered
 * number rather than the raw source text. When a group is missing its block is skipped, and that
 * column's cells keep whatever text they already held, so the grid has to be cleared beforehand if
 * it should start empty.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.IO.Compression;
using System.Windows.Forms;
using System.Xml.Serialization;
using BriteRex.API21;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{

		/// <summary>
		/// The column layout is fixed: 1 Land, 2 Building Rate5, 3 Building Rate10, 4 Building
		/// Rate40, 5 FurnitureFittings Rate10, 6 IntangibleAssets Rate25 and 7 Ships Rate20. The
		/// parameter is passed by ref but is only read here. Adding a row or column to the sheet
		/// design means shifting the hard-coded indices in every block below, because nothing looks
		/// cells up by name.
		/// </summary>
		private void ImportScheduleDOA(ref ITR5_25MainJson.ITRJson.ITR5Json ITR5)
		{
			// num holds the target column for each block. The value 1 set here is not read by the
			// Land block, which writes column 1 directly.
			short num = 1;
			// Land gets only its opening and closing values. This method never writes rows 1 to 14
			// of column 1, so those cells keep their earlier text.
			if (!Information.IsNothing(ITR5.ScheduleDOA.Land))
			{
				// Val turns the field into a double by reading only its leading numeric part, and
				// ToString renders that double back. A value of 1500.00 therefore appears as 1500,
				// and an empty string appears as 0.
				sprDOA_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay));
				// Row 15 holds the closing value in every column, so Land's two cells line up with
				// the first and last rows of the other blocks.
				sprDOA_Sheet1.Cells[15, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVLastDay));
			}
			// Column 2 receives the Building values at Rate5.
			num = 2;
			// Both Building and its Rate5 child are tested here. A Building group without Rate5
			// leaves column 2 untouched, while the Rate10 block below can still run.
			if (!Information.IsNothing(ITR5.ScheduleDOA.Building) && !Information.IsNothing(ITR5.ScheduleDOA.Building.Rate5))
			{
				// Each assignment to sheetView fetches the same sprDOA_Sheet1 field again, so
				// every write in the method lands on one sheet.
				SheetView sheetView = sprDOA_Sheet1;
				// Every rate block repeats one row order: 0 WDVFirstDay, 1 AdditionsGrThan180Days,
				// 2 RealizationTotalPeriod, 3 FullRateDeprAmt, 4 AdditionsLessThan180Days, 5
				// RealizationPeriodDuringYear, 6 HalfRateDeprAmt, 7 and 8 depreciation at full and
				// half rate, 9 TotalDepreciation, 10 DepDisAllowUs38_2, 11 and 12 the aggregate
				// figures, 13 ExpdrOnTrforSaleAsset, 14 CapGainUs50 and 15 WDVLastDay.
				sheetView.Cells[0, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay));
				sheetView = sprDOA_Sheet1;
				// Rows 1 and 4 split additions by the 180-day boundary. Rows 3 and 6 then hold the
				// full-rate and half-rate bases that rows 7 and 8 depend on.
				sheetView.Cells[1, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[2, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[3, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[4, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[5, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[6, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[7, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[8, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[9, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation));
				sheetView = sprDOA_Sheet1;
				// Row 10 carries DepDisAllowUs38_2 separately from the total in row 9. Row 11
				// follows it as the net aggregate figure.
				sheetView.Cells[10, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[11, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[12, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[13, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[14, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50));
				sheetView = sprDOA_Sheet1;
				// Row 15 closes column 2, and the next block moves to column 3.
				sheetView.Cells[15, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay));
			}
			// Column 3 receives the Building values at Rate10.
			num = 3;
			// The guard here is on Building alone, unlike the Rate5 and Rate40 blocks, which also
			// test their rate child. Rate40 is nested inside this block.
			if (!Information.IsNothing(ITR5.ScheduleDOA.Building))
			{
				SheetView sheetView = sprDOA_Sheet1;
				// The mapping is the same as the Rate5 block, shifted to column 3. For example,
				// WDVFirstDay goes to cell [0,3] and WDVLastDay to cell [15,3].
				sheetView.Cells[0, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[1, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[2, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[3, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[4, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[5, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[6, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[7, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[8, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[9, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[10, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[11, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[12, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[13, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[14, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[15, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay));
				// num becomes 4 only when Building exists. The unconditional reset to 5 further
				// down keeps later blocks on the right column either way.
				num = 4;
				// Rate40 is reached only when Building is present, and it has its own null test,
				// so a missing Rate40 leaves column 4 as it was.
				if (!Information.IsNothing(ITR5.ScheduleDOA.Building.Rate40))
				{
					sheetView = sprDOA_Sheet1;
					// Rate40 values go to column 4. A Rate40 WDVFirstDay of 250000 ends up as the
					// text 250000 in cell [0,4].
					sheetView.Cells[0, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[1, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[2, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[3, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[4, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[5, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[6, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[7, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[8, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[9, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[10, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[11, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[12, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[13, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
					sheetView = sprDOA_Sheet1;
					sheetView.Cells[14, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50));
					sheetView = sprDOA_Sheet1;
					// This is the last cell written for the Building group. Columns 2 to 4 are now
					// filled or left unchanged, depending on which rates were present.
					sheetView.Cells[15, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay));
				}
			}
			// Column 5 is FurnitureFittings at Rate10. The assignment sits outside the if, so num
			// is 5 whether or not the Building blocks ran.
			num = 5;
			// Only the FurnitureFittings group is tested here; its Rate10 child is then read
			// directly.
			if (!Information.IsNothing(ITR5.ScheduleDOA.FurnitureFittings))
			{
				SheetView sheetView = sprDOA_Sheet1;
				// The same sixteen-row order applies. An AdditionsLessThan180Days value lands in
				// row 4 of column 5, next to the half-rate base in row 6.
				sheetView.Cells[0, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[1, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[2, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[3, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[4, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[5, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[6, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[7, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[8, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[9, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[10, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[11, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[12, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[13, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[14, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[15, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay));
			}
			// For IntangibleAssets, the column index is set inside the guard rather than before
			// it. When the group is missing, num stays 5 until the next reset, which changes
			// nothing because no cell is written in between.
			if (!Information.IsNothing(ITR5.ScheduleDOA.IntangibleAssets))
			{
				// IntangibleAssets are read only at Rate25, and they occupy column 6.
				num = 6;
				SheetView sheetView = sprDOA_Sheet1;
				// WDVFirstDay for intangibles goes to cell [0,6] and WDVLastDay to cell [15,6],
				// matching the other columns.
				sheetView.Cells[0, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[1, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[2, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[3, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[4, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[5, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[6, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[7, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[8, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[9, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[10, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[11, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[12, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[13, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[14, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[15, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay));
			}
			// Ships use column 7, the highest column this method writes.
			num = 7;
			// As with FurnitureFittings, only the Ships group is tested before its Rate20 child is
			// read.
			if (!Information.IsNothing(ITR5.ScheduleDOA.Ships))
			{
				SheetView sheetView = sprDOA_Sheet1;
				// Ships are read only at Rate20. A missing Ships group leaves all sixteen cells of
				// column 7 with their previous text.
				sheetView.Cells[0, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[1, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[2, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[3, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[4, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[5, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[6, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[7, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[8, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate));
				sheetView = sprDOA_Sheet1;
				// Row 9 takes TotalDepreciation straight from the source. It is not recomputed
				// from rows 7 and 8, so a mismatch in the source data shows up unchanged.
				sheetView.Cells[9, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[10, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[11, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[12, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[13, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset));
				sheetView = sprDOA_Sheet1;
				sheetView.Cells[14, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50));
				sheetView = sprDOA_Sheet1;
				// After this write the method returns. Nothing is summed, validated or
				// recalculated here; the method only copies values into the grid.
				sheetView.Cells[15, num].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay));
			}
		}
	}
}
