/*
 * Loads the current-year loss set-off schedule from a parsed return object into the
 * sprCurrYearSetoff grid. One method does all the work. It copies each income head's four figures
 * into a fixed grid row (rows 1 to 14, columns 1 to 4). It then writes the loss totals into rows
 * 0, 15 and 16 and calls the grid's change handler. If the schedule object is null, nothing in the
 * grid is touched.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only reads objJSon; it never assigns the reference. The caller must supply non-null
        /// Salary, STCG15Per, STCG20Per, STCG30Per, STCGAppRate, STCGDTAARate, LTCG10Per,
        /// LTCG12_5Per, LTCG20Per, LTCGDTAARate, OthSrcExclRaceHorse, TotalCurYr, TotalLossSetOff
        /// and LossRemAftSetOff, with their IncCYLA children, because these are dereferenced
        /// without checks and a null throws NullReferenceException partway through, leaving earlier
        /// cells already written.
        /// </summary>
        private void ImportScheduleCYLA(ref ITR2_25MainJson objJSon)
        {
            // When the schedule is absent, the method returns without clearing cells or calling
            // the change handler, so whatever the grid held before stays visible.
            if ((objJSon.ITR.ITR2.ScheduleCYLA is not null))
            {
                // In each head's row, column 1 takes IncOfCurYrUnderThatHead, column 2 takes
                // HPlossCurYrSetoff, column 3 takes OthSrcLossNoRaceHorseSetoff and column 4 takes
                // IncOfCurYrAfterSetOff. Row 1 is filled from the Salary head.
                short row = 1;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);

                // row is set to an explicit number before every block. Moving or removing a block
                // therefore never shifts the rows of the others.
                row = 2;
                // Both HP and HP.IncCYLA are checked here. Column 2 is deliberately not written
                // for this row, so cell (2,2) keeps its previous text even when HP data is
                // present.
                if ((objJSon.ITR.ITR2.ScheduleCYLA.HP is not null) && (objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA is not null))
                {
                    sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
                    sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                    sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);
                }

                // Rows 3 to 7 hold the short-term capital gain heads and rows 8 to 11 the
                // long-term ones. Each row is written in the same four-column pattern as row 1,
                // with no null checks.
                row = 3;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff);

                row = 4;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff);

                row = 5;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);

                row = 6;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);

                row = 7;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);

                row = 8;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff);

                row = 9;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff);

                row = 10;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff);

                row = 11;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);

                // Row 12 writes columns 1, 2 and 4 only. Column 3 is left unchanged, mirroring how
                // row 2 skips column 2.
                row = 12;
                sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);

                row = 13;
                // Only the parent object is checked. A present OthSrcRaceHorse with a null IncCYLA
                // still throws on the first cell of row 13.
                if ((objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse is not null))
                {
                    sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                    sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
                    sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                    sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
                }

                row = 14;
                // As with row 13, only IncOSDTAA itself is null-checked before its IncCYLA values
                // go into row 14.
                if ((objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA is not null))
                {
                    sprCurrYearSetoff_Sheet1.Cells[row, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead);
                    sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff);
                    sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                    sprCurrYearSetoff_Sheet1.Cells[row, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff);
                }

                // Row 0 is reused for totals, and only columns 2 and 3 are written there. Rows 15
                // and 16 are addressed by literal numbers instead of the row variable.
                row = 0;
                // Unlike the per-head cells, the totals pass through Conversion.Val, so a number
                // is written rather than the raw text. For example, a value whose text is "2500"
                // is written as "2500", while text with no leading digits becomes "0".
                sprCurrYearSetoff_Sheet1.Cells[row, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
                sprCurrYearSetoff_Sheet1.Cells[row, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
                // Row 15 holds the amounts set off in total, taken from TotalLossSetOff. Column 2
                // is the house property side and column 3 the other-source side.
                sprCurrYearSetoff_Sheet1.Cells[15, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                sprCurrYearSetoff_Sheet1.Cells[15, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
                // Row 16 holds the balances left after set-off, taken from LossRemAftSetOff, in
                // the same two columns as rows 0 and 15.
                sprCurrYearSetoff_Sheet1.Cells[16, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
                sprCurrYearSetoff_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));

                // The change handler is called once, after every cell is written, so any logic it
                // runs sees the complete imported data. Sender and event arguments are passed as
                // null, so the handler must not dereference them on this path.
                sprCurrYearSetoff_Change(null, null);
            }
        }
    }
}
