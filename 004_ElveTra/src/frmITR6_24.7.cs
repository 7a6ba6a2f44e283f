/*
 * Fills the current-year loss set-off grid on this form from an already deserialized ITR6 JSON
 * object, and sets the edit-flag checkbox from the same schedule. The single method reads each
 * part of the schedule in a fixed order and writes it to fixed cells of sprCurrYearSetoff_Sheet1.
 * Row 0 holds the loss totals, rows 1 to 15 hold one income head each, row 16 holds the totals set
 * off and row 17 the loss left over. Each part is copied only when it is present, and nothing is
 * cleared first, so cells of a missing part keep whatever text they held before the call. Each
 * value passes through Conversion.Val and back to a string, so the grid receives numbers rather
 * than the raw text.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using BriteRex.API21;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        /// <summary>
        /// Only reads from ITR6 and never reassigns the ref parameter. Every cell address below is
        /// a fixed index, up to row 17 and column 5, so the grid layout must already have those
        /// rows and columns.
        /// </summary>
        private void ImportScheduleCYLA(ref ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Operators.CompareString with false makes a binary, case-sensitive comparison, so
            // only an exact "Y" ticks the checkbox. Values such as "y", "Yes" or an empty flag
            // leave it unticked, and VB string comparison treats a null flag as an empty string.
            if (Operators.CompareString(ITR6.ScheduleCYLA.CYLAEditFlag, "Y", false) == 0)
            {
                CBCYLAEditFlag.Checked = true;
            }
            else
            {
                // The else branch matters because the checkbox may still be ticked from an earlier
                // import; without it, a flag other than "Y" would leave the old tick in place.
                CBCYLAEditFlag.Checked = false;
            }

            // When the schedule is null, none of the grid cells are written, so the grid keeps its
            // previous contents.
            if (Information.IsNothing(ITR6.ScheduleCYLA) == false)
            {
                // Row 0 carries the current-year loss totals: TotHPlossCurYr in column 2,
                // TotBusLoss in column 3 and TotOthSrcLossNoRaceHorse in column 4. These match the
                // set-off columns used by the head rows below, and column 1 of row 0 is not
                // written.
                if (Information.IsNothing(ITR6.ScheduleCYLA.TotalCurYr) == false)
                {
                    // Conversion.Val yields a Double and Conversions.ToString turns it back into
                    // text. If the field holds text such as "250.50", the cell shows "250.5", and
                    // an empty or non-numeric value shows as "0" rather than staying blank.
                    sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotBusLoss));
                    sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
                }

                // a is the grid row for the head being copied. It is set before each block whether
                // or not that head is present, so a missing head leaves only its own row alone and
                // never shifts the heads after it. The checked casts just widen a short to int and
                // cannot overflow for these values.
                short a = 1;
                // Each head block checks the head itself but not its IncCYLA member. Any head that
                // is present must therefore carry IncCYLA, or the reads inside the block throw a
                // NullReferenceException.
                if (Information.IsNothing(ITR6.ScheduleCYLA.HP) == false)
                {
                    // Rows 1 to 15 use fixed columns: 1 is IncOfCurYrUnderThatHead, 2 is
                    // HPlossCurYrSetoff, 3 is BusLossSetoff, 4 is OthSrcLossNoRaceHorseSetoff and
                    // 5 is IncOfCurYrAfterSetOff. This row writes no column 2, so that cell keeps
                    // its earlier text.
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff));
                }

                // Rows 2 to 5 all skip column 3. BusLossSetoff is not read for
                // BusProfExclSpecProf, ProfGainUs115B, SpeculationIncome or SpecifiedBusIncome, so
                // this method never writes those four cells.
                a = 2;
                if (Information.IsNothing(ITR6.ScheduleCYLA.BusProfExclSpecProf) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 3;
                if (Information.IsNothing(ITR6.ScheduleCYLA.ProfGainUs115B) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 4;
                if (Information.IsNothing(ITR6.ScheduleCYLA.SpeculationIncome) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 5;
                if (Information.IsNothing(ITR6.ScheduleCYLA.SpecifiedBusIncome) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 6;
                // From row 6 through row 12, each head that is present fills all five columns 1 to
                // 5, including BusLossSetoff in column 3.
                if (Information.IsNothing(ITR6.ScheduleCYLA.STCG15Per) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 7;
                if (Information.IsNothing(ITR6.ScheduleCYLA.STCG30Per) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 8;
                if (Information.IsNothing(ITR6.ScheduleCYLA.STCGAppRate) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 9;
                if (Information.IsNothing(ITR6.ScheduleCYLA.STCGDTAARate) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 10;
                if (Information.IsNothing(ITR6.ScheduleCYLA.LTCG10Per) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 11;
                if (Information.IsNothing(ITR6.ScheduleCYLA.LTCG20Per) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 12;
                if (Information.IsNothing(ITR6.ScheduleCYLA.LTCGDTAARate) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 13;
                // Row 13 is the only head row that skips column 4. OthSrcLossNoRaceHorseSetoff is
                // not read for OthSrcExclRaceHorseLottery, so that cell keeps its previous text.
                if (Information.IsNothing(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 14;
                // Row 14 fills all five columns again, including OthSrcLossNoRaceHorseSetoff in
                // column 4 for ProfitFrmRaceHorse.
                if (Information.IsNothing(ITR6.ScheduleCYLA.ProfitFrmRaceHorse) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff));
                }

                a = 15;
                // Row 15 is the last head row. The summary rows below use the fixed indices 16 and
                // 17 rather than a, so adding a head after this one would require moving both of
                // them.
                if (Information.IsNothing(ITR6.ScheduleCYLA.IncOSDTAA) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[checked((int)a), 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff));
                }

                // Row 16 holds the totals set off, in the same columns 2 to 4 as the per-head
                // set-off amounts, so each total sits under the column it sums. The code copies
                // each total as given and does not add up the head rows itself.
                if (Information.IsNothing(ITR6.ScheduleCYLA.TotalLossSetOff) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[16, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[16, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
                }

                // Row 17 holds the balance of each loss type left after set-off, again in columns
                // 2 to 4. For example, 50000 in row 0 column 2, 30000 in row 16 column 2 and 20000
                // in row 17 column 2 are each copied as given, and nothing here checks that they
                // agree. Columns 1 and 5 of rows 16 and 17 are never written.
                if (Information.IsNothing(ITR6.ScheduleCYLA.LossRemAftSetOff) == false)
                {
                    sprCurrYearSetoff_Sheet1.Cells[17, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[17, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
                }
            }
        }
    }
}
