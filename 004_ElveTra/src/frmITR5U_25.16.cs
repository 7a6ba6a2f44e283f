/*
 * Copies the ScheduleDOA part of an ITR5 JSON object into the sprDOA grid on this form, one asset
 * block per sheet column from 1 to 7. Within each column, each DepreciationDetail member goes to a
 * fixed row from 0 to 15, so every column uses the same row layout. Each value is passed through
 * Conversion.Val and then turned back into text, so the grid receives numeric text rather than the
 * raw field contents. The method only writes cells. It does not clear the grid first, so a column
 * whose section is absent keeps whatever it held before the import.
 */
using System.Security.Cryptography;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.CalcEngine;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25
    {
        /// <summary>
        /// Fills the DOA sheet from ITR5.ScheduleDOA and only reads from ITR5, never assigning to
        /// it. Each section is wrapped in an IsNothing check on its own object. A return with no
        /// Ships section, for example, skips that block and leaves column 7 as it was, while the
        /// other columns are still written.
        /// </summary>
        private void ImportScheduleDOA(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            // Curr is the sheet column for the block being written. It is assigned a fixed number
            // before each block rather than incremented, so a skipped block never shifts the
            // columns of the blocks after it.
            var Curr = 1;

            // Land gets only two cells, its WDVFirstDay in row 0 and its WDVLastDay in row 15.
            // Rows 1 to 14 of column 1 are never set here.
            if (Information.IsNothing(ITR5.ScheduleDOA.Land) == false)
            {
                // For text input, Val reads the leading number and stops at the first character it
                // cannot use. "1250" becomes 1250 and is written back as "1250". "1,250" stops at
                // the comma and gives 1. Text with no leading digits gives 0, so the cell shows
                // "0".
                sprDOA_Sheet1.Cells[0, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay));
                // Row 15 holds WDVLastDay in every column, pairing with row 0 for WDVFirstDay, so
                // both ends of each block sit on the same two rows across the sheet.
                sprDOA_Sheet1.Cells[15, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Land.DepreciationDetail.WDVLastDay));
            }
            // Column 2 belongs to the Building Rate5 block whether or not that block is present in
            // the return.
            Curr = 2;
            // Building is tested before Rate5, and && stops at the first false test, so Rate5 is
            // only read once Building is known to exist. If Rate5 alone is absent, column 2 is
            // left as it was.
            if (Information.IsNothing(ITR5.ScheduleDOA.Building) == false && Information.IsNothing(ITR5.ScheduleDOA.Building.Rate5) == false)
            {
                // Rows 0 to 15 follow one fixed order of DepreciationDetail members, and that
                // order is repeated unchanged in all six full blocks below. Any change to the row
                // layout has to be made in every block, or columns will disagree row by row.
                sprDOA_Sheet1.Cells[0, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod));
                // Rows 1 to 3 and rows 4 to 6 form two parallel groups. Each group has additions,
                // then realizations, then an amount. The first group uses the over-180-days and
                // full-rate members, and the second uses the under-180-days and half-rate members.
                sprDOA_Sheet1.Cells[3, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt));
                // Rows 7 and 8 hold the full-rate and half-rate depreciation, and row 9 holds the
                // total. All three are copied as given in the JSON, so the sheet shows row 9
                // exactly as stored, not as the sum of rows 7 and 8.
                sprDOA_Sheet1.Cells[7, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation));
                // Rows 10 to 14 carry the disallowed, net, proportionate, transfer-expense and
                // capital-gain figures in that order. Like every other row, each is copied as
                // given from the JSON with no arithmetic between rows.
                sprDOA_Sheet1.Cells[10, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay));
            }
            // Column 3 takes the Building Rate10 block. The Rate40 block is nested inside the same
            // Building guard, so columns 3 and 4 are only written when a Building section exists.
            Curr = 3;
            if (Information.IsNothing(ITR5.ScheduleDOA.Building) == false)
            {
                sprDOA_Sheet1.Cells[0, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay));
                // Curr moves to 4 only inside the Building block. When Building is absent Curr
                // stays 3 until it is set to 5 below, and no cell is written in between, so the
                // column mapping is unaffected.
                Curr = 4;
                // Rate40 has its own IsNothing check. A Building section without it fills column 3
                // but leaves column 4 holding its earlier text.
                if (Information.IsNothing(ITR5.ScheduleDOA.Building.Rate40) == false)
                {
                    sprDOA_Sheet1.Cells[0, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay));
                    sprDOA_Sheet1.Cells[1, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                    sprDOA_Sheet1.Cells[2, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod));
                    sprDOA_Sheet1.Cells[3, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt));
                    sprDOA_Sheet1.Cells[4, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                    sprDOA_Sheet1.Cells[5, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                    sprDOA_Sheet1.Cells[6, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt));
                    sprDOA_Sheet1.Cells[7, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate));
                    sprDOA_Sheet1.Cells[8, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                    sprDOA_Sheet1.Cells[9, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation));
                    sprDOA_Sheet1.Cells[10, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                    sprDOA_Sheet1.Cells[11, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation));
                    sprDOA_Sheet1.Cells[12, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                    sprDOA_Sheet1.Cells[13, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                    sprDOA_Sheet1.Cells[14, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50));
                    sprDOA_Sheet1.Cells[15, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay));
                }
            }
            // Column 5 receives the FurnitureFittings block, and Rate10 is the only rate read from
            // that section.
            Curr = 5;
            if (Information.IsNothing(ITR5.ScheduleDOA.FurnitureFittings) == false)
            {
                sprDOA_Sheet1.Cells[0, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay));
            }
            // Curr is set inside this guard, unlike the other blocks. With no IntangibleAssets
            // section Curr stays 5, but it is set to 7 before the next write, so no cell lands in
            // the wrong column.
            if (Information.IsNothing(ITR5.ScheduleDOA.IntangibleAssets) == false)
            {
                // Column 6 receives the Rate25 block of IntangibleAssets.
                Curr = 6;
                sprDOA_Sheet1.Cells[0, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50));
                sprDOA_Sheet1.Cells[15, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay));
            }
            // Column 7 is the last column written. It takes the Ships Rate20 block, and nothing
            // after this block touches the sheet.
            Curr = 7;
            if (Information.IsNothing(ITR5.ScheduleDOA.Ships) == false)
            {
                sprDOA_Sheet1.Cells[0, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay));
                sprDOA_Sheet1.Cells[1, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days));
                sprDOA_Sheet1.Cells[2, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod));
                sprDOA_Sheet1.Cells[3, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt));
                sprDOA_Sheet1.Cells[4, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days));
                sprDOA_Sheet1.Cells[5, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear));
                sprDOA_Sheet1.Cells[6, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt));
                sprDOA_Sheet1.Cells[7, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate));
                sprDOA_Sheet1.Cells[8, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate));
                sprDOA_Sheet1.Cells[9, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation));
                sprDOA_Sheet1.Cells[10, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2));
                sprDOA_Sheet1.Cells[11, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation));
                sprDOA_Sheet1.Cells[12, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation));
                sprDOA_Sheet1.Cells[13, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset));
                sprDOA_Sheet1.Cells[14, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50));
                // The method returns after this write. Column 0, rows 1 to 14 of column 1, and the
                // columns of every skipped section all keep whatever text they held before the
                // call.
                sprDOA_Sheet1.Cells[15, Curr].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay));
            }
        }
    }
}
