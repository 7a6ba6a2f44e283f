/*
 * Copies the depreciation schedule from a parsed ITR6 JSON object into the sprDOA spreadsheet,
 * with one asset block per column and one depreciation field per row. ImportScheduleDOA takes the
 * blocks in a fixed order: Land in column 1, then Building at the Rate5, Rate10 and Rate40 levels
 * in columns 2 to 4. FurnitureFittings Rate10 goes in column 5, IntangibleAssets Rate25 in column
 * 6 and Ships Rate20 in column 7. Every value passes through Conversion.Val and back to text, so
 * each cell gets the numeric reading of its value. A block found null is skipped and its column
 * keeps whatever it held before, and the method only writes cells, computing no totals.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        #region "PRIVATE METHOD FOR IMPORT"

        /// <summary>
        /// Fills columns 1 to 7 of sprDOA_Sheet1, rows 0 to 15, from ITR6.ScheduleDOA; column 0 is
        /// never touched. Every full block uses the same row layout: 0 is the opening W.D.V and 1
        /// to 6 hold the additions, realizations and full- and half-rate amounts. Rows 7 and 8 hold
        /// depreciation at full and half rate, and 9 the total. Row 10 is DepDisAllowUs38_2, 11 to
        /// 14 hold the aggregate, proportionate, transfer expenditure and CapGainUs50 amounts, and
        /// 15 the closing W.D.V. ScheduleDOA itself is read without a check, so it must be
        /// non-null.
        /// </summary>
        private void ImportScheduleDOA(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // intCol holds the target column and is reassigned before each block, while row
            // indexes are literals, so moving a block to another column means changing only this
            // number.
            int intCol = 1;

            //Land
            if (!(ITR6.ScheduleDOA.Land == null))
            {
                // Land fills only rows 0 and 15, so rows 1 to 14 of column 1 keep whatever the
                // sheet held. Conversion.Val reads the leading numeric part of the value. For
                // example, "2500.75" gives 2500.75, "1,000" gives 1 because Val stops at the
                // comma, and text with no leading digits gives 0, which shows as "0".
                sprDOA_Sheet1.Cells[0, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVFirstDay));
                //W.D.V as on 1.4.
                sprDOA_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Land.DepreciationDetail.WDVLastDay));
                //W.D.V as on 31.3.
            }
            // Columns 2 to 4 take the three Building rate levels in the order Rate5, Rate10,
            // Rate40.
            intCol = 2;
            // Only the rate level is tested and Building itself is read directly, so
            // ScheduleDOA.Building must be non-null even when no Building rate is present;
            // DepreciationDetail under a non-null rate is read without a check too.
            if (!(ITR6.ScheduleDOA.Building.Rate5 == null))
            {
                // A full block writes all sixteen rows, each field once; if Rate5 is null, the
                // whole of column 2 keeps its previous contents.
                sprDOA_Sheet1.Cells[0, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVFirstDay));
                //W.D.V as on 1.4.
                sprDOA_Sheet1.Cells[1, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsGrThan180Days));
                //Additions on assets gr. than 180 days.
                sprDOA_Sheet1.Cells[2, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationTotalPeriod));
                //Realizations during the year.
                sprDOA_Sheet1.Cells[3, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.FullRateDeprAmt));
                //Deprn (S.No.1)x depr. rate as applicable.
                sprDOA_Sheet1.Cells[4, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.AdditionsLessThan180Days));
                //Additions on asstes before 180 days.
                sprDOA_Sheet1.Cells[5, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.RealizationPeriodDuringYear));
                //Realizations during 1st half of the year.
                sprDOA_Sheet1.Cells[6, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.HalfRateDeprAmt));
                //Half of (S.No.1+4-5) x depr. rate as applicable.
                sprDOA_Sheet1.Cells[7, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtFullRate));
                // Row 7 above holds DepreciationAtFullRate and this row 8 holds
                // DepreciationAtHalfRate, both copied as given; nothing here adds rows 3 and 6 or
                // checks them against these.
                sprDOA_Sheet1.Cells[8, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepreciationAtHalfRate));
                // Row 9 takes TotalDepreciation straight from the JSON rather than summing rows 7
                // and 8, so the grid shows whatever total the input carries.
                sprDOA_Sheet1.Cells[9, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.TotalDepreciation));
                //Total
                sprDOA_Sheet1.Cells[10, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.DepDisAllowUs38_2));
                // Row 10 above holds DepDisAllowUs38_2 and row 11 holds NetAggregateDepreciation,
                // both copied as given with no subtraction done here.
                sprDOA_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.NetAggregateDepreciation));
                //Aggregate depr. allowable at full rates.
                sprDOA_Sheet1.Cells[12, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ProportionateAggDepreciation));
                //Proportionate Agg deprn.
                sprDOA_Sheet1.Cells[13, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset));
                //Exptd. on trf. of sales of asset.
                sprDOA_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.CapGainUs50));
                // Row 14 above takes CapGainUs50, and row 15 closes the column with the closing
                // W.D.V, the same row Land uses.
                sprDOA_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate5.DepreciationDetail.WDVLastDay));
                //W.D.V as on 31.3.
            }
            // Column 3 repeats the column 2 layout row for row, for Building Rate10.
            intCol = 3;
            // As with Rate5, a null Rate10 leaves column 3 untouched.
            if (!(ITR6.ScheduleDOA.Building.Rate10 == null))
            {
                // Rows 0 to 6 follow the same field order as column 2; a field added to one block
                // must go at the same row index in every block to keep the columns aligned.
                sprDOA_Sheet1.Cells[0, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVFirstDay));
                //W.D.V as on 1.4.
                sprDOA_Sheet1.Cells[1, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsGrThan180Days));
                //Additions on assets gr. than 180 days.
                sprDOA_Sheet1.Cells[2, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationTotalPeriod));
                //Realizations during the year.
                sprDOA_Sheet1.Cells[3, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.FullRateDeprAmt));
                //Deprn (S.No.1)x depr. rate as applicable.
                sprDOA_Sheet1.Cells[4, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.AdditionsLessThan180Days));
                //Additions on asstes before 180 days.
                sprDOA_Sheet1.Cells[5, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
                //Realizations during 1st half of the year.
                sprDOA_Sheet1.Cells[6, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.HalfRateDeprAmt));
                //Half of (S.No.1+4-5) x depr. rate as applicable.
                sprDOA_Sheet1.Cells[7, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtFullRate));
                // Row 8 carries DepreciationAtHalfRate for Rate10, matching row 8 of every other
                // rate column.
                sprDOA_Sheet1.Cells[8, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepreciationAtHalfRate));
                // TotalDepreciation is copied, not computed from rows 7 and 8.
                sprDOA_Sheet1.Cells[9, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.TotalDepreciation));
                //Total
                sprDOA_Sheet1.Cells[10, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.DepDisAllowUs38_2));
                // NetAggregateDepreciation lands in row 11, under DepDisAllowUs38_2 in row 10.
                sprDOA_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.NetAggregateDepreciation));
                //Aggregate depr. allowable at full rates.
                sprDOA_Sheet1.Cells[12, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ProportionateAggDepreciation));
                //Proportionate Agg deprn.
                sprDOA_Sheet1.Cells[13, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
                //Exptd. on trf. of sales of asset.
                sprDOA_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.CapGainUs50));
                // Closing W.D.V for Rate10; an empty value reads as 0 through Val, so the cell
                // shows "0" rather than staying blank.
                sprDOA_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate10.DepreciationDetail.WDVLastDay));
                //W.D.V as on 31.3.
            }
            // Column 4 is the last Building column and takes Rate40.
            intCol = 4;
            // A null Rate40 leaves column 4 as it was, while Building is again read without its
            // own test.
            if (!(ITR6.ScheduleDOA.Building.Rate40 == null))
            {
                // Same sixteen-row order as columns 2 and 3, starting with the opening W.D.V in
                // row 0.
                sprDOA_Sheet1.Cells[0, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVFirstDay));
                //W.D.V as on 1.4.
                sprDOA_Sheet1.Cells[1, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsGrThan180Days));
                //Additions on assets gr. than 180 days.
                sprDOA_Sheet1.Cells[2, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationTotalPeriod));
                //Realizations during the year.
                sprDOA_Sheet1.Cells[3, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.FullRateDeprAmt));
                //Deprn (S.No.1)x depr. rate as applicable.
                sprDOA_Sheet1.Cells[4, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.AdditionsLessThan180Days));
                //Additions on asstes before 180 days.
                sprDOA_Sheet1.Cells[5, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.RealizationPeriodDuringYear));
                //Realizations during 1st half of the year.
                sprDOA_Sheet1.Cells[6, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.HalfRateDeprAmt));
                //Half of (S.No.1+4-5) x depr. rate as applicable.
                sprDOA_Sheet1.Cells[7, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtFullRate));
                // Half-rate depreciation for Rate40 goes to row 8, the same row as in every rate
                // column.
                sprDOA_Sheet1.Cells[8, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepreciationAtHalfRate));
                // Row 9 takes the total as supplied by the JSON.
                sprDOA_Sheet1.Cells[9, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.TotalDepreciation));
                //Total
                sprDOA_Sheet1.Cells[10, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.DepDisAllowUs38_2));
                // Row 11 holds the net aggregate depreciation for Rate40, copied without
                // adjustment for row 10.
                sprDOA_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.NetAggregateDepreciation));
                //Aggregate depr. allowable at full rates.
                sprDOA_Sheet1.Cells[12, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ProportionateAggDepreciation));
                //Proportionate Agg deprn.
                sprDOA_Sheet1.Cells[13, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.ExpdrOnTrforSaleAsset));
                //Exptd. on trf. of sales of asset.
                sprDOA_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.CapGainUs50));
                // Closing W.D.V for Rate40 ends the Building columns.
                sprDOA_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Building.Rate40.DepreciationDetail.WDVLastDay));
                //W.D.V as on 31.3.
            }
            // Column 5 takes FurnitureFittings Rate10. This block has no null test, so
            // FurnitureFittings, Rate10 and its DepreciationDetail must all be present, or the
            // import throws a NullReferenceException before columns 6 and 7 are written. Columns 1
            // to 4 stay filled.
            intCol = 5;
            // Row 0 gets the opening W.D.V, and the sixteen rows follow the same order as the
            // Building columns.
            sprDOA_Sheet1.Cells[0, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVFirstDay));
            //W.D.V as on 1.4.
            sprDOA_Sheet1.Cells[1, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsGrThan180Days));
            //Additions on assets gr. than 180 days.
            sprDOA_Sheet1.Cells[2, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationTotalPeriod));
            //Realizations during the year.
            sprDOA_Sheet1.Cells[3, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.FullRateDeprAmt));
            //Deprn (S.No.1)x depr. rate as applicable.
            sprDOA_Sheet1.Cells[4, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.AdditionsLessThan180Days));
            //Additions on asstes before 180 days.
            sprDOA_Sheet1.Cells[5, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.RealizationPeriodDuringYear));
            //Realizations during 1st half of the year.
            sprDOA_Sheet1.Cells[6, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.HalfRateDeprAmt));
            //Half of (S.No.1+4-5) x depr. rate as applicable.
            sprDOA_Sheet1.Cells[7, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtFullRate));
            // Row 7 above takes full-rate depreciation and row 8 half-rate, as in the other
            // columns.
            sprDOA_Sheet1.Cells[8, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepreciationAtHalfRate));
            // The total in row 9 is taken from the JSON, not derived from rows 7 and 8.
            sprDOA_Sheet1.Cells[9, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.TotalDepreciation));
            //Total
            sprDOA_Sheet1.Cells[10, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.DepDisAllowUs38_2));
            // Row 11 holds the net aggregate depreciation, below the DepDisAllowUs38_2 amount in
            // row 10.
            sprDOA_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.NetAggregateDepreciation));
            //Aggregate depr. allowable at full rates.
            sprDOA_Sheet1.Cells[12, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ProportionateAggDepreciation));
            //Proportionate Agg deprn.
            sprDOA_Sheet1.Cells[13, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset));
            //Exptd. on trf. of sales of asset.
            sprDOA_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.CapGainUs50));
            // Closing W.D.V for furniture fills row 15 of column 5.
            sprDOA_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail.WDVLastDay));
            //W.D.V as on 31.3.
            intCol = 6;
            // Column 6 takes IntangibleAssets at the Rate25 level; only IntangibleAssets is
            // tested, so when it is present it must carry Rate25 and its DepreciationDetail.
            if (!(ITR6.ScheduleDOA.IntangibleAssets == null))
            {
                // Rows 0 to 15 follow the same field order as the other full blocks.
                sprDOA_Sheet1.Cells[0, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVFirstDay));
                //W.D.V as on 1.4.
                sprDOA_Sheet1.Cells[1, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsGrThan180Days));
                //Additions on assets gr. than 180 days.
                sprDOA_Sheet1.Cells[2, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationTotalPeriod));
                //Realizations during the year.
                sprDOA_Sheet1.Cells[3, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.FullRateDeprAmt));
                //Deprn (S.No.1)x depr. rate as applicable.
                sprDOA_Sheet1.Cells[4, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.AdditionsLessThan180Days));
                //Additions on asstes before 180 days.
                sprDOA_Sheet1.Cells[5, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.RealizationPeriodDuringYear));
                //Realizations during 1st half of the year.
                sprDOA_Sheet1.Cells[6, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.HalfRateDeprAmt));
                //Half of (S.No.1+4-5) x depr. rate as applicable.
                sprDOA_Sheet1.Cells[7, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtFullRate));
                // Half-rate depreciation for Rate25 goes to row 8.
                sprDOA_Sheet1.Cells[8, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepreciationAtHalfRate));
                // Row 9 takes the JSON total for this block as is.
                sprDOA_Sheet1.Cells[9, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.TotalDepreciation));
                //Total
                sprDOA_Sheet1.Cells[10, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.DepDisAllowUs38_2));
                // Net aggregate depreciation for intangibles fills row 11.
                sprDOA_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.NetAggregateDepreciation));
                //Aggregate depr. allowable at full rates.
                sprDOA_Sheet1.Cells[12, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ProportionateAggDepreciation));
                //Proportionate Agg deprn.
                sprDOA_Sheet1.Cells[13, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.ExpdrOnTrforSaleAsset));
                //Exptd. on trf. of sales of asset.
                sprDOA_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.CapGainUs50));
                // Closing W.D.V for Rate25 fills row 15 of column 6.
                sprDOA_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail.WDVLastDay));
                //W.D.V as on 31.3.
            }
            // Column 7 is the last column written and takes Ships Rate20.
            intCol = 7;
            // Only Ships is tested, so Rate20 and its DepreciationDetail are read whenever Ships
            // is non-null; a null Ships leaves column 7 unchanged.
            if (!(ITR6.ScheduleDOA.Ships == null))
            {
                // Same sixteen-row order, with the opening W.D.V in row 0.
                sprDOA_Sheet1.Cells[0, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVFirstDay));
                //W.D.V as on 1.4.
                sprDOA_Sheet1.Cells[1, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsGrThan180Days));
                //Additions on assets gr. than 180 days.
                sprDOA_Sheet1.Cells[2, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationTotalPeriod));
                //Realizations during the year.
                sprDOA_Sheet1.Cells[3, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.FullRateDeprAmt));
                //Deprn (S.No.1)x depr. rate as applicable.
                sprDOA_Sheet1.Cells[4, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.AdditionsLessThan180Days));
                //Additions on asstes before 180 days.
                sprDOA_Sheet1.Cells[5, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.RealizationPeriodDuringYear));
                //Realizations during 1st half of the year.
                sprDOA_Sheet1.Cells[6, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.HalfRateDeprAmt));
                //Half of (S.No.1+4-5) x depr. rate as applicable.
                sprDOA_Sheet1.Cells[7, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtFullRate));
                // Half-rate depreciation for Rate20 goes to row 8.
                sprDOA_Sheet1.Cells[8, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepreciationAtHalfRate));
                // Row 9 takes the JSON total for ships unchanged.
                sprDOA_Sheet1.Cells[9, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.TotalDepreciation));
                //Total
                sprDOA_Sheet1.Cells[10, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.DepDisAllowUs38_2));
                // Net aggregate depreciation for ships fills row 11.
                sprDOA_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.NetAggregateDepreciation));
                //Aggregate depr. allowable at full rates.
                sprDOA_Sheet1.Cells[12, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ProportionateAggDepreciation));
                //Proportionate Agg deprn.
                sprDOA_Sheet1.Cells[13, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.ExpdrOnTrforSaleAsset));
                //Exptd. on trf. of sales of asset.
                sprDOA_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.CapGainUs50));
                // Row 15 of column 7 is the final write; the method makes no refresh or
                // recalculation call of its own.
                sprDOA_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleDOA.Ships.Rate20.DepreciationDetail.WDVLastDay));
                //W.D.V as on 31.3.
            }
        }

        #endregion
    }
}
