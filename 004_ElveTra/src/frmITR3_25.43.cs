/*
 * Copies depreciation figures from a deserialized ITR3 object into the sprDPM spreadsheet on this
 * form, one column per depreciation block. ImportScheduleDPM reads ITR3.ScheduleDPM.PlantMachinery
 * and writes text into sprDPM_Sheet1, so the grid is the only state it changes; it returns nothing
 * and reads the object without altering it. Columns 1 to 4 receive the Rate15, Rate30, Rate40 and
 * Rate45 blocks in that order, and rows 0 to 20 hold the same field in every column. The method
 * only overwrites cells, so any cell it skips keeps whatever text was there before the call.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills sheet cells from ITR3; although ITR3 is passed by ref, the method never reassigns
        /// it or any of its members, so the caller's object is unchanged. The code addresses rows 0
        /// to 20 and columns 1 to 4 directly, so the sheet must already have at least 21 rows and 5
        /// columns when this runs.
        /// </summary>
        private void ImportScheduleDPM(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {

            // When ScheduleDPM is missing the whole import is skipped and the grid is left exactly
            // as it was, including any values from an earlier import.
            if (Information.IsNothing(ITR3.ScheduleDPM) == false)
            {
                // The loop bound of 4 matches the four case labels below; adding another block
                // means raising this bound and adding a case, or the new case is never reached.
                var loopTo = (short)4;
                // Rt is both the case selector and the target column index, so column 0 is never
                // written here. For example, Rt = 3 selects case 3 and writes the Rate40 block
                // into column 3.
                for (var Rt = (short)1; Rt <= loopTo; Rt++)
                {
                    // The switch turns each loop pass into one fixed block; a value of Rt with no
                    // matching case would simply fall through and write nothing.
                    switch (Rt)
                    {
                        // Unlike the later cases, this block is read without first testing Rate15
                        // for Nothing.
                        case 1:
                            {
                                // Rows 0 to 20 follow one fixed field order that the three later
                                // cases repeat row for row, so a row index here must stay in step
                                // with the same row in columns 2, 3 and 4.
                                sprDPM_Sheet1.Cells[0, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay);
                                sprDPM_Sheet1.Cells[1, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdjustmentSec115BAC);
                                // Row 2 takes the Total field from the object as it stands;
                                // nothing in this method adds rows 0 and 1 to get it.
                                sprDPM_Sheet1.Cells[2, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.Total);
                                sprDPM_Sheet1.Cells[3, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days);
                                sprDPM_Sheet1.Cells[4, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod);
                                sprDPM_Sheet1.Cells[5, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt);
                                sprDPM_Sheet1.Cells[6, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days);
                                sprDPM_Sheet1.Cells[7, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodLessThan180days);
                                sprDPM_Sheet1.Cells[8, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt);
                                // Rows 9 and 10 hold the full-rate and half-rate depreciation
                                // amounts read from the object, just as rows 5 and 8 hold the
                                // matching base amounts.
                                sprDPM_Sheet1.Cells[9, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate);
                                sprDPM_Sheet1.Cells[10, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate);
                                sprDPM_Sheet1.Cells[11, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions);
                                sprDPM_Sheet1.Cells[12, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions);
                                sprDPM_Sheet1.Cells[13, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnAssetLessThan180Days);
                                // Row 14 is copied from TotalDepreciation directly rather than
                                // summed from rows 9 to 13, so the grid shows whatever the object
                                // carries even if the parts disagree.
                                sprDPM_Sheet1.Cells[14, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation);
                                sprDPM_Sheet1.Cells[15, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2);
                                sprDPM_Sheet1.Cells[16, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation);
                                sprDPM_Sheet1.Cells[17, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation);
                                sprDPM_Sheet1.Cells[18, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset);
                                sprDPM_Sheet1.Cells[19, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50);
                                // Row 20 is the last row this method writes in any column.
                                sprDPM_Sheet1.Cells[20, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay);
                                break;
                            }

                        // Column 2 gets the Rate30 block, using the same 21-row layout as column
                        // 1.
                        case 2:
                            {
                                // If Rate30 is Nothing the whole column is skipped, so column 2
                                // keeps its earlier text and the loop moves on to Rt = 3.
                                if (Information.IsNothing(ITR3.ScheduleDPM.PlantMachinery.Rate30) == false)
                                {
                                    // The row-to-field mapping here is the same as in case 1; only
                                    // the source block differs.
                                    sprDPM_Sheet1.Cells[0, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay);
                                    sprDPM_Sheet1.Cells[1, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdjustmentSec115BAC);
                                    sprDPM_Sheet1.Cells[2, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.Total);
                                    sprDPM_Sheet1.Cells[3, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days);
                                    sprDPM_Sheet1.Cells[4, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod);
                                    sprDPM_Sheet1.Cells[5, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt);
                                    sprDPM_Sheet1.Cells[6, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days);
                                    sprDPM_Sheet1.Cells[7, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodLessThan180days);
                                    sprDPM_Sheet1.Cells[8, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt);
                                    sprDPM_Sheet1.Cells[9, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate);
                                    sprDPM_Sheet1.Cells[10, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate);
                                    sprDPM_Sheet1.Cells[11, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions);
                                    sprDPM_Sheet1.Cells[12, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions);
                                    sprDPM_Sheet1.Cells[13, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnAssetLessThan180Days);
                                    sprDPM_Sheet1.Cells[14, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation);
                                    sprDPM_Sheet1.Cells[15, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2);
                                    sprDPM_Sheet1.Cells[16, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation);
                                    sprDPM_Sheet1.Cells[17, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation);
                                    sprDPM_Sheet1.Cells[18, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset);
                                    sprDPM_Sheet1.Cells[19, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50);
                                    sprDPM_Sheet1.Cells[20, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay);
                                }

                                break;
                            }

                        // Column 3 gets the Rate40 block with the full 21-row layout.
                        case 3:
                            {
                                // A missing Rate40 leaves column 3 untouched; the loop still
                                // continues to the Rate45 block.
                                if (Information.IsNothing(ITR3.ScheduleDPM.PlantMachinery.Rate40) == false)
                                {
                                    sprDPM_Sheet1.Cells[0, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay);
                                    sprDPM_Sheet1.Cells[1, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdjustmentSec115BAC);
                                    sprDPM_Sheet1.Cells[2, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.Total);
                                    sprDPM_Sheet1.Cells[3, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days);
                                    sprDPM_Sheet1.Cells[4, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod);
                                    sprDPM_Sheet1.Cells[5, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt);
                                    sprDPM_Sheet1.Cells[6, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days);
                                    sprDPM_Sheet1.Cells[7, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodLessThan180days);
                                    sprDPM_Sheet1.Cells[8, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt);
                                    sprDPM_Sheet1.Cells[9, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate);
                                    sprDPM_Sheet1.Cells[10, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate);
                                    sprDPM_Sheet1.Cells[11, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions);
                                    sprDPM_Sheet1.Cells[12, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions);
                                    sprDPM_Sheet1.Cells[13, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnAssetLessThan180Days);
                                    sprDPM_Sheet1.Cells[14, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation);
                                    sprDPM_Sheet1.Cells[15, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2);
                                    sprDPM_Sheet1.Cells[16, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation);
                                    sprDPM_Sheet1.Cells[17, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation);
                                    sprDPM_Sheet1.Cells[18, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset);
                                    sprDPM_Sheet1.Cells[19, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50);
                                    sprDPM_Sheet1.Cells[20, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay);
                                }

                                break;
                            }

                        // Column 4 uses a shorter layout than the other three: only 13 of the 21
                        // rows are written.
                        case 4:
                            {
                                // As with the other optional blocks, a missing Rate45 means no
                                // cell in column 4 changes.
                                if (Information.IsNothing(ITR3.ScheduleDPM.PlantMachinery.Rate45) == false)
                                {
                                    sprDPM_Sheet1.Cells[0, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay);
                                    sprDPM_Sheet1.Cells[1, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.AdjustmentSec115BAC);
                                    sprDPM_Sheet1.Cells[2, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.Total);
                                    // Row 3 is skipped here, so after rows 0 to 2 the write jumps
                                    // to row 4; row 3 of column 4 keeps its prior text.
                                    sprDPM_Sheet1.Cells[4, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod);
                                    // Rows 6, 7 and 8 are also skipped after this line, so the
                                    // next write lands on row 9.
                                    sprDPM_Sheet1.Cells[5, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt);
                                    // Rows 10 to 13 are not written for this block, so the next
                                    // write after row 9 is row 14.
                                    sprDPM_Sheet1.Cells[9, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate);
                                    // From row 14 down to row 20 the mapping matches the other
                                    // columns again, row for row.
                                    sprDPM_Sheet1.Cells[14, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation);
                                    sprDPM_Sheet1.Cells[15, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2);
                                    sprDPM_Sheet1.Cells[16, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation);
                                    sprDPM_Sheet1.Cells[17, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation);
                                    sprDPM_Sheet1.Cells[18, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset);
                                    sprDPM_Sheet1.Cells[19, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50);
                                    // Like the other cases, the last write is row 20; the 8 rows
                                    // this block skips (3, 6 to 8 and 10 to 13) keep whatever text
                                    // they held before the call.
                                    sprDPM_Sheet1.Cells[20, Rt].Text = Conversions.ToString(ITR3.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay);
                                }

                                // After case 4 the loop ends because Rt becomes 5, so the method
                                // returns with columns 1 to 4 filled as far as the source blocks
                                // allow.
                                break;
                            }
                    }
                }
            }
        }
    }
}
