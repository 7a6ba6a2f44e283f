/*
 * Copies the current-year loss set-off schedule from an imported ITR5 model into this form: the
 * edit-flag checkbox, the set-off grid and three loss text boxes. Each income head that is present
 * fills its own fixed grid row, from 0 to 12, with its income, the amounts set off from house
 * property, business and other-source losses, and the income left after set-off. Rows 13 and 14
 * take the total set-off and the loss still remaining, and the Part B loss totals go to text boxes
 * instead of the grid. Every amount passes through Conversion.Val and then Conversions.ToString,
 * so the grid gets a plain number string rather than the model's raw value. The method only writes
 * and never clears, so any head or total missing from the model leaves its cells as they were
 * before the call.
 */
namespace ElveTra
{
    using global::System;
    using BriteRex.API21;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Microsoft.VisualBasic.FileIO;
    using Newtonsoft.Json;
    using Newtonsoft.Json.Converters;
    using Newtonsoft.Json.Linq;
    using Syncfusion.DocIO.DLS;
    using Syncfusion.DocIO;
    using Syncfusion.DocToPDFConverter;
    using System.Windows.Forms;

    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR5 is only read here; although it is passed by ref, nothing in the method assigns it,
        /// so the caller's reference is unchanged. The heads are handled one after another, but no
        /// block depends on another, so their order does not matter.
        /// </summary>
        private void ImportScheduleCYLA(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            // This runs before the null guard below, so the checkbox is unchecked even when the
            // whole schedule is absent. The test is an exact, case-sensitive string comparison, so
            // "y", " Y" or "Yes" all leave the box unchecked.
            if (ITR5.ScheduleCYLA != null && ITR5.ScheduleCYLA.CYLAEditFlag == "Y") { CBCYLAEditFlag.Checked = true; } else { CBCYLAEditFlag.Checked = false; }
            // When the schedule is null, none of the code below runs and no grid cell or loss text
            // box is touched, so values from an earlier import or from manual entry stay visible.
            if ((!Information.IsNothing(ITR5.ScheduleCYLA)))
            {
                // Part A
                // House property
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.HP)))
                {
                    // Grid columns are the same for every head row: 1 is the head's income, 2 the
                    // house property loss set off, 3 the business loss set off, 4 the other-source
                    // loss set off, and 5 the income after set-off. Column 0 is never written by
                    // this method. For row 0, column 2 is not written, so it keeps whatever it
                    // already held.
                    short iRow = 0;
                    // Val reads the leading number of the value and returns a Double, which
                    // ToString writes with no grouping, so "1500.00" appears as "1500" and text
                    // with no leading number appears as "0". Val stops at the first character that
                    // cannot continue a number, so "1,500" reads as 1. IncCYLA is dereferenced
                    // without a check of its own: if it is null, a NullReferenceException ends the
                    // import and every later row stays unfilled.
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead));
                    // Row 0 fills columns 3 and 4 as well as 1 and 5, giving four of the five
                    // amount columns for this head.
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Business/prof
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.BusProfExclSpecProf)))
                {
                    // Business or profession income is row 1. Rows 1 to 3 write columns 1, 2, 4
                    // and 5 and skip column 3, so a business-loss value already in that cell
                    // stays.
                    short iRow = 1;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Speculation Income
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.SpeculationIncome)))
                {
                    // Speculation income is row 2 and follows the same column pattern as row 1.
                    short iRow = 2;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Specified Business Income
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.SpecifiedBusIncome)))
                {
                    // Specified business income is row 3 and also leaves column 3 unwritten.
                    short iRow = 3;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // STCG 20%
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.STCG20Per)))
                {
                    // Short-term gains at 20 percent are row 4. Rows 4 to 9 and rows 11 and 12 are
                    // the only rows that write all five amount columns, 1 to 5.
                    short iRow = 4;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // STCG 30%
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.STCG30Per)))
                {
                    // Row 5 holds short-term gains at 30 percent, read from STCG30Per.
                    short iRow = 5;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // STCG Applicable Rate
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.STCGAppRate)))
                {
                    // Row 6 holds short-term gains at the applicable rate, read from STCGAppRate.
                    short iRow = 6;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // STCG Applicable to DTAA
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.STCGDTAARate)))
                {
                    // Row 7 holds short-term gains at DTAA rates, read from STCGDTAARate.
                    short iRow = 7;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // LTCG 12.5%
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.LTCG12_5Per)))
                {
                    // Row 8 holds long-term gains at 12.5 percent. The model property name uses an
                    // underscore where the grid comment uses a decimal point.
                    short iRow = 8;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // LTCG Applicable to DTAA
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.LTCGDTAARate)))
                {
                    // Row 9 holds long-term gains at DTAA rates, read from LTCGDTAARate.
                    short iRow = 9;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Income from other sources other than from race horses
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery)))
                {
                    // Other-source income excluding race horses is row 10, the only head row that
                    // skips column 4. That column's cell is left unchanged.
                    short iRow = 10;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff));
                    // Column 5 is written directly after column 3 here because column 4 is skipped
                    // for this row.
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Profit/Income from race horse
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.ProfitFrmRaceHorse)))
                {
                    // Race horse income is row 11 and fills all five amount columns, including
                    // column 4, from OthSrcLossNoRaceHorseSetoff.
                    short iRow = 11;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Other sources taxable at DTAA rates
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.IncOSDTAA)))
                {
                    // Other-source income at DTAA rates is row 12, the last head row. Rows 13 and
                    // 14 after it hold totals, not a head.
                    short iRow = 12;
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Part B
                // Total Loss
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.TotalCurYr)))
                {
                    // Part B totals go to three text boxes rather than the grid: house property,
                    // business and other-source loss for the year. The same Val and ToString steps
                    // apply, so a non-numeric value shows as "0".
                    txtHPLoss.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
                    txtBPLoss.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotBusLoss));
                    txtOSLoss.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
                }
                // Total Set off
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.TotalLossSetOff)))
                {
                    // Row 13 holds the total amount set off for each loss type, using the same
                    // column meaning as the head rows: 2 for house property, 3 for business and 4
                    // for other sources. Columns 1 and 5 of rows 13 and 14 are never written, so
                    // whatever they held before stays.
                    sprCurrYearSetoff_Sheet1.Cells[13, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[13, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[13, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
                }
                // Remaining Loss
                if ((!Information.IsNothing(ITR5.ScheduleCYLA.LossRemAftSetOff)))
                {
                    // Row 14 holds the loss left for each type after set-off, in columns 2 to 4.
                    // It is filled only when LossRemAftSetOff is present, and this block does not
                    // depend on the total set-off block above having run.
                    sprCurrYearSetoff_Sheet1.Cells[14, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[14, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[14, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
                }
            }
        }
    }
}
