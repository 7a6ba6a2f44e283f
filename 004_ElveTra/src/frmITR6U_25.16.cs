/*
 * Copies numeric fields from a parsed ITR6 JSON object into the sprDOA_Sheet1 spreadsheet grid of
 * this form. Each asset block in ScheduleDOA owns one column, from 1 for Land through 7 for Ships,
 * and the same sixteen DepreciationDetail fields land in rows 0 to 15 of that column in a fixed
 * order. Every value passes through Conversion.Val and then Conversions.ToString, so each cell
 * receives the text of a double. Most blocks sit behind a null check, and a missing block leaves
 * its column as it was, since nothing here clears the grid first.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		/// <summary>
		/// Only reads from ITR6 and never reassigns the ref parameter, so the caller's object comes
		/// back unchanged. Call it after the grid exists and after the JSON has been parsed into
		/// ITR6. Cells in columns 1 to 7 keep any earlier contents wherever a block is skipped or a
		/// row is not written.
		/// </summary>
		private void ImportScheduleDOA(ref ITR6JSon ITR6)
		{
			// i holds the target column for the current block. The Land block below uses the
			// literal column 1 instead, and from Rate5 onward every write goes through i.
			short i = 1;
			// Land fills only rows 0 and 15 of column 1, and rows 1 to 14 of that column are never
			// written here. Information.IsNothing returns true for a null reference, so an absent
			// Land object leaves column 1 untouched.
			if (!Information.IsNothing(ITR6.ScheduleDOA.Land))
			{ 
				// Conversion.Val yields a double and Conversions.ToString turns it back into text.
				// For example, a WDVFirstDay of 250000 is written as "250000".
				sprDOA_Sheet1.Cells[0 , 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay              ));
				// Row 15 is the closing row in every column and takes WDVLastDay in each block
				// below as well.
				sprDOA_Sheet1.Cells[15, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVLastDay               ));
			};
			// Column 2 holds Building.Rate5.
			i = 2; // Rate 5
			// When Rate5 is null, all sixteen rows of column 2 stay as they were.
			if (!Information.IsNothing(ITR6.ScheduleDOA.Building.Rate5))
			{
				// The row order used in every full block runs WDVFirstDay (0),
				// AdditionsGrThan180Days (1), RealizationTotalPeriod (2), FullRateDeprAmt (3),
				// AdditionsLessThan180Days (4), RealizationPeriodDuringYear (5), HalfRateDeprAmt
				// (6), DepreciationAtFullRate (7), DepreciationAtHalfRate (8), TotalDepreciation
				// (9), DepDisAllowUs38_2 (10), NetAggregateDepreciation (11),
				// ProportionateAggDepreciation (12), ExpdrOnTrforSaleAsset (13), CapGainUs50 (14)
				// and WDVLastDay (15). Changing a row index here moves that field for this column
				// only, so the other blocks must be kept in step.
				sprDOA_Sheet1.Cells[0 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay              ));
				sprDOA_Sheet1.Cells[1 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days   ));
				sprDOA_Sheet1.Cells[2 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod   ));
				sprDOA_Sheet1.Cells[3 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt          ));
				sprDOA_Sheet1.Cells[4 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days         ));
				sprDOA_Sheet1.Cells[5 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear));
				sprDOA_Sheet1.Cells[6 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt           ));
				sprDOA_Sheet1.Cells[7 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate    ));
				sprDOA_Sheet1.Cells[8 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate    ));
				// With i = 2 this call writes Cells[9, 2], so the Rate5 TotalDepreciation sits in
				// row 9 of column 2.
				sprDOA_Sheet1.Cells[9 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation        ));
				sprDOA_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2        ));
				sprDOA_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation ));
				sprDOA_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation));
				sprDOA_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset));
				sprDOA_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50           ));
				// This ends the Rate5 block. No row is summed or checked against another here, so
				// the grid shows each JSON value only after it has been converted to numeric text.
				sprDOA_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay            ));
			};
			// Column 3 holds Building.Rate10 with the same sixteen-row layout as column 2. For
			// example, its CapGainUs50 lands in Cells[14, 3].
			i = 3; // Rate 10
			// i is set to a literal before each check, so a skipped block never shifts a later
			// block into its column.
			if (!Information.IsNothing(ITR6.ScheduleDOA.Building.Rate10))
			{
				sprDOA_Sheet1.Cells[0 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay              ));
				sprDOA_Sheet1.Cells[1 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days ));
				sprDOA_Sheet1.Cells[2 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod ));
				sprDOA_Sheet1.Cells[3 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt        ));
				sprDOA_Sheet1.Cells[4 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days       ));
				sprDOA_Sheet1.Cells[5 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
				sprDOA_Sheet1.Cells[6 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt         ));
				sprDOA_Sheet1.Cells[7 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate  ));
				sprDOA_Sheet1.Cells[8 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate  ));
				sprDOA_Sheet1.Cells[9 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation      ));
				sprDOA_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2      ));
				sprDOA_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation));
				sprDOA_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation));
				sprDOA_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset ));
				sprDOA_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50           ));
				sprDOA_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay            ));
			};
			// Column 4 holds Building.Rate40. The three Building columns are filled independently,
			// so any mix of the three rates can be present.
			i = 4; // Rate 40
			if (!Information.IsNothing(ITR6.ScheduleDOA.Building.Rate40))
			{
				sprDOA_Sheet1.Cells[0 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay              ));
				sprDOA_Sheet1.Cells[1 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days ));
				sprDOA_Sheet1.Cells[2 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod ));
				sprDOA_Sheet1.Cells[3 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt        ));
				sprDOA_Sheet1.Cells[4 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days       ));
				sprDOA_Sheet1.Cells[5 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
				sprDOA_Sheet1.Cells[6 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt         ));
				sprDOA_Sheet1.Cells[7 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate  ));
				sprDOA_Sheet1.Cells[8 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate  ));
				sprDOA_Sheet1.Cells[9 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation      ));
				sprDOA_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2      ));
				sprDOA_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation));
				sprDOA_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation));
				sprDOA_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset ));
				sprDOA_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50           ));
				sprDOA_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay            ));
			};
			// ONLY rate 10% are assumed
			i = 5; // Rate 10
			// Unlike the other blocks, this one has no presence check around it. Column 5 is
			// written whenever execution reaches this point, and it reads only
			// FurnitureFittings.Rate10.
			sprDOA_Sheet1.Cells[0 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay              ));
			sprDOA_Sheet1.Cells[1 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days ));
			sprDOA_Sheet1.Cells[2 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod ));
			sprDOA_Sheet1.Cells[3 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt        ));
			sprDOA_Sheet1.Cells[4 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days       ));
			sprDOA_Sheet1.Cells[5 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
			sprDOA_Sheet1.Cells[6 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt         ));
			sprDOA_Sheet1.Cells[7 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate  ));
			sprDOA_Sheet1.Cells[8 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate  ));
			sprDOA_Sheet1.Cells[9 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation      ));
			sprDOA_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2      ));
			sprDOA_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation));
			sprDOA_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation));
			sprDOA_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset ));
			sprDOA_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50           ));
			sprDOA_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay            ));
			// Column 6 takes the Rate25 entry of IntangibleAssets.
			i = 6; // row 25%
			// The check tests IntangibleAssets itself, and every read inside the block goes
			// through its Rate25 child.
			if (!Information.IsNothing(ITR6.ScheduleDOA.IntangibleAssets))
			{
				// This block uses the same row layout as the Building columns, so each field of
				// the intangible entry sits in the same row as its counterpart elsewhere. For
				// example, WDVLastDay goes to Cells[15, 6].
				sprDOA_Sheet1.Cells[0 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay           ));
				sprDOA_Sheet1.Cells[1 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days ));
				sprDOA_Sheet1.Cells[2 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod));
				sprDOA_Sheet1.Cells[3 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt        ));
				sprDOA_Sheet1.Cells[4 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days       ));
				sprDOA_Sheet1.Cells[5 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear));
				sprDOA_Sheet1.Cells[6 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt        ));
				sprDOA_Sheet1.Cells[7 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate ));
				sprDOA_Sheet1.Cells[8 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate ));
				sprDOA_Sheet1.Cells[9 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation      ));
				sprDOA_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2      ));
				sprDOA_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation));
				sprDOA_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation));
				sprDOA_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset ));
				sprDOA_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50           ));
				sprDOA_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay            ));
			};
			// Column 7 is the last column written and takes Ships.Rate20. The check below tests
			// Ships, and the reads go through its Rate20 child.
			i = 7; // rate 20%
			if (!Information.IsNothing(ITR6.ScheduleDOA.Ships))
			{
				sprDOA_Sheet1.Cells[0 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay              ));
				sprDOA_Sheet1.Cells[1 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days   ));
				sprDOA_Sheet1.Cells[2 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod   ));
				sprDOA_Sheet1.Cells[3 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt          ));
				sprDOA_Sheet1.Cells[4 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days         ));
				sprDOA_Sheet1.Cells[5 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear));
				sprDOA_Sheet1.Cells[6 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt           ));
				sprDOA_Sheet1.Cells[7 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate    ));
				sprDOA_Sheet1.Cells[8 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate    ));
				sprDOA_Sheet1.Cells[9 , i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation        ));
				sprDOA_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2        ));
				sprDOA_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation ));
				sprDOA_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation));
				sprDOA_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset ));
				sprDOA_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50           ));
				// After this final write the method returns. It only sets cell text and does not
				// recalculate or reformat the grid.
				sprDOA_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay            ));
			}
		}
	}
}
