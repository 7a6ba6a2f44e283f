/*
 * Copies the two loss set-off schedules of an ITR2 JSON object into two Spread grids on the form.
 * ImportScheduleBFLA fills sprSetoffBfLosses_Sheet1 and ImportScheduleCYLA fills
 * sprCurrYearSetoff_Sheet1. Each method walks a fixed sequence of heads (Salary, HP, the STCG and
 * LTCG bands, OthSrcExclRaceHorse, OthSrcRaceHorse, IncOSDTAA) and writes one grid row per head,
 * with a fixed column for each field. The two methods share nothing but the passed object, which
 * they only read, and each writes to its own grid, so they can be called in either order. Only
 * ImportScheduleCYLA ends by invoking a change handler, and only for its own grid.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {
        /// <summary>
        /// Fills rows 0 to 10 with one head each, in the order Salary, HP, STCG20Per, STCG30Per,
        /// STCGAppRate, STCGDTAARate, LTCG12_5Per, LTCGDTAARate, OthSrcExclRaceHorse,
        /// OthSrcRaceHorse, IncOSDTAA, then writes two totals below them. Column 1 takes
        /// IncOfCurYrUndHeadFromCYLA, column 2 BFlossPrevYrUndSameHeadSetoff and column 3
        /// IncOfCurYrAfterSetOffBFLosses. Only HP, OthSrcRaceHorse and IncOSDTAA are tested for
        /// Nothing, so every other head, and its IncBFLA, must be present or the access throws a
        /// NullReferenceException.
        /// </summary>
        private void ImportScheduleBFLA(ref BriteRex.API21.ITR2_26MainJson objJSon)
        {
            // With no ScheduleBFLA the method writes nothing at all, and the grid keeps whatever
            // it already held.
            if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleBFLA))
                return;

            // num is only the row index. It is set to a constant before each head rather than
            // incremented, so each head stays tied to its row even when a guarded head is skipped.
            short num = 0;
            // Each value goes through Conversion.Val, which returns a Double, and is then turned
            // back into text, so the cell receives a plain number string; an amount of 250000 is
            // written as "250000". The Salary row sets only columns 1 and 3 and leaves column 2
            // untouched.
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            num = 1;
            // When the JSON has no HP section, row 1 is not cleared; it keeps its earlier
            // contents.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleBFLA.HP))
            {
                this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            }
            num = 2;
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            num = 3;
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            num = 4;
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            num = 5;
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            num = 6;
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            num = 7;
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            num = 8;
            // Like the Salary row, the OthSrcExclRaceHorse row writes only columns 1 and 3.
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
            this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            num = 9;
            // num is already 9 before this check, so whether or not OthSrcRaceHorse exists, the
            // next head still lands on row 10.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse))
            {
                this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            }
            num = 10;
            // IncOSDTAA fills row 10, in columns 1 and 3 only, and only when it is present;
            // otherwise row 10 keeps its earlier contents.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleBFLA.IncOSDTAA))
            {
                this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                this.sprSetoffBfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
            }
            // These two totals are written through Value as Doubles instead of through Text. Row
            // 11 gets TotBFLossSetoff in column 2 and row 12 gets IncomeOfCurrYrAftCYLABFLA in
            // column 3, directly below the per-head rows. Both are read without a Nothing check.
            this.sprSetoffBfLosses_Sheet1.Cells[11, 2].Value = (object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
            this.sprSetoffBfLosses_Sheet1.Cells[12, 3].Value = (object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
        }

        /// <summary>
        /// Fills sprCurrYearSetoff_Sheet1 in the same head order as the brought-forward grid,
        /// shifted down one row: Salary is on row 1 and IncOSDTAA on row 11, while row 0 receives
        /// loss totals. Column 1 takes IncOfCurYrUnderThatHead, column 2 HPlossCurYrSetoff, column
        /// 3 OthSrcLossNoRaceHorseSetoff and column 4 IncOfCurYrAfterSetOff.
        /// </summary>
        private void ImportScheduleCYLA(ref BriteRex.API21.ITR2_26MainJson objJSon)
        {
            // Unlike ImportScheduleBFLA, this method guards with an enclosing if, so a missing
            // ScheduleCYLA also skips the change-handler call at the end.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCYLA))
            {
                short num = 1;
                // Per-head values are converted with Conversions.ToString directly, without
                // Conversion.Val, so each cell shows the field's own string form. Only the totals
                // further down pass through Val.
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);
                num = 2;
                // Both HP and its IncCYLA are tested, since either may be absent. The HP row
                // writes columns 1, 3 and 4 and leaves column 2 alone.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCYLA.HP) && !Information.IsNothing(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);
                }
                // Rows 3 to 8, the STCG and LTCG bands, have no guards and fill all four columns,
                // so each of these sections and its IncCYLA must exist in the JSON.
                num = 3;
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
                num = 4;
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);
                num = 5;
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);
                num = 6;
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
                num = 7;
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff);
                num = 8;
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
                num = 9;
                // OthSrcExclRaceHorse on row 9 skips column 3, just as the HP row skips column 2.
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
                this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
                num = 10;
                // Rows 10 and 11 are optional. When OthSrcRaceHorse or IncOSDTAA is missing, that
                // row keeps its previous contents rather than being blanked.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
                }
                num = 11;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead);
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff);
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff);
                }
                // Row 0 receives the TotalCurYr loss totals in columns 2 and 3, the same columns
                // that hold each head's set-off amounts in rows 1 to 11.
                this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
                this.sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
                // Row 12 holds the totals set off and row 13 the balances left, again in columns 2
                // and 3. The code copies each of the three figures as given and computes or checks
                // nothing between them. A TotHPlossCurYr of 50000 and a TotHPlossCurYrSetoff of
                // 30000 are written beside whatever BalHPlossCurYrAftSetoff the JSON carries,
                // whether or not it is 20000.
                this.sprCurrYearSetoff_Sheet1.Cells[12, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                this.sprCurrYearSetoff_Sheet1.Cells[12, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
                this.sprCurrYearSetoff_Sheet1.Cells[13, 2].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
                this.sprCurrYearSetoff_Sheet1.Cells[13, 3].Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
                // Once every cell is written, the grid's change handler is invoked once by hand,
                // with a null sender and null event args, so the handler must accept both. It runs
                // only when ScheduleCYLA was present, and it sees the fully imported grid rather
                // than a partly filled one.
                this.sprCurrYearSetoff_Change((object)null, null);
            }
        }
    }
}
