/*
 * Copies the loss set-off schedule from a parsed ITR5 JSON object into controls on the frmITR5U_24
 * form. The method reads ITR5.ScheduleCYLA and sets the CBCYLAEditFlag check box from its flag. It
 * then walks a fixed series of sub-objects, each tied to one hard-coded row of
 * sprCurrYearSetoff_Sheet1, and writes up to five numeric columns per row. Totals go to rows 14
 * and 15 of the same sheet and to the txtHPLoss, txtBPLoss and txtOSLoss text boxes. Nothing is
 * cleared first, so any cell or box whose source is absent keeps its earlier contents.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using FarPoint.Win.Spread;
using FarPoint.Win;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the form from ITR5 in place; the method only reads the parameter and never assigns
        /// to it, so the caller's reference comes back unchanged. Row and column positions are
        /// literal numbers, so they must match the rows and columns the sheet is built with. Rows 0
        /// to 13 hold the income heads, row 14 the total set-off and row 15 the loss remaining.
        /// </summary>
        private void ImportScheduleCYLA(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // The comparison is binary and so case-sensitive: only an exact "Y" ticks the box,
            // while "y", "N" or a null flag (CompareString treats Nothing as an empty string)
            // untick it. Both branches assign Checked, so the box is updated even when
            // ScheduleCYLA itself is missing.
            if (!Information.IsNothing(ITR5.ScheduleCYLA) && Operators.CompareString(ITR5.ScheduleCYLA.CYLAEditFlag, "Y", false) == 0)
            { this.CBCYLAEditFlag.Checked = true; }
            else
            { this.CBCYLAEditFlag.Checked = false; }

            // When ScheduleCYLA is null nothing below runs. The grid cells and the three text
            // boxes keep whatever values they already held, so numbers from an earlier import are
            // not erased.
            if (!Information.IsNothing(ITR5.ScheduleCYLA))
            {

                // ro holds the target grid row. Each block sets its row explicitly before its null
                // check, so a skipped head cannot shift later heads into the wrong row. For
                // example, if BusProfExclSpecProf is null, row 1 is left untouched and
                // SpeculationIncome still lands in row 2.
                short ro = 0;
                // Only the head object is null-checked, and its IncCYLA member is dereferenced
                // directly. The JSON must therefore carry IncCYLA whenever the head is present,
                // otherwise a NullReferenceException ends the import and the later rows stay
                // unfilled.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.HP))
                {
                    // Column mapping shared by every income row: 1 is IncOfCurYrUnderThatHead, 2
                    // HPlossCurYrSetoff, 3 BusLossSetoff, 4 OthSrcLossNoRaceHorseSetoff and 5
                    // IncOfCurYrAfterSetOff. Column 0 is never written. Row 0 skips column 2, so
                    // that cell keeps its prior content.
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    // Val followed by ToString turns any field into plain numeric text: 2500
                    // becomes "2500". If a field is a string such as "2500abc", it also gives
                    // "2500", because Val stops at the first character it cannot read as part of a
                    // number.
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 1;
                // Row 1 comes from BusProfExclSpecProf. From here on, the sequence of setting ro
                // and then testing the head repeats for each head down to row 13.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.BusProfExclSpecProf))
                {
                    // Rows 1 to 3 write columns 1, 2, 4 and 5; column 3 of these rows is left as
                    // it was.
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 2;
                // Row 2 follows the same four-column layout as row 1, reading from
                // SpeculationIncome.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.SpeculationIncome))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 3;
                // Row 3, from SpecifiedBusIncome, is the last row that leaves column 3 unwritten.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.SpecifiedBusIncome))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 4;
                // Rows 4 to 10, 12 and 13 fill all five columns 1 to 5 from their IncCYLA objects.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.STCG15Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 5;
                if (!Information.IsNothing(ITR5.ScheduleCYLA.STCG30Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 6;
                if (!Information.IsNothing(ITR5.ScheduleCYLA.STCGAppRate))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 7;
                // Row 7 reads STCGDTAARate; its position between STCGAppRate and LTCG10Per is
                // fixed only by the ro value set above it.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.STCGDTAARate))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 8;
                if (!Information.IsNothing(ITR5.ScheduleCYLA.LTCG10Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 9;
                if (!Information.IsNothing(ITR5.ScheduleCYLA.LTCG20Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 10;
                // Row 10, LTCGDTAARate, is the last of the seven consecutive five-column rows that
                // start at row 4.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.LTCGDTAARate))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 11;
                // Row 11 is the only income row that writes columns 2 and 3 but not column 4, so
                // its column 4 keeps any value already in the grid.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 12;
                // Row 12 writes all five columns again, unlike row 11 just above it.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.ProfitFrmRaceHorse))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 13;
                // Row 13 is the last income row and uses the same five-column mapping as row 12.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.IncOSDTAA))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[ro, 5].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff));
                }

                ro = 14;
                // The current-year loss totals are shown in three text boxes, not in the grid. A
                // missing TotalCurYr leaves all three boxes unchanged, independently of the grid
                // rows written above.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.TotalCurYr))
                {
                    // Each box pairs with one loss column of the grid: txtHPLoss with column 2,
                    // txtBPLoss with column 3 and txtOSLoss with column 4, following the field
                    // names used in both places.
                    this.txtHPLoss.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
                    this.txtBPLoss.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotBusLoss));
                    this.txtOSLoss.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
                }

                // The total set-off row and the remaining-loss row use the literal indices 14 and
                // 15 rather than ro. They write only the three loss columns 2 to 4, so columns 1
                // and 5 of these rows are never set here.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.TotalLossSetOff))
                {
                    // For example, a TotHPlossCurYrSetoff of 40000 appears as "40000" in row 14,
                    // column 2, directly below the column 2 figures of the income rows.
                    this.sprCurrYearSetoff_Sheet1.Cells[14, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[14, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[14, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
                }
                // This block is checked separately from TotalLossSetOff, so row 15 can be filled
                // while row 14 is skipped, or the other way round.
                if (!Information.IsNothing(ITR5.ScheduleCYLA.LossRemAftSetOff))
                {
                    // Row 15 uses the same column order as row 14: column 2 takes
                    // BalHPlossCurYrAftSetoff, column 3 BalBusLossAftSetoff and column 4
                    // BalOthSrcLossNoRaceHorseAftSetoff.
                    this.sprCurrYearSetoff_Sheet1.Cells[15, 2].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[15, 3].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[15, 4].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
                }
            }
        }
    }
}
