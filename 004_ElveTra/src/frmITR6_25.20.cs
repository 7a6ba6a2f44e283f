/*
 * Copies the depreciation schedules of a parsed ITR6 JSON object onto the form's spreadsheet
 * sheets for display. ImportScheduleDEP_DCG fills one column of sprDEP_Sheet1 and sprDCG_Sheet1
 * from the summary blocks of schedules DEP and DCG. ImportScheduleDPM fills sprDPM_Sheet1 with one
 * column per plant-and-machinery rate block. Both methods only write cells: they read nothing back
 * from the sheets and return nothing, so neither depends on the other having run first. Optional
 * blocks are guarded by Information.IsNothing, and a block that is absent leaves its cells with
 * whatever they held before, since nothing is cleared.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;

using System.Resources;
using Syncfusion.DocIO.DLS;
using System.Data.SqlClient;
using BriteRex.API21;
using System.Data.Common;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes the DEP and DCG summaries into column index 2 of their own sheets, using the same
        /// row layout for both (rows 1 to 5, 7 to 10 and 11 to 14); row 6 and row 0 are never
        /// written here. ITR6 is passed by ref but only read. Most values pass through
        /// Conversion.Val, which turns the field into a Double, so a text value such as "1250.75"
        /// lands as 1250.75, an empty string as 0, and "12abc" as 12 because Val stops at the first
        /// character it cannot parse.
        /// </summary>
        private void ImportScheduleDEP_DCG(ref ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // shows j-son schedules DEP and DCG on screen

            short icol = 2;
            // If the return has no DEP schedule, rows 1 to 14 of the DEP sheet are left untouched
            // rather than zeroed.
            if (!Information.IsNothing(ITR6.ScheduleDEP))
            {
                // Inside a present DEP schedule, SummaryFromDeprSch and PlantMachinerySummary are
                // dereferenced without a check, so a null at either level raises a
                // NullReferenceException here. The DEP cells are set through Value, so the sheet
                // receives a number, not text.
                sprDEP_Sheet1.Cells[1, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent);
                sprDEP_Sheet1.Cells[2, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent);
                sprDEP_Sheet1.Cells[3, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent);
                sprDEP_Sheet1.Cells[4, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent);
                sprDEP_Sheet1.Cells[5, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach);
                // The building block is optional; when it is missing, rows 7 to 10 keep their
                // earlier contents while the later rows are still filled.
                if (!Information.IsNothing(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary))
                {
                    sprDEP_Sheet1.Cells[7, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent);
                    sprDEP_Sheet1.Cells[8, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent);
                    sprDEP_Sheet1.Cells[9, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent);
                    sprDEP_Sheet1.Cells[10, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng);
                }
                // FurnitureSummary, IntangibleAssetSummary and ShipsSummary are read as single
                // values here, not as blocks with rate subtotals, and each goes into one row.
                sprDEP_Sheet1.Cells[11, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary);
                sprDEP_Sheet1.Cells[12, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary);
                sprDEP_Sheet1.Cells[13, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.ShipsSummary);
                sprDEP_Sheet1.Cells[14, icol].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation);
            }

            // DCG uses the same column index as DEP, on its own sheet, so the two schedules line
            // up row for row.
            icol = 2;
            // SummaryFromDeprSchCG itself is not checked. Only its plant-and-machinery and
            // building sub-blocks are tested for null below, so a DCG schedule without that
            // summary object fails on the first access.
            if (!Information.IsNothing(ITR6.ScheduleDCG))
            {
                // A missing plant-and-machinery block leaves rows 1 to 5 unchanged and does not
                // stop the building and other rows from being written.
                if (!Information.IsNothing(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG))
                {
                    sprDCG_Sheet1.Cells[1, icol].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent);
                    sprDCG_Sheet1.Cells[2, icol].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent);
                    sprDCG_Sheet1.Cells[3, icol].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[4, icol].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[5, icol].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach);
                }
                // Same pattern as in DEP: rows 7 to 10 come only from a present building block.
                if (!Information.IsNothing(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG))
                {
                    sprDCG_Sheet1.Cells[7, icol].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent);
                    sprDCG_Sheet1.Cells[8, icol].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent);
                    sprDCG_Sheet1.Cells[9, icol].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[10, icol].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng);
                }
                // These four DCG rows are assigned without Conversion.Val. The cell receives the
                // field's value unchanged, in whatever type the JSON class gives it, unlike the
                // numeric Doubles written above.
                sprDCG_Sheet1.Cells[11, icol].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, icol].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, icol].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, icol].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }

        /// <summary>
        /// Writes schedule DPM column by column: the rate 15 block goes to column 1, rate 30 to
        /// column 2, rate 40 to column 3 and rate 45 to column 4. Every cell is set through Text.
        /// The value passes through Conversion.Val and then Conversions.ToString, so a field of
        /// "00150.50" is shown as "150.5" and non-numeric text as "0". Row 11 is never written in
        /// any column. ITR6 is passed by ref but only read.
        /// </summary>
        private void ImportScheduleDPM(ref ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // shows j-son schedule DPM on screen

            short icol = 1;
            // The rate 15 block has no null guard: ScheduleDPM, PlantMachinery, Rate15 and
            // DepreciationDetail must all be present, or the first line throws before any cell is
            // written.
            sprDPM_Sheet1.Cells[0, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay));
            sprDPM_Sheet1.Cells[1, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days));
            sprDPM_Sheet1.Cells[2, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod));
            sprDPM_Sheet1.Cells[3, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt));
            sprDPM_Sheet1.Cells[4, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days));
            sprDPM_Sheet1.Cells[5, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear));
            sprDPM_Sheet1.Cells[6, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt));
            // Rows 7 to 10 hold the depreciation at full rate, at half rate and the two
            // additional-depreciation amounts. Further on, row 12 holds the total.
            sprDPM_Sheet1.Cells[7, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate));
            sprDPM_Sheet1.Cells[8, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate));
            sprDPM_Sheet1.Cells[9, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
            sprDPM_Sheet1.Cells[10, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions));
            // The row index jumps from 10 to 12 here, so row 11 of the sheet keeps whatever it
            // held; the same gap appears in every rate column below.
            sprDPM_Sheet1.Cells[12, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation));
            sprDPM_Sheet1.Cells[13, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2));
            sprDPM_Sheet1.Cells[14, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation));
            sprDPM_Sheet1.Cells[15, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation));
            sprDPM_Sheet1.Cells[16, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset));
            sprDPM_Sheet1.Cells[17, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50));
            sprDPM_Sheet1.Cells[18, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay));

            // Rate 30 is optional. When it is absent, column 2 is left as it was, and later
            // columns are still processed because each rate is checked independently.
            icol = 2;
            // Only the rate block is tested; if the rate block is present, its DepreciationDetail
            // is dereferenced unchecked, the same as for rate 15.
            if (!Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate30))
            {
                sprDPM_Sheet1.Cells[0, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[2, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[4, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[5, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[6, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[7, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[8, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[9, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[10, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[12, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[18, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay));
            }

            // Rate 40 follows the same row mapping as rates 15 and 30, into column 3.
            icol = 3;
            if (!Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate40))
            {
                sprDPM_Sheet1.Cells[0, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[1, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                sprDPM_Sheet1.Cells[2, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[4, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                sprDPM_Sheet1.Cells[5, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                sprDPM_Sheet1.Cells[6, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt));
                sprDPM_Sheet1.Cells[7, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate));
                sprDPM_Sheet1.Cells[8, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                sprDPM_Sheet1.Cells[9, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions));
                sprDPM_Sheet1.Cells[10, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprDuringYearAdditions));
                sprDPM_Sheet1.Cells[12, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[18, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay));
            }

            // Rate 45 writes a shorter row set than the other rates: rows 0, 2, 3, 7 and 12 to 18
            // only.
            icol = 4;
            if (!Information.IsNothing(ITR6.ScheduleDPM.PlantMachinery.Rate45))
            {
                // Rows 1, 4, 5, 6, 8, 9 and 10 of column 4 are not assigned anywhere in this
                // block, so they retain any earlier content. The rate 45 columns therefore carry
                // no additions figures split by the 180-day period, no half-rate amounts and no
                // additional depreciation.
                sprDPM_Sheet1.Cells[0, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay));
                sprDPM_Sheet1.Cells[2, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod));
                sprDPM_Sheet1.Cells[3, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt));
                sprDPM_Sheet1.Cells[7, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate));
                // The closing rows 12 to 18 match the other rates exactly, so the totals,
                // disallowance, net and proportionate aggregate, transfer expenditure, capital
                // gain and closing written-down value line up across all four columns.
                sprDPM_Sheet1.Cells[12, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation));
                sprDPM_Sheet1.Cells[13, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2));
                sprDPM_Sheet1.Cells[14, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation));
                sprDPM_Sheet1.Cells[15, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation));
                sprDPM_Sheet1.Cells[16, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDPM_Sheet1.Cells[17, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50));
                sprDPM_Sheet1.Cells[18, icol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay));
            }
        }
    }
}
