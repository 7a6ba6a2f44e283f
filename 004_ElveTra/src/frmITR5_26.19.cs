/*
 * Copies the plant-and-machinery depreciation figures of an ITR5 return object into the
 * sprDPM_Sheet1 grid. Each rate block's DepreciationDetail fills one column: Rate15 goes to column
 * 1, Rate30 to column 2, Rate40 to column 3 and Rate45 to column 4. Each field keeps the same row
 * in every column. Each value passes through Conversion.Val before its ToString text is written
 * into a cell. Cells are only ever overwritten and never cleared, so a skipped block or field
 * leaves whatever text the grid already held in those cells.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the grid from ITR5.ScheduleDPM.PlantMachinery and returns nothing. ScheduleDPM,
        /// PlantMachinery, Rate15 and each DepreciationDetail that is reached are dereferenced
        /// without a check, so they must be non-null or the method throws NullReferenceException
        /// partway through. Any columns already written at that point keep their new values.
        /// </summary>
        private void ImportScheduleDPM(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            // Holds the current column index. It is set to 1, 2, 3 or 4 before each rate block and
            // then shared by every cell write in that block. Column 0 is never written here.
            short i;
            i = 1;
            // Conversion.Val turns the field into a double, and ToString writes it back as plain
            // number text. If the field is text, only its leading numeric part is read, and text
            // with no leading number becomes 0. As a worked case, a string value of "12abc" would
            // be shown as 12.
            this.sprDPM_Sheet1.Cells[0, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay).ToString();
            this.sprDPM_Sheet1.Cells[1, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdjustmentSec115BAC).ToString();
            // Rows 0 to 20 follow one fixed field order, and the same order is used for every rate
            // column. A field added or moved must keep its row number in all four blocks, or the
            // columns would no longer line up.
            this.sprDPM_Sheet1.Cells[2, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.Total).ToString();
            this.sprDPM_Sheet1.Cells[3, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days).ToString();
            this.sprDPM_Sheet1.Cells[4, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod).ToString();
            this.sprDPM_Sheet1.Cells[5, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt).ToString();
            this.sprDPM_Sheet1.Cells[6, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days).ToString();
            this.sprDPM_Sheet1.Cells[7, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear).ToString();
            this.sprDPM_Sheet1.Cells[8, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt).ToString();
            // Rows 9 and 10 take the separately supplied full-rate and half-rate depreciation
            // amounts. Nothing is added up here, so each total row holds exactly what the source
            // object carried, even if the parts do not sum to it.
            this.sprDPM_Sheet1.Cells[9, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate).ToString();
            this.sprDPM_Sheet1.Cells[10, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate).ToString();
            this.sprDPM_Sheet1.Cells[11, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions).ToString();
            this.sprDPM_Sheet1.Cells[12, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions).ToString();
            this.sprDPM_Sheet1.Cells[13, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions).ToString();
            // Row 14 is copied as given, like every other row. The grid therefore shows the
            // imported total unchanged, with no recalculation from rows 9 to 13.
            this.sprDPM_Sheet1.Cells[14, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation).ToString();
            this.sprDPM_Sheet1.Cells[15, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2).ToString();
            this.sprDPM_Sheet1.Cells[16, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation).ToString();
            this.sprDPM_Sheet1.Cells[17, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation).ToString();
            this.sprDPM_Sheet1.Cells[18, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
            this.sprDPM_Sheet1.Cells[19, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50).ToString();
            // Row 20 closes the column, so each rate column covers 21 rows, numbered 0 through 20.
            this.sprDPM_Sheet1.Cells[20, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay).ToString();
            // From here on, each rate block sets its column number first, even when its block
            // turns out to be absent. This keeps the column that belongs to each rate fixed,
            // whether or not the rates before it were present.
            i = 2;
            // Rate30 is optional. When it is null the whole block is skipped, and column 2 keeps
            // its previous contents instead of being set to 0.
            if (!Information.IsNothing(ITR5.ScheduleDPM.PlantMachinery.Rate30))
            {
                this.sprDPM_Sheet1.Cells[0, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay).ToString();
                this.sprDPM_Sheet1.Cells[1, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdjustmentSec115BAC).ToString();
                this.sprDPM_Sheet1.Cells[2, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.Total).ToString();
                this.sprDPM_Sheet1.Cells[3, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days).ToString();
                this.sprDPM_Sheet1.Cells[4, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod).ToString();
                this.sprDPM_Sheet1.Cells[5, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt).ToString();
                this.sprDPM_Sheet1.Cells[6, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days).ToString();
                this.sprDPM_Sheet1.Cells[7, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodDuringYear).ToString();
                this.sprDPM_Sheet1.Cells[8, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt).ToString();
                this.sprDPM_Sheet1.Cells[9, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate).ToString();
                this.sprDPM_Sheet1.Cells[10, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate).ToString();
                this.sprDPM_Sheet1.Cells[11, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions).ToString();
                this.sprDPM_Sheet1.Cells[12, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprDuringYearAdditions).ToString();
                this.sprDPM_Sheet1.Cells[13, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions).ToString();
                this.sprDPM_Sheet1.Cells[14, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation).ToString();
                this.sprDPM_Sheet1.Cells[15, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2).ToString();
                this.sprDPM_Sheet1.Cells[16, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation).ToString();
                this.sprDPM_Sheet1.Cells[17, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation).ToString();
                this.sprDPM_Sheet1.Cells[18, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                this.sprDPM_Sheet1.Cells[19, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50).ToString();
                this.sprDPM_Sheet1.Cells[20, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay).ToString();
            }
            // Column 3 is reserved for Rate40 in the same way that column 2 is for Rate30.
            i = 3;
            // This is the same presence check as for Rate30. Only the rate object itself is
            // tested, so a present Rate40 with a null DepreciationDetail would still throw on the
            // first cell.
            if (!Information.IsNothing(ITR5.ScheduleDPM.PlantMachinery.Rate40))
            {
                this.sprDPM_Sheet1.Cells[0, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay).ToString();
                this.sprDPM_Sheet1.Cells[1, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdjustmentSec115BAC).ToString();
                this.sprDPM_Sheet1.Cells[2, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.Total).ToString();
                this.sprDPM_Sheet1.Cells[3, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days).ToString();
                this.sprDPM_Sheet1.Cells[4, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod).ToString();
                this.sprDPM_Sheet1.Cells[5, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt).ToString();
                this.sprDPM_Sheet1.Cells[6, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days).ToString();
                this.sprDPM_Sheet1.Cells[7, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodDuringYear).ToString();
                this.sprDPM_Sheet1.Cells[8, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt).ToString();
                this.sprDPM_Sheet1.Cells[9, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate).ToString();
                this.sprDPM_Sheet1.Cells[10, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate).ToString();
                this.sprDPM_Sheet1.Cells[11, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions).ToString();
                this.sprDPM_Sheet1.Cells[12, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprDuringYearAdditions).ToString();
                this.sprDPM_Sheet1.Cells[13, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions).ToString();
                this.sprDPM_Sheet1.Cells[14, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation).ToString();
                this.sprDPM_Sheet1.Cells[15, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2).ToString();
                this.sprDPM_Sheet1.Cells[16, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation).ToString();
                this.sprDPM_Sheet1.Cells[17, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation).ToString();
                this.sprDPM_Sheet1.Cells[18, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                this.sprDPM_Sheet1.Cells[19, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50).ToString();
                this.sprDPM_Sheet1.Cells[20, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay).ToString();
            }
            // Column 4 receives Rate45, the last rate block.
            i = 4;
            // The Rate45 block writes 13 of the 21 rows.
            if (!Information.IsNothing(ITR5.ScheduleDPM.PlantMachinery.Rate45))
            {
                this.sprDPM_Sheet1.Cells[0, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay).ToString();
                this.sprDPM_Sheet1.Cells[1, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.AdjustmentSec115BAC).ToString();
                this.sprDPM_Sheet1.Cells[2, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.Total).ToString();
                // Row 3 is skipped for Rate45, and so are rows 6, 7, 8 and 10 to 13, which means
                // its column carries none of the half-rate fields. Those cells in column 4 are
                // never set by this method, so they keep any earlier text.
                this.sprDPM_Sheet1.Cells[4, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod).ToString();
                this.sprDPM_Sheet1.Cells[5, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt).ToString();
                // For Rate45 the only depreciation row written before the totals is row 9, the
                // full-rate amount. After it come rows 14 to 20, which are written in the same
                // order as in the other columns.
                this.sprDPM_Sheet1.Cells[9, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate).ToString();
                this.sprDPM_Sheet1.Cells[14, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation).ToString();
                this.sprDPM_Sheet1.Cells[15, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2).ToString();
                this.sprDPM_Sheet1.Cells[16, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation).ToString();
                this.sprDPM_Sheet1.Cells[17, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation).ToString();
                this.sprDPM_Sheet1.Cells[18, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                this.sprDPM_Sheet1.Cells[19, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50).ToString();
                // This is the last cell written for column 4. Nothing is recalculated or refreshed
                // here, so any totals or formulas that depend on these cells are left to whatever
                // the grid or its callers do.
                this.sprDPM_Sheet1.Cells[20, i].Text = Conversion.Val(ITR5.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay).ToString();
            }
        }
    }
}
