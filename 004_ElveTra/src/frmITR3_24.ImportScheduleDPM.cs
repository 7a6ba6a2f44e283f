/*
 * Fills the grid sprDPM_Sheet1 with the DepreciationDetail figures of the PlantMachinery rate
 * blocks in a parsed ITR3 object, one block per column. ImportScheduleDPM walks columns 1 to 4,
 * and a switch maps each column to the block it reads: Rate15, Rate30, Rate40 and Rate45 in that
 * order. Within a column, rows 0 to 20 receive the same fields in the same order, so a row stands
 * for one field across every rate. Each value is turned into text with the Visual Basic runtime's
 * Conversions.ToString, column 0 is never touched, and cells whose source is absent keep whatever
 * text they held before.
 */
using System;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
	partial class frmITR3_24
	{
		/// <summary>
		/// Only reads from ITR3 and assigns cell text; the method never assigns to the ref
		/// parameter or its members.
		/// </summary>
		private void ImportScheduleDPM(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// When ScheduleDPM is null the method ends without writing anything, so the grid keeps
			// any earlier contents instead of being cleared; blanking cells for a missing schedule
			// has to happen elsewhere.
			if (ITR3.ScheduleDPM != null)
			{
				// col is both the loop counter and the grid column index. It takes the values 1,
				// 2, 3 and 4 and stops once it reaches 5, so column 0 is never written.
				for (short col = 1; col <= 4; col += 1)
				{
					// The switch turns the loop into four fixed steps run in column order. Adding
					// a fifth rate block needs both a new case and a larger loop bound, because a
					// case above 4 would never be reached.
					switch (col)
					{
						// Column 1 takes the Rate15 block. Unlike columns 2 to 4, no null test
						// guards the block here, so this case reads Rate15 whenever ScheduleDPM is
						// present.
						case 1:
						{
							// Cells is indexed row first, then column. Convert.ToInt32 widens the
							// short counter to the int the indexer takes, and with col limited to
							// 1..4 it cannot overflow. Rows follow the field order listed here,
							// from WDVFirstDay at row 0 to WDVLastDay at row 20. Cases 2 and 3
							// repeat this exact mapping, so moving a field to another row means
							// changing it in every case.
							this.sprDPM_Sheet1.Cells[0, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay);
							this.sprDPM_Sheet1.Cells[1, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdjustmentSec115BAC);
							// Row 2 shows the Total field as stored in the source object. Nothing
							// here adds rows 0 and 1, so whatever the source holds appears in the
							// grid unchanged.
							this.sprDPM_Sheet1.Cells[2, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.Total);
							this.sprDPM_Sheet1.Cells[3, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days);
							this.sprDPM_Sheet1.Cells[4, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod);
							this.sprDPM_Sheet1.Cells[5, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt);
							this.sprDPM_Sheet1.Cells[6, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days);
							this.sprDPM_Sheet1.Cells[7, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodLessThan180days);
							this.sprDPM_Sheet1.Cells[8, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt);
							this.sprDPM_Sheet1.Cells[9, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate);
							this.sprDPM_Sheet1.Cells[10, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate);
							this.sprDPM_Sheet1.Cells[11, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions);
							this.sprDPM_Sheet1.Cells[12, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions);
							this.sprDPM_Sheet1.Cells[13, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnAssetLessThan180Days);
							// Row 14 is TotalDepreciation taken from the source, not summed here
							// from rows 9 to 13.
							this.sprDPM_Sheet1.Cells[14, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation);
							this.sprDPM_Sheet1.Cells[15, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2);
							this.sprDPM_Sheet1.Cells[16, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation);
							this.sprDPM_Sheet1.Cells[17, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation);
							this.sprDPM_Sheet1.Cells[18, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset);
							this.sprDPM_Sheet1.Cells[19, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50);
							// Row 20 is the highest row any case writes. With column 4 the highest
							// column, the sheet needs at least 21 rows and 5 columns for these
							// indexes.
							this.sprDPM_Sheet1.Cells[20, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay);
						}
							// break ends case 1 and returns control to the for loop, which moves
							// on to col 2. C# does not allow one case to fall through into the
							// next.
							break;
						case 2:
						{
							// A null Rate30 skips only this column. Column 2 then keeps its
							// previous text and the loop continues to the Rate40 column. For
							// example, if the source holds only Rate15 and Rate45, columns 1 and 4
							// are filled and columns 2 and 3 stay as they were.
							if (ITR3.ScheduleDPM.PlantMachinery.Rate30 != null)
							{
								// Same 21-row mapping as case 1, reading from Rate30 instead of
								// Rate15.
								this.sprDPM_Sheet1.Cells[0, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay);
								this.sprDPM_Sheet1.Cells[1, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdjustmentSec115BAC);
								this.sprDPM_Sheet1.Cells[2, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.Total);
								this.sprDPM_Sheet1.Cells[3, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days);
								this.sprDPM_Sheet1.Cells[4, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod);
								this.sprDPM_Sheet1.Cells[5, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt);
								this.sprDPM_Sheet1.Cells[6, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days);
								this.sprDPM_Sheet1.Cells[7, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodLessThan180days);
								this.sprDPM_Sheet1.Cells[8, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt);
								this.sprDPM_Sheet1.Cells[9, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate);
								this.sprDPM_Sheet1.Cells[10, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate);
								this.sprDPM_Sheet1.Cells[11, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions);
								this.sprDPM_Sheet1.Cells[12, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions);
								this.sprDPM_Sheet1.Cells[13, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnAssetLessThan180Days);
								this.sprDPM_Sheet1.Cells[14, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation);
								this.sprDPM_Sheet1.Cells[15, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2);
								this.sprDPM_Sheet1.Cells[16, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation);
								this.sprDPM_Sheet1.Cells[17, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation);
								this.sprDPM_Sheet1.Cells[18, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset);
								this.sprDPM_Sheet1.Cells[19, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50);
								this.sprDPM_Sheet1.Cells[20, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay);
							}
						}
							break;
						case 3:
						{
							// Rate40 fills column 3 under the same null rule and the same row
							// mapping as Rate30.
							if (ITR3.ScheduleDPM.PlantMachinery.Rate40 != null)
							{
								this.sprDPM_Sheet1.Cells[0, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay);
								this.sprDPM_Sheet1.Cells[1, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdjustmentSec115BAC);
								this.sprDPM_Sheet1.Cells[2, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.Total);
								this.sprDPM_Sheet1.Cells[3, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days);
								this.sprDPM_Sheet1.Cells[4, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod);
								this.sprDPM_Sheet1.Cells[5, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt);
								this.sprDPM_Sheet1.Cells[6, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days);
								this.sprDPM_Sheet1.Cells[7, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodLessThan180days);
								this.sprDPM_Sheet1.Cells[8, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt);
								this.sprDPM_Sheet1.Cells[9, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate);
								this.sprDPM_Sheet1.Cells[10, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate);
								this.sprDPM_Sheet1.Cells[11, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions);
								this.sprDPM_Sheet1.Cells[12, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions);
								this.sprDPM_Sheet1.Cells[13, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnAssetLessThan180Days);
								this.sprDPM_Sheet1.Cells[14, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation);
								this.sprDPM_Sheet1.Cells[15, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2);
								this.sprDPM_Sheet1.Cells[16, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation);
								this.sprDPM_Sheet1.Cells[17, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation);
								this.sprDPM_Sheet1.Cells[18, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset);
								this.sprDPM_Sheet1.Cells[19, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50);
								this.sprDPM_Sheet1.Cells[20, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay);
							}
						}
							break;
						case 4:
						{
							// Rate45 fills column 4 under the same null rule, but with a shorter
							// mapping that writes only 13 of the 21 rows.
							if (ITR3.ScheduleDPM.PlantMachinery.Rate45 != null)
							{
								// Rows 0 to 2 match the other columns.
								this.sprDPM_Sheet1.Cells[0, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay);
								this.sprDPM_Sheet1.Cells[1, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.AdjustmentSec115BAC);
								this.sprDPM_Sheet1.Cells[2, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.Total);
								// Row 3 is skipped here. Rows 6, 7, 8, 10, 11, 12 and 13 are never
								// written for this column either, so those eight cells in column 4
								// keep their earlier text. The fields that fill them in the other
								// columns are not read from Rate45.
								this.sprDPM_Sheet1.Cells[4, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod);
								this.sprDPM_Sheet1.Cells[5, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt);
								// The mapping jumps from row 5 to row 9; rows 6 to 8 stay
								// untouched in this column.
								this.sprDPM_Sheet1.Cells[9, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate);
								// Row 14 takes TotalDepreciation as stored, even though rows 10 to
								// 13 are left unfilled for this column.
								this.sprDPM_Sheet1.Cells[14, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation);
								this.sprDPM_Sheet1.Cells[15, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2);
								this.sprDPM_Sheet1.Cells[16, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation);
								this.sprDPM_Sheet1.Cells[17, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation);
								this.sprDPM_Sheet1.Cells[18, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset);
								this.sprDPM_Sheet1.Cells[19, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50);
								// Rows 15 to 20 match the other columns, so the closing rows line
								// up across all four rates.
								this.sprDPM_Sheet1.Cells[20, Convert.ToInt32(col)].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay);
							}
						}
							// This is the last case. After it, col += 1 makes col 5, the loop test
							// fails and the method returns.
							break;
					}
				}
			}
		}
	}
}
