/*
 * Copies the depreciation schedule of a loaded ITR3 return object into the sprDOA_Sheet1 grid of
 * the form, with one column per asset block and rate and one row per depreciation figure.
 * ImportScheduleDOA is the only method here and it only reads the return object. It writes columns
 * in a fixed order: Land in column 1, Building at three rates in columns 2 to 4, FurnitureFittings
 * in column 5, IntangibleAssets in column 6 and Ships in column 7. It steps through those columns
 * with the class member i, so i is left changed after the call.
 */
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.DocIO;
using Syncfusion.Pdf;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR3_25MainJson;
using Microsoft.Win32;
using SHDocVw;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Writes values straight into grid cells and returns nothing; the ref parameter is only
        /// read through, never reassigned. Rows 0 to 15 of each column follow one fixed order:
        /// opening written-down value, additions and realisations for the full-rate base, full-rate
        /// amount, the same three figures for the half-rate base, depreciation at full and half
        /// rate, total, disallowed amount, net and proportionate aggregate, expenditure on
        /// transfer, capital gain, and closing written-down value.
        /// </summary>
        private void ImportScheduleDOA(ref ITRJSon.ITR3JSon ITR3)
        {
            // When the whole schedule is null nothing is written, so the grid keeps whatever it
            // held before, including figures from an earlier import.
            if (!Information.IsNothing(ITR3.ScheduleDOA))
            {
                // A null block only skips its own column; later columns are still filled, and the
                // skipped cells keep their earlier values.
                if (!Information.IsNothing(ITR3.ScheduleDOA.Land))
                {
                    // Land fills only row 0, the opening value, and row 15, the closing value;
                    // rows 1 to 14 of column 1 are not touched by this method.
                    sprDOA_Sheet1.Cells[0, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay;
                    sprDOA_Sheet1.Cells[15, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVLastDay;
                }
                // i is not declared in this method, so each value assigned to it here remains
                // visible to other code that reads it after the call.
                i = 2;
                // The loop body runs three times, for i = 2, 3 and 4, and the branches below pick
                // the Building rate for each pass: 2 gives Rate5, 3 gives Rate10 and 4 gives
                // Rate40.
                do
                {
                    // Each branch tests Building again on its own, so when Building is null all
                    // three passes do nothing and columns 2 to 4 stay as they were.
                    if (i == 2)
                    {
                        if (!Information.IsNothing(ITR3.ScheduleDOA.Building))
                        {
                            // Row k of column i receives the k-th figure in the fixed row order,
                            // so the same sixteen assignments repeat for every block with only the
                            // source object changing.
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
                        // Same row mapping as the Rate5 pass, with values taken from Rate10 into
                        // column 3.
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
                    else if (i == 4 && !Information.IsNothing(ITR3.ScheduleDOA.Building))
                    {
                        // Rate40 fills column 4 in the same row order as the other Building rates.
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
                    // checked makes an overflow throw rather than wrap; i only runs from 2 to 5
                    // here, so it cannot overflow. After the pass with i = 4, i becomes 5 and the
                    // while test ends the loop.
                    i = checked(i + 1);
                }
                while (i <= 4);
                // i already equals 5 when the loop ends; this assignment sets it explicitly, so
                // column 5 does not depend on the loop's last value.
                i = 5;
                // FurnitureFittings is read here with no null test of its own, unlike the Land,
                // Building, IntangibleAssets and Ships blocks, which each sit behind one.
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
                // Column 6 is selected before the null test, so i becomes 6 even when
                // IntangibleAssets is absent.
                i = 6;
                if (!Information.IsNothing(ITR3.ScheduleDOA.IntangibleAssets))
                {
                    // Only the Rate25 entry of IntangibleAssets is read, and it fills column 6 in
                    // the fixed row order.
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
                // i ends at 7 whenever the schedule itself is present, whether or not Ships is
                // present.
                i = 7;
                if (!Information.IsNothing(ITR3.ScheduleDOA.Ships))
                {
                    // Ships takes only the Rate20 entry, written to column 7, the last column this
                    // method fills.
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
                    // Row 13 holds the expenditure on transfer and row 14 the capital gain, the
                    // same rows as every other block uses.
                    sprDOA_Sheet1.Cells[13, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset;
                    sprDOA_Sheet1.Cells[14, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50;
                    // Row 15, the closing written-down value, is the last cell written for Ships
                    // and ends the import.
                    sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay;
                }
            }
        }
    }
}
