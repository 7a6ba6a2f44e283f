/*
 * Copies depreciation figures from a deserialized ITR6 return object into three FarPoint
 * spreadsheet sheets on the form. ImportScheduleDEP_DCG fills one column of the DEP and DCG
 * summary sheets. ImportScheduleDPM fills one column of the DPM sheet for each depreciation-rate
 * block. Both methods only read nested objects of ITR6 and write cells; neither clears a sheet
 * first, so any cell they skip keeps what it already held. Most values pass through the Visual
 * Basic Val function before reaching a cell, and optional sub-objects are tested with
 * Information.IsNothing before they are read.
 */
using System.IO.Compression;
using System.Security;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        /// <summary>
        /// Sheet that receives the per-rate depreciation detail in ImportScheduleDPM, with each
        /// rate block in its own column, 1 to 4.
        /// </summary>
        internal virtual SheetView sprDPM_Sheet1 { get; set; }

        /// <summary>
        /// Sheet that receives the ScheduleDCG summary, which ImportScheduleDEP_DCG writes to
        /// column 2.
        /// </summary>
        internal virtual SheetView sprDCG_Sheet1 { get; set; }

        /// <summary>
        /// Sheet that receives the ScheduleDEP summary, which ImportScheduleDEP_DCG writes to
        /// column 2.
        /// </summary>
        internal virtual SheetView sprDEP_Sheet1 { get; set; }

        /// <summary>
        /// Writes the DEP and DCG summaries into column 2 of their sheets, one summary field per
        /// row. Each schedule is skipped whole when it is absent, so a call where both are missing
        /// changes nothing. ITR6 is passed by reference but is only read.
        /// </summary>
        private void ImportScheduleDEP_DCG(ref ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Despite its name, Row is passed as the second index of Cells, which on a SheetView
            // is the column. Every write below stays in column 2 and only the row changes.
            short Row;
            Row = 2;
            // When ScheduleDEP is missing, the entire DEP column is left as it was.
            if (!Information.IsNothing(ITR6.ScheduleDEP))
            {
                // Plant and machinery totals go to rows 1 to 5, and row 0 is not written. Unlike
                // the building block, PlantMachinerySummary has no null test, so a ScheduleDEP
                // here must carry both SummaryFromDeprSch and PlantMachinerySummary. Val reads the
                // leading number of a value's text: "12500.75" gives the Double 12500.75, which
                // becomes the cell Value.
                sprDEP_Sheet1.Cells[1, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent);
                sprDEP_Sheet1.Cells[2, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent);
                sprDEP_Sheet1.Cells[3, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent);
                sprDEP_Sheet1.Cells[4, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent);
                sprDEP_Sheet1.Cells[5, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach);
                // Building totals fill rows 7 to 10 only when BuildingSummary exists. Row 6 is
                // never written, and without this block rows 7 to 10 keep their earlier contents.
                if (!Information.IsNothing(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary))
                {
                    sprDEP_Sheet1.Cells[7, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent);
                    sprDEP_Sheet1.Cells[8, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent);
                    sprDEP_Sheet1.Cells[9, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent);
                    sprDEP_Sheet1.Cells[10, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng);
                }
                // These four fields are passed to Val directly rather than through a nested block,
                // so each fills a single row, 11 to 14. They are written whether or not the
                // building block was present.
                sprDEP_Sheet1.Cells[11, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary);
                sprDEP_Sheet1.Cells[12, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary);
                sprDEP_Sheet1.Cells[13, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.ShipsSummary);
                sprDEP_Sheet1.Cells[14, Row].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation);
            }

            // Column 2 is also the target on the DCG sheet, which uses the same row layout as DEP:
            // rows 1 to 5, 7 to 10 and 11 to 14.
            Row = 2;
            if (!Information.IsNothing(ITR6.ScheduleDCG))
            {
                // Here the plant and machinery block has its own null test, so a DCG summary that
                // lacks it still imports its other rows. SummaryFromDeprSchCG itself has no test
                // and must be present whenever ScheduleDCG is.
                if (!Information.IsNothing(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG))
                {
                    sprDCG_Sheet1.Cells[1, Row].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent);
                    sprDCG_Sheet1.Cells[2, Row].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent);
                    sprDCG_Sheet1.Cells[3, Row].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[4, Row].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[5, Row].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach);
                }

                // Rows 7 to 10 are written only when BuildingSummaryCG exists; otherwise they keep
                // what they held.
                if (!Information.IsNothing(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG))
                {
                    sprDCG_Sheet1.Cells[7, Row].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent);
                    sprDCG_Sheet1.Cells[8, Row].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent);
                    sprDCG_Sheet1.Cells[9, Row].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[10, Row].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng);
                }

                // These four values are assigned as they are, without Val, so each cell gets the
                // property's own value and type rather than a parsed Double.
                sprDCG_Sheet1.Cells[11, Row].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, Row].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, Row].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, Row].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }

        /// <summary>
        /// Writes the plant and machinery depreciation detail into the DPM sheet, one rate block
        /// per column: Rate15 in column 1, Rate30 in column 2, Rate40 in column 3 and Rate45 in
        /// column 4. Within a column, each DepreciationDetail field has a fixed row from 0 to 18.
        /// No block writes row 11.
        /// </summary>
        private void ImportScheduleDPM(ref ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // As in ImportScheduleDEP_DCG, Row is the column index passed to Cells.
            short Row;
            Row = 1;
            // Rate15 has no null test, so ScheduleDPM, PlantMachinery, Rate15 and its
            // DepreciationDetail must all be present. Each value goes through Val, and the cell
            // Text becomes the text of the resulting Double. "2500.50" gives 2500.5. "1,500" gives
            // 1, because Val stops reading at the comma.
            sprDPM_Sheet1.Cells[0, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay));
            sprDPM_Sheet1.Cells[1, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days));
            sprDPM_Sheet1.Cells[2, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod));
            sprDPM_Sheet1.Cells[3, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt));
            sprDPM_Sheet1.Cells[4, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days));
            sprDPM_Sheet1.Cells[5, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear));
            sprDPM_Sheet1.Cells[6, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt));
            sprDPM_Sheet1.Cells[7, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate));
            sprDPM_Sheet1.Cells[8, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate));
            sprDPM_Sheet1.Cells[9, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
            sprDPM_Sheet1.Cells[10, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions));
            // Row 11 is skipped here and in every other block, so whatever that row holds is left
            // alone. The totals resume at row 12 and continue down to WDVLastDay in row 18.
            sprDPM_Sheet1.Cells[12, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation));
            sprDPM_Sheet1.Cells[13, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2));
            sprDPM_Sheet1.Cells[14, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation));
            sprDPM_Sheet1.Cells[15, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation));
            sprDPM_Sheet1.Cells[16, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset));
            sprDPM_Sheet1.Cells[17, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50));
            sprDPM_Sheet1.Cells[18, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay));
            Row = 2;
            // Rate30 is optional, and when it is absent column 2 is left unchanged. Only Rate30
            // itself is tested, so when it exists its DepreciationDetail must also exist.
            if (!Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate30))
            {
                sprDPM_Sheet1.Cells[0, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[2, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[4, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[5, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[6, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[7, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[8, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[9, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[10, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[12, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[18, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay));
            }

            Row = 3;
            // Rate40 fills column 3 with the same row layout as Rate15 and Rate30, and is likewise
            // skipped when absent, leaving column 3 untouched.
            if (!Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate40))
            {
                sprDPM_Sheet1.Cells[0, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[2, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[4, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[5, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[6, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[7, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[8, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[9, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[10, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[12, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[18, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay));
            }

            Row = 4;
            // Rate45 fills column 4 but writes only rows 0, 2, 3, 7 and 12 to 18. Rows 1, 4, 5, 6,
            // 8, 9 and 10 are not written here; in the other columns they hold the additions,
            // during-year realization, half-rate and AddlnDepr fields. In this column they keep
            // any earlier contents.
            if (!Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate45))
            {
                sprDPM_Sheet1.Cells[0, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[2, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[7, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[12, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50));
                // WDVLastDay is the last cell written for Rate45 and ends the method. No figure
                // across the rate columns is computed here, so any column totals on the sheet come
                // from elsewhere.
                sprDPM_Sheet1.Cells[18, Row].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay));
            }
        }
    }
}
