/*
 * Copies depreciation figures from a parsed return object into three grid sheets on the form: two
 * summary sheets (one per schedule) and one detail sheet laid out by rate. The import routine
 * hands a single root object to these methods, and each method reads its schedule branch and
 * writes one value per fixed row. Blocks that are null are skipped, and the cells they would fill
 * keep whatever value they held before. The two methods touch separate sheets, so they can be
 * called in either order. Neither method reads the grids, so the JSON object is the only source of
 * the values written.
 */
namespace ElveTra
{
    using System;
    using System.Windows.Forms;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;

    [DesignerGenerated()]
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        #region [ * SpreadDPM * ]
        #region [ * IMPORT SPRD DEP *]
        /// <summary>
        /// Fills the summary sheet of the first schedule and then the summary sheet of the second
        /// schedule. The same fixed row layout is used for both: rows 1 to 5 hold the plant and
        /// machinery blocks, rows 7 to 10 hold the building blocks, and rows 11 to 14 hold the
        /// single-value summaries. Rows 0 and 6 are never written here. The parameter is passed by
        /// ref, but the method only reads it and never reassigns it.
        /// </summary>
        private void ImportScheduleDEP_DCG(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6) // Sprd_DEP
        {
            // *** DEP
            int Column = 2;
            // When the whole schedule is null, nothing below runs and the sheet keeps its earlier
            // contents. Information.IsNothing returns true only for a null reference.
            if (Information.IsNothing(ITR6.ScheduleDEP) == false)
            {
                // Conversion.Val turns each field into a Double by reading its leading numeric
                // part. Text "15000" gives 15000 and non-numeric text gives 0, so the cell
                // receives a number rather than text. These five reads sit under the schedule
                // check only, with no separate check on the plant and machinery summary.
                sprDEP_Sheet1.Cells[1, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent);
                sprDEP_Sheet1.Cells[2, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent);
                sprDEP_Sheet1.Cells[3, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent);
                sprDEP_Sheet1.Cells[4, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent);
                sprDEP_Sheet1.Cells[5, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach);
                // The building block is optional. When it is null, rows 7 to 10 are left
                // unchanged, while rows 11 to 14 below are still written.
                if (Information.IsNothing(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary) == false)
                {
                    sprDEP_Sheet1.Cells[7, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent);
                    sprDEP_Sheet1.Cells[8, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent);
                    sprDEP_Sheet1.Cells[9, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent);
                    sprDEP_Sheet1.Cells[10, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng);
                }
                // Rows 11 to 14 each take one scalar summary field directly from the summary
                // object. Unlike the two blocks above, these fields have no inner object to check
                // for null.
                sprDEP_Sheet1.Cells[11, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary);
                sprDEP_Sheet1.Cells[12, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary);
                sprDEP_Sheet1.Cells[13, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.ShipsSummary);
                sprDEP_Sheet1.Cells[14, Column].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation);
            }

            // *** DCG
            Column = 2;
            // The second schedule is skipped as a whole when it is null, independently of whether
            // the first schedule was present.
            if (Information.IsNothing(ITR6.ScheduleDCG) == false)
            {
                // Here the plant and machinery block has its own null check. When that block is
                // missing, rows 1 to 5 of this sheet are left as they were, and the building rows
                // and total rows are still processed.
                if (Information.IsNothing(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG) == false)
                {
                    sprDCG_Sheet1.Cells[1, Column].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent);
                    sprDCG_Sheet1.Cells[2, Column].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent);
                    sprDCG_Sheet1.Cells[3, Column].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    // Row 4 reads the same field as row 3, so both cells always show the same
                    // value.
                    sprDCG_Sheet1.Cells[4, Column].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[5, Column].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach);
                }
                // Same guard as for the first schedule: when the building block is null, rows 7 to
                // 10 keep their earlier contents.
                if (Information.IsNothing(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG) == false)
                {
                    sprDCG_Sheet1.Cells[7, Column].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent);
                    sprDCG_Sheet1.Cells[8, Column].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent);
                    sprDCG_Sheet1.Cells[9, Column].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[10, Column].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng);
                }
                // These four rows assign the fields as they come, without Conversion.Val. The cell
                // therefore stores the field's own value and type instead of a parsed Double,
                // which differs from rows 11 to 14 on the first sheet.
                sprDCG_Sheet1.Cells[11, Column].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, Column].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, Column].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, Column].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }
        #endregion

        #region [ * IMPORT SPRD DPM * ]
        /// <summary>
        /// Fills the detail sheet with one column per rate block. The 15% rate goes to column 1,
        /// 30% to column 2, 40% to column 3 and 45% to column 4. The row order is the same for
        /// every column: opening written-down value, additions, realisations, computed amounts,
        /// depreciation figures, totals and closing value. Row 11 is never written.
        /// </summary>
        private void ImportScheduleDPM(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6) // Sprd_DPM
        {
            // Column 1 belongs to the 15% block. This block is read without a null check on the
            // rate block or its parent objects, unlike the three rate blocks that follow.
            int Column = 1;
            // *** 15%
            sprDPM_Sheet1.Cells[0, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay));
            // Each cell gets text rather than a numeric value. Conversion.Val parses the field to
            // a Double and Convert.ToString formats it with the current culture, so "2500" becomes
            // 2500 and then "2500", and "abc" becomes "0".
            sprDPM_Sheet1.Cells[1, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days));
            sprDPM_Sheet1.Cells[2, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod));
            sprDPM_Sheet1.Cells[3, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt));
            sprDPM_Sheet1.Cells[4, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days));
            sprDPM_Sheet1.Cells[5, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear));
            sprDPM_Sheet1.Cells[6, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt));
            sprDPM_Sheet1.Cells[7, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate));
            sprDPM_Sheet1.Cells[8, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate));
            sprDPM_Sheet1.Cells[9, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
            sprDPM_Sheet1.Cells[10, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions));
            // The row index jumps from 10 to 12, so row 11 of this column keeps whatever it held
            // before. The same gap appears in every rate column.
            sprDPM_Sheet1.Cells[12, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation));
            sprDPM_Sheet1.Cells[13, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2));
            sprDPM_Sheet1.Cells[14, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation));
            sprDPM_Sheet1.Cells[15, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation));
            sprDPM_Sheet1.Cells[16, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset));
            sprDPM_Sheet1.Cells[17, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50));
            sprDPM_Sheet1.Cells[18, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay));
            // *** 30%
            Column = 2;
            // The 30% block is optional. When it is null, all of column 2 keeps its earlier text.
            if (Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate30) == false)
            {
                sprDPM_Sheet1.Cells[0, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[2, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[4, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[5, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[6, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[7, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[8, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[9, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[10, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprDuringYearAdditions));
                // The total in row 12 is copied from the JSON as it stands. It is not added up
                // from rows 7 to 10, so the sheet shows whatever the file says.
                sprDPM_Sheet1.Cells[12, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[18, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay));
            }
            // *** 40%
            Column = 3;
            // Same handling for the 40% block in column 3: it is filled only when that block is
            // present, with the same rows and the same gap at row 11 as the columns before it.
            if (Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate40) == false)
            {
                sprDPM_Sheet1.Cells[0, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[2, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[4, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[5, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[6, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[7, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[8, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[9, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[10, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[12, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[18, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay));
            }
            // *** 45%
            Column = 4;
            // The 45% block writes only 11 of the rows: 0, 2, 3, 7 and 12 to 18. Rows 1, 4, 5, 6,
            // 8, 9 and 10 of column 4 are never written, so they keep their earlier contents even
            // when this block is present.
            if (Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate45) == false)
            {
                sprDPM_Sheet1.Cells[0, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay));
                // The row jumps from 0 to 2 here, and no additions figure is read from this block,
                // unlike the three lower rates.
                sprDPM_Sheet1.Cells[2, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt));
                // Only the full-rate depreciation is copied for this rate. The half-rate and
                // additional depreciation rows written for the other rates have no counterpart
                // here.
                sprDPM_Sheet1.Cells[7, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[12, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50));
                // Closing written-down value for the 45% block. It goes to row 18, the same last
                // row used by every rate column.
                sprDPM_Sheet1.Cells[18, Column].Text = Convert.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay));
            }
        }
        #endregion
        #endregion
    }
}
