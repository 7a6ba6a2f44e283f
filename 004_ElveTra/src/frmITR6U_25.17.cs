/*
 * Copies depreciation figures from an already deserialized ITR6 return object into three grid
 * sheets, one cell per figure. ImportScheduleDEP_DCG fills column 2 of the DEP and DCG summary
 * sheets. ImportScheduleDPM fills columns 1 to 4 of the DPM sheet, one column per rate block (15,
 * 30, 40, 45). Both methods only read from ITR6 and only write cells; they never clear cells, so a
 * skipped block or row keeps whatever the sheet already showed. Each value passes through the
 * Visual Basic Val function, which reads the leading numeric part of its input, so "12.5" becomes
 * 12.5 and "abc" becomes 0.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// Writes the DEP summary into sprDEP_Sheet1 and the DCG summary into sprDCG_Sheet1, rows 1
        /// to 14 of column 2, skipping row 6 in both. Each schedule is handled only when present,
        /// and the two blocks are independent, so a return with only one schedule still fills that
        /// sheet. ITR6 is passed by ref but is never reassigned here.
        /// </summary>
        private void ImportScheduleDEP_DCG(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // A is the single value column used for every row of both summary sheets.
            short A = 2;
            // With no DEP schedule, the whole DEP sheet is left as it was rather than zeroed.
            if (!Information.IsNothing(ITR6.ScheduleDEP))
            {
                // Plant and machinery rows 1 to 5 are read without their own null check, so
                // ScheduleDEP is expected to carry this summary whenever it is present. Val turns
                // each figure into a Double, so the cell holds a number, and text with no leading
                // digits becomes 0.
                sprDEP_Sheet1.Cells[1, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent);
                sprDEP_Sheet1.Cells[2, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent);
                sprDEP_Sheet1.Cells[3, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent);
                sprDEP_Sheet1.Cells[4, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent);
                sprDEP_Sheet1.Cells[5, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach);
                // The building block is optional. When it is absent, rows 7 to 10 keep their
                // previous contents while rows 11 to 14 below are still written.
                if (!Information.IsNothing(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary))
                {
                    // Rows 7 to 10 hold the building blocks and total, and row 6 between the two
                    // groups is never written.
                    sprDEP_Sheet1.Cells[7, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent);
                    sprDEP_Sheet1.Cells[8, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent);
                    sprDEP_Sheet1.Cells[9, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent);
                    sprDEP_Sheet1.Cells[10, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng);
                }

                // Furniture, intangible assets, ships and the overall total are single values
                // rather than sub-objects, so each goes straight into one row, 11 to 14.
                sprDEP_Sheet1.Cells[11, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary);
                sprDEP_Sheet1.Cells[12, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary);
                sprDEP_Sheet1.Cells[13, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.ShipsSummary);
                sprDEP_Sheet1.Cells[14, A].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation);
            }

            // The DCG sheet uses the same column 2 layout as DEP, so both schedules share the same
            // row numbers.
            A = 2;
            // A missing DCG schedule leaves the DCG sheet untouched, just as the DEP check above
            // does for its sheet.
            if (!Information.IsNothing(ITR6.ScheduleDCG))
            {
                // Unlike the DEP block, the plant and machinery summary is null-checked here too,
                // so either sub-summary may be absent on its own.
                if (!Information.IsNothing(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG))
                {
                    sprDCG_Sheet1.Cells[1, A].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent);
                    sprDCG_Sheet1.Cells[2, A].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent);
                    sprDCG_Sheet1.Cells[3, A].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[4, A].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent);
                    sprDCG_Sheet1.Cells[5, A].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach);
                }

                // Rows 7 to 10 hold the building figures, and row 6 again stays untouched.
                if (!Information.IsNothing(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG))
                {
                    sprDCG_Sheet1.Cells[7, A].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent);
                    sprDCG_Sheet1.Cells[8, A].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent);
                    sprDCG_Sheet1.Cells[9, A].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[10, A].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng);
                }

                // Rows 11 to 14 assign the property values directly, without Val. The cells
                // therefore keep the properties' own type and text rather than a parsed Double,
                // unlike the matching DEP rows.
                sprDCG_Sheet1.Cells[11, A].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, A].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, A].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, A].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }

        /// <summary>
        /// Fills the DPM sheet with one column per plant and machinery rate block: column 1 for
        /// 15%, 2 for 30%, 3 for 40% and 4 for 45%. Rows 0 to 18 follow the same field order in
        /// every column, and row 11 is never written. Only the 30, 40 and 45 blocks are
        /// null-checked; the 15 block and ScheduleDPM itself are read directly, so they must be
        /// present.
        /// </summary>
        private void ImportScheduleDPM(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Column 0 is not written here, so value columns start at 1.
            short A = 1;
            // Each figure goes through Val and back to a string into the cell's Text. The sheet
            // therefore shows a normalised number, so "0045" shows as 45 and an empty or
            // non-numeric value shows as 0.
            sprDPM_Sheet1.Cells[0, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay));
            sprDPM_Sheet1.Cells[1, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days));
            sprDPM_Sheet1.Cells[2, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod));
            sprDPM_Sheet1.Cells[3, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt));
            sprDPM_Sheet1.Cells[4, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days));
            sprDPM_Sheet1.Cells[5, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear));
            sprDPM_Sheet1.Cells[6, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt));
            sprDPM_Sheet1.Cells[7, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate));
            sprDPM_Sheet1.Cells[8, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate));
            sprDPM_Sheet1.Cells[9, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
            sprDPM_Sheet1.Cells[10, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions));
            // Row 11 is skipped, and TotalDepreciation lands in row 12. Rows 12 to 18 carry the
            // totals, disallowance, net and proportionate figures, transfer expenditure, capital
            // gain and the closing written-down value.
            sprDPM_Sheet1.Cells[12, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation));
            sprDPM_Sheet1.Cells[13, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2));
            sprDPM_Sheet1.Cells[14, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation));
            sprDPM_Sheet1.Cells[15, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation));
            sprDPM_Sheet1.Cells[16, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset));
            sprDPM_Sheet1.Cells[17, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50));
            sprDPM_Sheet1.Cells[18, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay));
            // The 30% block goes in column 2. A is set before the null check, but nothing is
            // written when the block is absent, so column 2 keeps its previous contents.
            A = 2;
            // The same nineteen-row layout as the 15% column is repeated, so a field added to one
            // rate block must be added to each block at the same row to keep the columns aligned.
            if (!Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate30))
            {
                sprDPM_Sheet1.Cells[0, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[2, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[4, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[5, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[6, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[7, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[8, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[9, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[10, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[12, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[18, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay));
            }

            // The 40% block goes in column 3, with the same layout and the same handling when the
            // block is absent.
            A = 3;
            if (!Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate40))
            {
                sprDPM_Sheet1.Cells[0, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[2, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[4, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[5, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[6, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[7, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[8, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[9, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[10, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[12, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[18, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay));
            }

            // The 45% block goes in column 4.
            A = 4;
            if (!Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate45))
            {
                // The 45% block writes only rows 0, 2, 3, 7 and 12 to 18. The additions, half-rate
                // and additional-depreciation rows (1, 4, 5, 6, 8, 9, 10) are never set in column
                // 4, so they keep whatever the sheet held.
                sprDPM_Sheet1.Cells[0, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay));
                // Row 1, the additions of more than 180 days, is not read for this rate, so the
                // realisation figure follows the opening value directly.
                sprDPM_Sheet1.Cells[2, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt));
                // Only the full-rate depreciation is carried for this block, in row 7, and row 8
                // (half rate) stays unset in this column.
                sprDPM_Sheet1.Cells[7, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[12, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50));
                // Row 18 holds the closing written-down value for the 45% column, the last row
                // each DPM column fills.
                sprDPM_Sheet1.Cells[18, A].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay));
            }
        }
    }
}
