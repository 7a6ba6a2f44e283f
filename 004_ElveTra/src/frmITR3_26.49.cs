/*
 * Copies the depreciation figures of a loaded ITR3 return's ScheduleDOA into the sprDOA_Sheet1
 * grid, with one asset block per column and one DepreciationDetail field per row. Rows 0 to 15 map
 * to the same sixteen fields in the same order for every block, so each block fills its column
 * from top to bottom. Columns 1 to 7 hold Land, the three Building rates, FurnitureFittings,
 * IntangibleAssets and Ships. The method writes to nothing but the sheet and the form's member i,
 * which it uses as the current column. When Land, Building, IntangibleAssets or Ships is null,
 * that block is skipped and its cells keep whatever they already held, so this import does not
 * clear the grid.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// Reads the ITR3 object and changes only the spreadsheet and i; it never reassigns the ref
        /// parameter. Cells are addressed as Cells[row, column]. Every block except Land sets rows
        /// 0 to 15 in this order: WDVFirstDay, AdditionsGrThan180Days, RealizationTotalPeriod,
        /// FullRateDeprAmt, AdditionsLessThan180Days, RealizationPeriodLessThan180days,
        /// HalfRateDeprAmt, DepreciationAtFullRate, DepreciationAtHalfRate, TotalDepreciation,
        /// DepDisAllowUs38_2, NetAggregateDepreciation, ProportionateAggDepreciation,
        /// ExpdrOnTrforSaleAsset, CapGainUs50, WDVLastDay.
        /// </summary>
        private void ImportScheduleDOA(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // IsNothing is true for a null reference, so a return with no ScheduleDOA leaves the
            // whole sheet untouched and also leaves i at its earlier value.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleDOA))
            {
                // Land fills only column 1, and only its first and last rows; rows 1 to 14 of that
                // column are never written here.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleDOA.Land))
                {
                    // Row 0 holds the opening WDVFirstDay value, matching row 0 of every other
                    // column.
                    sprDOA_Sheet1.Cells[0, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay;
                    // Row 15 holds the closing WDVLastDay value, which lines it up with the last
                    // row written for the other blocks.
                    sprDOA_Sheet1.Cells[15, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVLastDay;
                }

                // i is a member of the form, not a local, so this method overwrites it. Other code
                // that reads i afterwards sees 7 whenever ScheduleDOA was present.
                i = 2;
                // The loop runs exactly three times, for i = 2, 3 and 4, and exits with i = 5. The
                // if-chain below sends each pass to one Building rate, so the loop only steps the
                // column number and does not share any assignment code between passes.
                do
                {
                    // Column 2 takes the Rate5 block. For example, on this pass Cells[9, 2]
                    // receives Rate5's TotalDepreciation.
                    if (i == 2)
                    {
                        // The Building null check is repeated in each branch. When Building is
                        // null, all three passes do nothing and columns 2 to 4 keep their earlier
                        // contents.
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleDOA.Building))
                        {
                            // From here, each row index from 0 to 15 takes the field at the same
                            // position in the row list used for every block.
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
                        // Column 3 takes the Rate10 block, using the same row layout as Rate5. For
                        // example, Cells[14, 3] receives Rate10's CapGainUs50.
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleDOA.Building))
                        {
                            // Only the Rate10 source path differs from the branch above; the row
                            // indexes must stay identical so that each row means the same field in
                            // every column.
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
                    else if (i == 4 && !Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleDOA.Building))
                    {
                        // Column 4 takes the Rate40 block. The Building null check here sits in
                        // the else-if condition itself, so a null Building on this pass simply
                        // matches no branch.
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

                    // checked raises OverflowException on int overflow. i only reaches 5 here, so
                    // the check never fires during this loop.
                    i = checked(i + 1);
                }
                while (i <= 4);

                // This assignment sets i to 5 outright. The loop already leaves i at 5, and
                // setting it here keeps the FurnitureFittings column fixed whatever the loop ends
                // with.
                i = 5;
                // FurnitureFittings Rate10 fills column 5. This block is written without a null
                // check of its own, unlike the blocks around it.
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
                // Row 15 closes column 5 with WDVLastDay, the same closing row used for every
                // column.
                sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay;
                // Column 6 is set before the null test, so i moves to 6 even when IntangibleAssets
                // is absent.
                i = 6;
                // When IntangibleAssets is null, column 6 keeps its earlier values.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleDOA.IntangibleAssets))
                {
                    // IntangibleAssets is read only at Rate25, which fills column 6 rows 0 to 15
                    // in the standard order.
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

                // Column 7 is the last column this method writes. i stays at 7 after the method
                // returns, whether or not Ships is present.
                i = 7;
                // When Ships is null, column 7 keeps its earlier values.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleDOA.Ships))
                {
                    // Ships is read only at Rate20. For example, Cells[0, 7] receives its
                    // WDVFirstDay and Cells[15, 7] its WDVLastDay.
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
                    // This is the last cell the method writes; no totals or cross-column sums are
                    // computed here, only copies of the source values.
                    sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay;
                }
            }
        }
    }
}
