/*
 * Loads one schedule of a parsed return into a spreadsheet grid and handles several small events
 * on the same form. ImportScheduleCYLA walks the schedule's income heads in a fixed order and
 * writes each head's amounts into its own grid row. It then fills a totals row at the top and two
 * summary rows at the bottom. The other handlers keep related controls in step: one adds two text
 * boxes, one copies a city, one enables or disables a combo by status, and two links rerun grid
 * change handlers. One button recomputes a rebate and then sets a form-level flag, after which
 * further clicks do nothing.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_25
    {
        /// <summary>
        /// Copies the current-year set-off schedule from ITR3 into sprCurrYearSetoff_Sheet1. Each
        /// income head has a fixed row from 1 to 17. A head that is null leaves its row untouched,
        /// so any text already in those cells stays unless the grid was cleared beforehand. ITR3 is
        /// passed by ref but is only read here.
        /// </summary>
        private void ImportScheduleCYLA(ref ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // i holds the target row and is reassigned before every block. Blocks can therefore be
            // reordered only if their row numbers move with them. Convert.ToInt16 just yields the
            // literal, and the short widens to int in the Cells indexer.
            short i = Convert.ToInt16(1);
            // When a head is present, its IncCYLA is read without a further check, so a non-null
            // head must carry IncCYLA. The salary row fills four columns and does not write
            // SetoffBusLossField, unlike rows such as 2 and 6.
            if (ITR3.ScheduleCYLA.Salary != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
                // HPlossCurYrSetoff always lands in SetOffCurrYrField, and every head below pairs
                // its JSON properties with the same columns.
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(2);
            // Row 2 writes all five columns, including the business-loss set-off.
            if (ITR3.ScheduleCYLA.HP != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(3);
            // Rows 3, 4 and 5 write four columns like row 1 and skip SetoffBusLossField, so that
            // cell keeps whatever text it already had.
            if (ITR3.ScheduleCYLA.BusProfExclSpecProf != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(4);
            if (ITR3.ScheduleCYLA.SpeculativeInc != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(5);
            if (ITR3.ScheduleCYLA.SpecifiedInc != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(6);
            // Rows 6 to 12 and 14 to 17 write all five columns.
            if (ITR3.ScheduleCYLA.STCG15Per != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(7);
            if (ITR3.ScheduleCYLA.STCG30Per != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(8);
            if (ITR3.ScheduleCYLA.STCGAppRate != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(9);
            if (ITR3.ScheduleCYLA.STCGDTAARate != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(10);
            if (ITR3.ScheduleCYLA.LTCG10Per != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(11);
            if (ITR3.ScheduleCYLA.LTCG20Per != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(12);
            if (ITR3.ScheduleCYLA.LTCGDTAARate != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(13);
            // Row 13 leaves SetOffOtherSorcField unwritten instead, while row 14 after it writes
            // that column again.
            if (ITR3.ScheduleCYLA.OthSrcExclRaceHorse != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(14);
            if (ITR3.ScheduleCYLA.OthSrcRaceHorse != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(15);
            if (ITR3.ScheduleCYLA.IncOSDTAA != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(16);
            // The row number, not the property name, decides the grid position. STCG20Per sits in
            // row 16 after row 15, away from the other short-term heads in rows 6 to 9.
            if (ITR3.ScheduleCYLA.STCG20Per != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            i = Convert.ToInt16(17);
            if (ITR3.ScheduleCYLA.LTCG12_5Per != null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeOfCurYearField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[i, (int)sprSetoffCurYear_MenuIndexes.IncomeAftSetOffField].Text = Convert.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            // Row 0 takes the loss totals from TotalCurYr, which is dereferenced with no null
            // check, so it must be present. Conversion.Val reads the leading number of the value's
            // text and returns 0 when there is none. For example, a total whose text is empty
            // shows as "0" rather than blank.
            this.sprCurrYearSetoff_Sheet1.Cells[0, (int)sprSetoffCurYear_MenuIndexes.SetOffCurrYrField].Text = Convert.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
            this.sprCurrYearSetoff_Sheet1.Cells[0, (int)sprSetoffCurYear_MenuIndexes.SetoffBusLossField].Text = Convert.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotBusLoss));
            this.sprCurrYearSetoff_Sheet1.Cells[0, (int)sprSetoffCurYear_MenuIndexes.SetOffOtherSorcField].Text = Convert.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));

            // Row 18 holds the totals set off and is filled only when TotalLossSetOff exists. This
            // row and row 19 use literal column indexes 2, 3 and 4 rather than the enum columns
            // used above. Changing the enum's values will not move these cells.
            if(ITR3.ScheduleCYLA.TotalLossSetOff !=null)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[18, 2].Text = Convert.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                this.sprCurrYearSetoff_Sheet1.Cells[18, 3].Text = Convert.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
                this.sprCurrYearSetoff_Sheet1.Cells[18, 4].Text = Convert.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
            }
            // Row 19 holds the balances left after set-off and is always written, so
            // LossRemAftSetOff must be non-null even when TotalLossSetOff is null.
            this.sprCurrYearSetoff_Sheet1.Cells[19, 2].Text = Convert.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
            this.sprCurrYearSetoff_Sheet1.Cells[19, 3].Text = Convert.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
            this.sprCurrYearSetoff_Sheet1.Cells[19, 4].Text = Convert.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
        }

        /// <summary>
        /// Keeps txtTotalLTCGImmblPrprty equal to the two period totals added together, reading
        /// txtTotalAfter23July as it stands at that moment. Val treats a blank or non-numeric box
        /// as 0. For example, "150000" and "" give "150000".
        /// </summary>
        private void txtTotalBefore23July_TextChanged(object sender, EventArgs e)
        {
            txtTotalLTCGImmblPrprty.Text = Convert.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(txtTotalAfter23July.Text));
        }

        /// <summary>
        /// Switches sprLTCGLand between the sizes applied by MaximiseSpread and MinimisedSprad,
        /// following the check box state on each change.
        /// </summary>
        private void ChkMaxMin_CheckedChanged(object sender, EventArgs e)
        {
            if (ChkMaxMin.Checked)
            {
                MaximiseSpread(sprLTCGLand);
            }
            else
            {
                MinimisedSprad(sprLTCGLand);
            }
        }

        private void sprLTCG_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            
        }

        /// <summary>
        /// Reruns the change handlers of both set-off grids in turn, current year first and then
        /// brought-forward losses. It passes null for sender and args, so those handlers must work
        /// without relying on their arguments.
        /// </summary>
        private void LinkRefBFLA_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            sprCurrYearSetoff_Change(null, null);
            sprSetoffBfLosses_Change(null, null);
        }

        private void sprBfCfLosses_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {

        }

        /// <summary>
        /// Reruns the capital-gains set-off grid's change handler with null sender and args, so
        /// that handler must not depend on them.
        /// </summary>
        private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            sprCGSetOffLOsses_Change(null, null);
        }

        private void txtFirstName_TextChanged(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Recomputes the rebate in txtRebate87A for income just above 700000, but only while
        /// blnRecalculate87ARebate is false. A successful recompute sets the flag true, and no
        /// shown code clears it, so later clicks do nothing.
        /// </summary>
        private void btnRecal87A_Click(object sender, EventArgs e)
        {
            if(!this.blnRecalculate87ARebate)
            {
                // Nothing happens unless the assessment year string is exactly "2025-26" and the
                // rebate box already holds a positive value; Val reads an empty box as 0, which
                // fails this test.
                if (TPITRMod1.strAY == "2025-26" & Conversion.Val(this.txtRebate87A.Text) > 0)
                {
                    double TotalLimitFree_Fmly = 0;
                    // The rebate is recomputed only when normal-rate tax is positive and aggregate
                    // income lies strictly between 700000 and 727778. Both bounds are exclusive,
                    // so an income of exactly 700000 leaves the rebate as it was. The mix of & and
                    // && gives the same result as && alone, but & evaluates both of its sides.
                    if (Conversion.Val(this.txtAggregateIncome.Text) > 0 & Conversion.Val(this.txtNormalRateTax.Text) > 0 && Conversion.Val(this.txtAggregateIncome.Text) > 700000 & Conversion.Val(this.txtAggregateIncome.Text) < 727778)
                    {
                        // The rebate becomes tax minus the income above 700000, so the tax left
                        // after it equals that excess. For example, income 710000 and tax 25000
                        // give an excess of 10000 and a rebate of 15000.
                        TotalLimitFree_Fmly = Conversion.Val(this.txtAggregateIncome.Text) - 700000;
                        this.txtRebate87A.Text = Convert.ToString(Conversion.Val(this.txtNormalRateTax.Text) - TotalLimitFree_Fmly);
                        // Any positive amount in txtRebate is taken off the new rebate. Continuing
                        // the example, a txtRebate of 2000 leaves 13000.
                        if(Conversion.Val(this.txtRebate.Text) > 0)
                        {
                            this.txtRebate87A.Text = Convert.ToString(Conversion.Val(this.txtRebate87A.Text) - Conversion.Val(this.txtRebate.Text));
                        }
                        // Clamps the rebate at zero for when the excess or txtRebate outweighs the
                        // tax. For example, tax 5000 with an excess of 8000 gives -3000, which is
                        // shown as 0.
                        if (Conversion.Val(this.txtRebate87A.Text) < 0)
                        {
                            this.txtRebate87A.Text = Convert.ToString(0);
                        }
                        // Set only inside the income band, so a click outside it leaves the flag
                        // false and a later click can still recompute after the values change.
                        this.blnRecalculate87ARebate = true;
                    }
                }
            }
        }

        private void cboSubResident_SelectedIndexChanged(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Any status other than exactly "HUF" enables cboSubResident; the comparison is
        /// case-sensitive. For "HUF" the text is cleared before the control is disabled, so no
        /// earlier choice stays visible on the disabled combo.
        /// </summary>
        private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (cboStatus.Text != "HUF")
            {
                cboSubResident.Enabled = true;
            }
            else
            {
                cboSubResident.Text = "";
                cboSubResident.Enabled = false;
            }
        }

        /// <summary>
        /// Copies every edit of txtCity into txtVerificationCity, overwriting anything typed there
        /// directly.
        /// </summary>
        private void txtCity_TextChanged(object sender, EventArgs e)
        {
            txtVerificationCity.Text = this.txtCity.Text;
        }
    }
}
