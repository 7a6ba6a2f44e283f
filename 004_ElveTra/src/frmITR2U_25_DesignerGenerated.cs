/*
 * Copies the current-year loss set-off schedule from a parsed ITR2 JSON object into the
 * sprCurrYearSetoff spreadsheet, one income head per row. ImportScheduleCYLA writes the per-head
 * amounts into rows 1 to 14. It then writes totals into rows 0, 15 and 16 and finally invokes the
 * sheet's change handler. The handler therefore sees a fully populated grid. The only shared state
 * is the cell text of sprCurrYearSetoff_Sheet1; later reads of the grid depend on the fixed row
 * and column positions used here.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes the root JSON object by reference but only reads from it. Every value is written
        /// into the grid as cell text.
        /// </summary>
        private void ImportScheduleCYLA(ref BriteRex.API21.ITR2U_25MainJson objJSon)
        {
            // When ScheduleCYLA is absent, the method leaves every cell untouched and does not
            // call the change handler. Any values already in the grid from an earlier load or from
            // user input stay as they are. Only this one level is checked; each nested head and
            // IncCYLA block below is dereferenced directly.
            if (!(Information.IsNothing(objJSon.ITR.ITR2.ScheduleCYLA)))
            {
                // Idx is a short that advances by one after each head. Salary lands in row 1, the
                // last head (IncOSDTAA) in row 14, and rows 0, 15 and 16 are left for the totals
                // written afterwards. Inserting or reordering a head here shifts every row below
                // it, so the totals' fixed row numbers would also have to change.
                short Idx = 1;
                // Column mapping used for every head: 1 is IncOfCurYrUnderThatHead, 2 is
                // HPlossCurYrSetoff, 3 is OthSrcLossNoRaceHorseSetoff, and 4 is
                // IncOfCurYrAfterSetOff. These values go in through Conversions.ToString without
                // Conversion.Val, so they appear in the cell as the JSON text gives them.
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);
                // The short is widened to int for each cell index, so the cast never loses range
                // for these small row numbers.
                Idx = (short)(Idx + 1);
                // The HP head (row 2) fills columns 1, 3 and 4 only. Column 2 of this row is never
                // written, so it keeps whatever text it already held.
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                // Rows 3 to 11 are the capital gains heads in this order: STCG15Per, STCG20Per,
                // STCG30Per, STCGAppRate, STCGDTAARate, LTCG10Per, LTCG12_5Per, LTCG20Per,
                // LTCGDTAARate. Each one fills all four columns.
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                // OthSrcExclRaceHorse (row 12) fills columns 1, 2 and 4. Column 3 of this row is
                // not written, in the same way as column 2 of the HP row.
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                // OthSrcRaceHorse (row 13) and IncOSDTAA (row 14) each fill all four columns.
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
                Idx = (short)(Idx + 1);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[(int)Idx, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff);
                // Row 0 receives the current-year loss totals from TotalCurYr: the HP total in
                // column 2 and the other-source total in column 3. These go through Conversion.Val
                // before becoming text. Val reads the leading numeric part and yields 0 when there
                // is none. For example, "1500" becomes 1500.0 and then the text "1500", while a
                // non-numeric value becomes "0" instead of being copied as is.
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
                // Row 15 holds the totals from TotalLossSetOff, using the same columns as row 0:
                // HP in column 2 and other sources in column 3. It sits directly below the last
                // head row (14) written by the Idx sequence.
                sprCurrYearSetoff_Sheet1.Cells[15, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                sprCurrYearSetoff_Sheet1.Cells[15, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
                // Row 16 holds the balances remaining after set-off from LossRemAftSetOff, in the
                // same two columns. Like rows 0 and 15, these values are normalised through
                // Conversion.Val.
                sprCurrYearSetoff_Sheet1.Cells[16, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
                sprCurrYearSetoff_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
                // The change handler is invoked directly, with null for both sender and event
                // arguments. This happens after all cells are written, so the handler runs once
                // against the complete imported data. The handler must therefore tolerate null
                // arguments. It is not reached when ScheduleCYLA is absent.
                sprCurrYearSetoff_Change(null, null);
            }
        }
    }
}
