/*
 * Copies figures from a parsed return object into three spreadsheet grids on the form. Summary
 * totals go into sprDEP_Sheet1 and sprDCG_Sheet1, and per-rate plant and machinery detail goes
 * into sprDPM_Sheet1. Most values pass through Conversion.Val, which reads a number from the start
 * of the field, so text that does not begin with a number becomes 0. Both methods only write
 * cells, at fixed row and column positions, and they fill different sheets, so neither depends on
 * the other having run first. Cells that belong to an absent section are not touched and keep
 * whatever they held before.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Fills column 2 of sprDEP_Sheet1 and sprDCG_Sheet1 from the summary parts of ScheduleDEP
        /// and ScheduleDCG. Rows 0 and 6 of both sheets are never written here, so their contents
        /// stay as they were.
        /// </summary>
        private void ImportScheduleDEP_DCG(ref ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Only column 2 receives imported figures; no other column of either sheet is written
            // by this method.
            short Index = 2;
            // ScheduleDEP is optional: when it is null, the whole DEP column is left unchanged.
            // Inside, SummaryFromDeprSch and PlantMachinerySummary are read without a check, so
            // both must be present whenever ScheduleDEP is, or the first assignment throws.
            if ((ITR6.ScheduleDEP != null))
            {
                // Rows 1 to 5 take the four block totals and the plant total. Conversion.Val turns
                // each field into a double; for example, the text "12500.50" becomes 12500.5, and
                // "1,200" is read only up to the comma, giving 1.
                sprDEP_Sheet1.Cells[1, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent);
                sprDEP_Sheet1.Cells[2, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent);
                sprDEP_Sheet1.Cells[3, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent);
                sprDEP_Sheet1.Cells[4, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent);
                sprDEP_Sheet1.Cells[5, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach);
                // Building figures go to rows 7 to 10. When BuildingSummary is null, those cells
                // keep their earlier values instead of being set to 0.
                if ((ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary != null))
                {
                    sprDEP_Sheet1.Cells[7, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent);
                    sprDEP_Sheet1.Cells[8, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent);
                    sprDEP_Sheet1.Cells[9, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent);
                    sprDEP_Sheet1.Cells[10, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng);
                }
                // Rows 11 to 14 are written whenever ScheduleDEP exists, whether or not
                // BuildingSummary was present.
                sprDEP_Sheet1.Cells[11, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary);
                sprDEP_Sheet1.Cells[12, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary);
                sprDEP_Sheet1.Cells[13, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.ShipsSummary);
                sprDEP_Sheet1.Cells[14, (int)Index].Value = Conversion.Val(ITR6.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation);
            }
            // Resets the index to the same column used for the DEP sheet, so the two sheets line
            // up column for column and the DCG block does not depend on anything above it.
            Index = 2;
            // ScheduleDCG is handled like ScheduleDEP, except that the plant and machinery part is
            // also null-checked, so a DCG section with only building or other figures still
            // imports. SummaryFromDeprSchCG itself is read unchecked and must be present when
            // ScheduleDCG is.
            if ((ITR6.ScheduleDCG != null))
            {
                // Without PlantMachinerySummaryCG, rows 1 to 5 keep their earlier contents.
                if ((ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG != null))
                {
                    sprDCG_Sheet1.Cells[1, (int)Index].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent);
                    sprDCG_Sheet1.Cells[2, (int)Index].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent);
                    sprDCG_Sheet1.Cells[3, (int)Index].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[4, (int)Index].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[5, (int)Index].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach);
                }
                // The same rule applies to rows 7 to 10: a null BuildingSummaryCG leaves them as
                // they were.
                if ((ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG != null))
                {
                    sprDCG_Sheet1.Cells[7, (int)Index].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent);
                    sprDCG_Sheet1.Cells[8, (int)Index].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent);
                    sprDCG_Sheet1.Cells[9, (int)Index].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent);
                    sprDCG_Sheet1.Cells[10, (int)Index].Value = Conversion.Val(ITR6.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng);
                }
                // These four rows take the fields as they are, without Conversion.Val. Each cell's
                // Value therefore gets the field's own value and type rather than a parsed double,
                // and a null field assigns null to the cell.
                sprDCG_Sheet1.Cells[11, (int)Index].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, (int)Index].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, (int)Index].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, (int)Index].Value = ITR6.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }

        /// <summary>
        /// Fills sprDPM_Sheet1 with one column per plant and machinery rate block: Rate15 in column
        /// 1, Rate30 in 2, Rate40 in 3 and Rate45 in 4. Rows 0 to 10 and 12 to 18 hold the
        /// DepreciationDetail fields in one fixed order for every block. Cells are set through
        /// Text, so each number is parsed by Conversion.Val and then formatted back with ToString.
        /// This normalises the text: "0150" becomes "150" and an empty field becomes "0".
        /// </summary>
        private void ImportScheduleDPM(ref ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short Index;
            // Rate15 has no null check, so ScheduleDPM, PlantMachinery, Rate15 and its
            // DepreciationDetail must all be present. If any is missing, the method throws on the
            // first assignment, before any column is written.
            Index = 1;
            // Double.ToString formats with the current culture, so under a culture that uses a
            // comma decimal separator, a value of 1500.5 is written as "1500,5".
            sprDPM_Sheet1.Cells[0, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay).ToString();
            sprDPM_Sheet1.Cells[1, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days).ToString();
            sprDPM_Sheet1.Cells[2, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod).ToString();
            sprDPM_Sheet1.Cells[3, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt).ToString();
            sprDPM_Sheet1.Cells[4, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days).ToString();
            sprDPM_Sheet1.Cells[5, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear).ToString();
            sprDPM_Sheet1.Cells[6, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt).ToString();
            sprDPM_Sheet1.Cells[7, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate).ToString();
            sprDPM_Sheet1.Cells[8, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate).ToString();
            sprDPM_Sheet1.Cells[9, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions).ToString();
            sprDPM_Sheet1.Cells[10, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions).ToString();
            // Row 11 is skipped in every column; rows 10 and 12 are written around it.
            sprDPM_Sheet1.Cells[12, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation).ToString();
            sprDPM_Sheet1.Cells[13, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2).ToString();
            sprDPM_Sheet1.Cells[14, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation).ToString();
            sprDPM_Sheet1.Cells[15, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation).ToString();
            sprDPM_Sheet1.Cells[16, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
            sprDPM_Sheet1.Cells[17, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50).ToString();
            sprDPM_Sheet1.Cells[18, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay).ToString();

            // Rates 30, 40 and 45 are optional. A null block leaves its column as it was, so
            // figures from an earlier import can remain beside new ones.
            Index = 2;
            // Only Rate30 itself is checked; its DepreciationDetail is read unchecked and must
            // exist whenever Rate30 does.
            if ((ITR6.ScheduleDPM.PlantMachinery.Rate30 != null))
            {
                sprDPM_Sheet1.Cells[0, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVFirstDay).ToString();
                sprDPM_Sheet1.Cells[1, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsGrThan180Days).ToString();
                sprDPM_Sheet1.Cells[2, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationTotalPeriod).ToString();
                sprDPM_Sheet1.Cells[3, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.FullRateDeprAmt).ToString();
                sprDPM_Sheet1.Cells[4, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AdditionsLessThan180Days).ToString();
                sprDPM_Sheet1.Cells[5, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.RealizationPeriodDuringYear).ToString();
                sprDPM_Sheet1.Cells[6, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.HalfRateDeprAmt).ToString();
                sprDPM_Sheet1.Cells[7, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtFullRate).ToString();
                sprDPM_Sheet1.Cells[8, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepreciationAtHalfRate).ToString();
                sprDPM_Sheet1.Cells[9, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprOnGT180DayAdditions).ToString();
                sprDPM_Sheet1.Cells[10, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.AddlnDeprDuringYearAdditions).ToString();
                sprDPM_Sheet1.Cells[12, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.TotalDepreciation).ToString();
                sprDPM_Sheet1.Cells[13, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.DepDisAllowUs38_2).ToString();
                sprDPM_Sheet1.Cells[14, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.NetAggregateDepreciation).ToString();
                sprDPM_Sheet1.Cells[15, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ProportionateAggDepreciation).ToString();
                sprDPM_Sheet1.Cells[16, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                sprDPM_Sheet1.Cells[17, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.CapGainUs50).ToString();
                sprDPM_Sheet1.Cells[18, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate30.DepreciationDetail.WDVLastDay).ToString();
            }
            // Column 3 uses the same row layout as columns 1 and 2, so a field keeps the same row
            // whichever rate block it comes from.
            Index = 3;
            if ((ITR6.ScheduleDPM.PlantMachinery.Rate40 != null))
            {
                sprDPM_Sheet1.Cells[0, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVFirstDay).ToString();
                sprDPM_Sheet1.Cells[1, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsGrThan180Days).ToString();
                sprDPM_Sheet1.Cells[2, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationTotalPeriod).ToString();
                sprDPM_Sheet1.Cells[3, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.FullRateDeprAmt).ToString();
                sprDPM_Sheet1.Cells[4, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AdditionsLessThan180Days).ToString();
                sprDPM_Sheet1.Cells[5, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.RealizationPeriodDuringYear).ToString();
                sprDPM_Sheet1.Cells[6, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.HalfRateDeprAmt).ToString();
                sprDPM_Sheet1.Cells[7, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtFullRate).ToString();
                sprDPM_Sheet1.Cells[8, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepreciationAtHalfRate).ToString();
                sprDPM_Sheet1.Cells[9, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprOnGT180DayAdditions).ToString();
                sprDPM_Sheet1.Cells[10, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.AddlnDeprDuringYearAdditions).ToString();
                sprDPM_Sheet1.Cells[12, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.TotalDepreciation).ToString();
                sprDPM_Sheet1.Cells[13, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.DepDisAllowUs38_2).ToString();
                sprDPM_Sheet1.Cells[14, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.NetAggregateDepreciation).ToString();
                sprDPM_Sheet1.Cells[15, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ProportionateAggDepreciation).ToString();
                sprDPM_Sheet1.Cells[16, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                sprDPM_Sheet1.Cells[17, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.CapGainUs50).ToString();
                sprDPM_Sheet1.Cells[18, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate40.DepreciationDetail.WDVLastDay).ToString();
            }
            // Column 4 gets a reduced set of rows: 0, 2, 3, 7 and 12 to 18.
            Index = 4;
            // As with the other optional blocks, only Rate45 is null-checked and its
            // DepreciationDetail is read unchecked.
            if ((ITR6.ScheduleDPM.PlantMachinery.Rate45 != null))
            {
                sprDPM_Sheet1.Cells[0, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay).ToString();
                // Rows 1, 4, 5, 6, 8, 9 and 10 are never written for Rate45. Those cells in column
                // 4 keep whatever they held before the import.
                sprDPM_Sheet1.Cells[2, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod).ToString();
                sprDPM_Sheet1.Cells[3, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt).ToString();
                sprDPM_Sheet1.Cells[7, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate).ToString();
                // Row 12 carries the block's TotalDepreciation here as in the other columns, so
                // totals across the sheet stay in one row for every rate.
                sprDPM_Sheet1.Cells[12, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation).ToString();
                sprDPM_Sheet1.Cells[13, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2).ToString();
                sprDPM_Sheet1.Cells[14, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation).ToString();
                sprDPM_Sheet1.Cells[15, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation).ToString();
                sprDPM_Sheet1.Cells[16, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset).ToString();
                sprDPM_Sheet1.Cells[17, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50).ToString();
                sprDPM_Sheet1.Cells[18, (int)Index].Text = Conversion.Val(ITR6.ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay).ToString();
            }
        }
    }

}
