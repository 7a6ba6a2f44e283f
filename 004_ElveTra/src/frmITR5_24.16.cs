/*
 * Fills the depreciation grid on the form from an imported return object by copying each
 * PlantMachinery rate block into one spreadsheet column. Rate15 always goes to column 1. Rate30,
 * Rate40 and Rate45 go to columns 2, 3 and 4, but only when that block is present. Every block
 * uses the same row order, from WDVFirstDay at row 0 to WDVLastDay at row 20, so a row index names
 * the same field in every column. Each value is passed through Conversion.Val and turned back into
 * text, so the grid gets a formatted number rather than the raw value.
 */
using System.Windows.Forms;
using Newtonsoft.Json;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes only into sprDPM_Sheet1 and never changes ITR5, even though it is taken by ref.
        /// Column 0 is never touched, so whatever it holds stays as it is. A column whose rate
        /// block is absent keeps its earlier text, because nothing clears it first. Calling this
        /// twice with different data can therefore leave stale values in columns 2 to 4.
        /// </summary>
        private void ImportScheduleDPM(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Col is a short that is reused for each rate block and cast to int for the cell
            // indexer. Each block sets it before writing, so the block that follows it always
            // writes to that column.
            short Col = 1;
            // The Rate15 block and its DepreciationDetail are read with no null check, unlike the
            // blocks below, so the caller must supply both. For a string value, Conversion.Val
            // reads only the leading numeric part and Conversions.ToString renders the resulting
            // double. For example, "1500.00" is shown as "1500", "1500abc" as "1500", and text
            // with no leading number as "0".
            sprDPM_Sheet1.Cells[0, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay));
            sprDPM_Sheet1.Cells[1, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdjustmentSec115BAC));
            // Row 2 holds the Total field as it is stored in the imported object. It is copied as
            // it is, not summed from rows 0 and 1, so the grid shows whatever total the source
            // carried.
            sprDPM_Sheet1.Cells[2, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.Total));
            sprDPM_Sheet1.Cells[3, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days));
            sprDPM_Sheet1.Cells[4, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod));
            // Rows 5 and 8 carry the amounts that the full-rate and half-rate figures in rows 9
            // and 10 relate to. The order of the writes does not matter, because each line sets a
            // different cell on its own.
            sprDPM_Sheet1.Cells[5, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt));
            sprDPM_Sheet1.Cells[6, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days));
            sprDPM_Sheet1.Cells[7, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear));
            sprDPM_Sheet1.Cells[8, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt));
            sprDPM_Sheet1.Cells[9, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate));
            sprDPM_Sheet1.Cells[10, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate));
            sprDPM_Sheet1.Cells[11, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
            sprDPM_Sheet1.Cells[12, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions));
            sprDPM_Sheet1.Cells[13, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions));
            // Row 14 is copied from TotalDepreciation. It is not computed from rows 9 to 13, so if
            // the source totals disagree with their parts, the grid shows that mismatch.
            sprDPM_Sheet1.Cells[14, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation));
            sprDPM_Sheet1.Cells[15, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2));
            sprDPM_Sheet1.Cells[16, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation));
            sprDPM_Sheet1.Cells[17, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation));
            sprDPM_Sheet1.Cells[18, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset));
            sprDPM_Sheet1.Cells[19, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50));
            // Row 20 is the last row written for any block, so the grid layout is expected to have
            // at least 21 rows and 5 columns for these indexes to be valid.
            sprDPM_Sheet1.Cells[20, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay));
            // From here on, each optional rate block writes to its own column. Col is set before
            // the null check, so an absent block simply leaves that column alone.
            Col = 2;
            // The "is object" test is a plain null check on the rate block. Only the block is
            // checked, not its DepreciationDetail, so a present block must also carry its detail
            // object.
            if ((ITR5.ScheduleDPM.PlantMachinery.Rate30 is object))
            {
                // This block repeats the Rate15 mapping row for row, with all 21 rows from 0 to 20
                // filled from the Rate30 detail.
                sprDPM_Sheet1.Cells[0, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdjustmentSec115BAC));
                sprDPM_Sheet1.Cells[2, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.Total));
                sprDPM_Sheet1.Cells[3, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[4, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[5, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[6, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[7, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[8, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[9, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[10, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[11, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[12, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[13, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions));
                sprDPM_Sheet1.Cells[14, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[15, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[16, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[17, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[18, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[19, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[20, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay));
            }

            // Column 3 follows the same pattern for the Rate40 block.
            Col = 3;
            // When Rate40 is missing, column 3 is not written at all, and whatever text it held
            // before this call stays in place.
            if ((ITR5.ScheduleDPM.PlantMachinery.Rate40 is object))
            {
                // The same 21-row mapping is used here as for columns 1 and 2, which keeps every
                // row index tied to the same field across the columns.
                sprDPM_Sheet1.Cells[0, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdjustmentSec115BAC));
                sprDPM_Sheet1.Cells[2, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.Total));
                sprDPM_Sheet1.Cells[3, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[4, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[5, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[6, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[7, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[8, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[9, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[10, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[11, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[12, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[13, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions));
                sprDPM_Sheet1.Cells[14, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[15, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[16, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[17, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[18, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[19, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[20, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay));
            }

            // Column 4 takes Rate45, which fills fewer rows than the other blocks.
            Col = 4;
            // Null check on the Rate45 block, as for columns 2 and 3. Its DepreciationDetail is
            // read without a check once the block is present.
            if ((ITR5.ScheduleDPM.PlantMachinery.Rate45 is object))
            {
                sprDPM_Sheet1.Cells[0, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.AdjustmentSec115BAC));
                // The Rate45 mapping skips row 3 (AdditionsGrThan180Days) and rows 6 to 8
                // (AdditionsLessThan180Days, RealizationPeriodDuringYear, HalfRateDeprAmt). Those
                // cells in column 4 keep any earlier text.
                sprDPM_Sheet1.Cells[2, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.Total));
                sprDPM_Sheet1.Cells[4, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[5, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt));
                // Rows 10 to 13 are also skipped here, so column 4 gets no half-rate depreciation
                // and no Addln rows. Only row 9 (DepreciationAtFullRate) feeds the depreciation
                // figures for this block.
                sprDPM_Sheet1.Cells[9, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate));
                // From row 14 on, Rate45 uses the same rows as the other columns. The totals, the
                // DepDisAllowUs38_2 figure, the aggregate rows and the closing rows all line up
                // across columns 1 to 4.
                sprDPM_Sheet1.Cells[14, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[15, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[16, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[17, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[18, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[19, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50));
                // WDVLastDay goes to row 20, the same closing row as every other block. This is
                // the final write, and the method returns without any recalculation of the sheet.
                sprDPM_Sheet1.Cells[20, (int)Col].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay));
            }
        }
    }
}
