/*
 * Fills the depreciation grid on this form from a parsed return object. Each asset block's
 * DepreciationDetail becomes one column of sprDOA_Sheet1, and the sixteen detail fields go to rows
 * 0 to 15 in the same order in every block. Column 1 holds Land, columns 2 to 4 the three Building
 * rates, 5 FurnitureFittings, 6 IntangibleAssets and 7 Ships. Blocks are tested for null only at
 * the container level. A skipped block leaves its column as it was, because no cell is cleared
 * first. The column index is kept in the form member i rather than a local, so its last value
 * outlives the call.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// Copies ITR3.ScheduleDOA into the grid and does nothing when ScheduleDOA is null. ITR3 is
        /// passed by ref but only read, so the caller's reference is never replaced. Any Land,
        /// Building, IntangibleAssets or Ships block that is present must also carry the nested
        /// rate and DepreciationDetail objects read below. If one is missing, a
        /// NullReferenceException stops the import partway, with the earlier columns already
        /// written.
        /// </summary>
        private void ImportScheduleDOA(ref ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Information.IsNothing is true for a null reference, so a return without a
            // depreciation schedule leaves every cell and i untouched.
            if (!Information.IsNothing(ITR3.ScheduleDOA))
            {
                if (!Information.IsNothing(ITR3.ScheduleDOA.Land))
                {
                    // Land contributes only its opening and closing written-down values, to rows 0
                    // and 15 of column 1; rows 1 to 14 of that column are never written here.
                    sprDOA_Sheet1.Cells[0, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay;
                    // Row 15 is the closing-value row in every column, so Land's WDVLastDay lines
                    // up with the other blocks' WDVLastDay.
                    sprDOA_Sheet1.Cells[15, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVLastDay;
                }
                // i doubles as the column index; starting at 2 puts Building Rate5 in the column
                // right after Land.
                i = 2;
                // The do-while body runs exactly three times: i=2 writes Rate5, i=3 writes Rate10
                // and i=4 writes Rate40. Then i becomes 5 and the test i <= 4 ends the loop. Each
                // branch uses i as the column, so changing the start value or the bound shifts
                // which rate lands in which column.
                do
                {
                    if (i == 2)
                    {
                        // Building is tested again on each pass; if it is null all three passes
                        // skip, and columns 2 to 4 keep whatever an earlier import put there.
                        if (!Information.IsNothing(ITR3.ScheduleDOA.Building))
                        {
                            // The sixteen rows follow a fixed order shared by every block:
                            // WDVFirstDay at 0, additions and realizations with their full-rate
                            // and half-rate amounts in rows 1 to 6, depreciation at full rate,
                            // half rate and total in rows 7 to 9, DepDisAllowUs38_2 through
                            // CapGainUs50 in rows 10 to 14, and WDVLastDay at 15. A new row must
                            // be added at the same index in every block to keep the columns
                            // comparable.
                            sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay;
                            sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days;
                            sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod;
                            sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt;
                            sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days;
                            sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodLessThan180days;
                            sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt;
                            sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate;
                            sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate;
                            sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation;
                            sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2;
                            sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation;
                            sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation;
                            sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset;
                            sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50;
                            sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay;
                        }
                    }
                    else if (i == 3)
                    {
                        // Same row layout as the Rate5 branch, read from Rate10 into column 3.
                        if (!Information.IsNothing(ITR3.ScheduleDOA.Building))
                        {
                            sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay;
                            sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days;
                            sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod;
                            sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt;
                            sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days;
                            sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodLessThan180days;
                            sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt;
                            sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate;
                            sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate;
                            sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation;
                            sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2;
                            sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation;
                            sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation;
                            sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset;
                            sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50;
                            sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay;
                        }
                    }
                    else if (i == 4)
                    {
                        // Rate40 goes to column 4, the last column the loop fills.
                        if (!Information.IsNothing(ITR3.ScheduleDOA.Building))
                        {
                            sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay;
                            sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days;
                            sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod;
                            sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt;
                            sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days;
                            sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodLessThan180days;
                            sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt;
                            sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate;
                            sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate;
                            sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation;
                            sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2;
                            sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation;
                            sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation;
                            sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset;
                            sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50;
                            sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay;
                        }
                    }
                    // checked makes an overflow throw OverflowException instead of wrapping; with
                    // i confined to 2 through 5 here it cannot trigger.
                    i = checked(i + 1);
                }
                while (i <= 4);
                // The assignment restates the value the loop already leaves, so column 5 stays
                // correct even if the loop bound is changed.
                i = 5;
                // FurnitureFittings has no null test of its own, so the import requires it
                // whenever ScheduleDOA exists. A null here throws after columns 1 to 4 are already
                // filled. Only its Rate10 detail is read.
                sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay;
                sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days;
                sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod;
                sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt;
                sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days;
                sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodLessThan180days;
                sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt;
                sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate;
                sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate;
                sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation;
                sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2;
                sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation;
                sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation;
                sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset;
                sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50;
                sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay;
                // i is assigned before the null test, so it still moves to 6 and then 7 when
                // IntangibleAssets or Ships is absent. After any call with a schedule present, i
                // is left at 7.
                i = 6;
                // A missing IntangibleAssets block leaves column 6 as it was; only its Rate25
                // detail is read.
                if (!Information.IsNothing(ITR3.ScheduleDOA.IntangibleAssets))
                {
                    // Column 6 receives the same sixteen fields in the same row order as the
                    // Building and FurnitureFittings columns.
                    sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay;
                    sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days;
                    sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod;
                    sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt;
                    sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days;
                    sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodLessThan180days;
                    sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt;
                    sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate;
                    sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate;
                    sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation;
                    sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2;
                    sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation;
                    sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation;
                    sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset;
                    sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50;
                    sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay;
                }
                i = 7;
                // Ships fills the last column, 7, from its Rate20 detail; column 0 of the sheet is
                // never written by this method.
                if (!Information.IsNothing(ITR3.ScheduleDOA.Ships))
                {
                    sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay;
                    sprDOA_Sheet1.Cells[1, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days;
                    sprDOA_Sheet1.Cells[2, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod;
                    sprDOA_Sheet1.Cells[3, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt;
                    sprDOA_Sheet1.Cells[4, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days;
                    sprDOA_Sheet1.Cells[5, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodLessThan180days;
                    sprDOA_Sheet1.Cells[6, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt;
                    sprDOA_Sheet1.Cells[7, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate;
                    sprDOA_Sheet1.Cells[8, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate;
                    sprDOA_Sheet1.Cells[9, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation;
                    sprDOA_Sheet1.Cells[10, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2;
                    sprDOA_Sheet1.Cells[11, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation;
                    sprDOA_Sheet1.Cells[12, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation;
                    sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset;
                    sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50;
                    // With this write the closing values of all seven columns sit together in row
                    // 15, and the method returns without reading any cell back.
                    sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay;
                }
            }
        }
    }
}
