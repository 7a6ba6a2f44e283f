/*
 * Copies the depreciation schedule of a parsed ITR3 return object into the sprDOA spreadsheet
 * grid, with one asset block per column and one depreciation figure per row. The single method
 * walks the ScheduleDOA tree in a fixed order: Land, three Building rate blocks,
 * FurnitureFittings, IntangibleAssets and Ships. It writes each figure into a cell of
 * sprDOA_Sheet1. The column position and the row order of the fields together form the layout
 * contract, so moving a field or block means changing the matching cell index. Cells whose source
 * block is absent are left as they were, because nothing here clears the sheet first.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra;

public partial class frmITR3_24 : Form
{
    /// <summary>
    /// Fills columns 1 to 7 of sprDOA_Sheet1 from ITR3.ScheduleDOA: column 1 Land, columns 2 to 4
    /// Building at Rate5, Rate10 and Rate40, column 5 FurnitureFittings Rate10, column 6
    /// IntangibleAssets Rate25 and column 7 Ships Rate20. Rows 0 to 15 hold the DepreciationDetail
    /// fields in one fixed order, from WDVFirstDay in row 0 to WDVLastDay in row 15. The parameter
    /// is passed by ref but is only read here; nothing in the method assigns to it.
    /// </summary>
    private void ImportScheduleDOA(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
    {
        // When ScheduleDOA is null the method writes nothing, so the grid keeps whatever values it
        // already had rather than being blanked.
        if (!Information.IsNothing(ITR3.ScheduleDOA))
        {
            // Information.IsNothing returns true for a null reference, so this skips Land when the
            // JSON had no Land block.
            if (!Information.IsNothing(ITR3.ScheduleDOA.Land))
            {
                // Land carries only opening and closing written-down values, so only rows 0 and 15
                // of column 1 are set. Rows 1 to 14 of that column are never written by this
                // method.
                sprDOA_Sheet1.Cells[0, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay;
                sprDOA_Sheet1.Cells[15, 1].Value = ITR3.ScheduleDOA.Land.DepreciationDetail.WDVLastDay;
            }

            // The counter is not a local of this method, so the column index set here stays
            // visible to the rest of the class after the call. The loop visits columns 2, 3 and 4,
            // one Building rate block each.
            i = 2;
            do
            {
                // Each branch maps the current column to one Building rate block. Column 2 reads
                // Rate5, column 3 reads Rate10 and column 4 reads Rate40.
                if (i == 2)
                {
                    // Building is tested again inside every branch, so a missing Building block
                    // leaves columns 2 to 4 untouched while the loop still runs through all three
                    // passes.
                    if (!Information.IsNothing(ITR3.ScheduleDOA.Building))
                    {
                        sprDOA_Sheet1.Cells[0, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay;
                        // Rows 1 to 14 follow the same field sequence in every block below. That
                        // sequence runs from additions over 180 days and realisation, through the
                        // full- and half-rate amounts and depreciation, total and disallowed
                        // depreciation, net and proportionate aggregate, and expenditure on
                        // transfer, to the capital gain. A change to this order must be repeated
                        // in all six blocks to keep the columns aligned.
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
                        // Row 15 is the closing written-down value, the same row that Land uses in
                        // column 1, so the first and last rows line up across every column.
                        sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay;
                    }
                }
                else if (i == 3)
                {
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

                // checked makes an int overflow throw OverflowException instead of wrapping. The
                // counter only ever takes the values 2 to 5 in this loop, so that exception cannot
                // occur here.
                checked
                {
                    // Trace: the passes run with 2, 3 and 4; after the third pass the counter
                    // becomes 5, the test 5 <= 4 fails, and control falls through with all three
                    // Building columns handled.
                    i++;
                }
            } while (i <= 4);

            // The counter is reset to 5 rather than relying on the value 5 left by the loop, which
            // keeps the column choice explicit. Column 5 takes the FurnitureFittings Rate10 block
            // with the same 16-row layout as the Building columns.
            i = 5;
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
            // Row 15 of column 5 gets the FurnitureFittings closing written-down value, which
            // completes that column.
            sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay;
            // Column 6 is reserved for IntangibleAssets at Rate25 and is written only when that
            // block exists. Otherwise the column keeps its previous cell values.
            i = 6;
            if (!Information.IsNothing(ITR3.ScheduleDOA.IntangibleAssets))
            {
                // Same row order as the other rate blocks, from the opening written-down value in
                // row 0.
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
                // Closing written-down value for intangible assets, which ends column 6.
                sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay;
            }

            // Ships fill the last column, 7. The counter is set to 7 before the null test, so
            // after the method it holds 7 whenever ScheduleDOA was present, whether or not Ships
            // existed.
            i = 7;
            // Returning here has the same effect as skipping the block, because nothing follows
            // the Ships section in the method.
            if (Information.IsNothing(ITR3.ScheduleDOA.Ships))
                return;
            // Column 7 takes the Ships Rate20 block with the same row layout as every other rate
            // block.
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
            // Row 15 of column 7 is the last cell this method writes. No totals or derived figures
            // are computed here; every cell is a direct copy of a JSON field.
            sprDOA_Sheet1.Cells[15, i].Value = ITR3.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay;
        }
    }
}
