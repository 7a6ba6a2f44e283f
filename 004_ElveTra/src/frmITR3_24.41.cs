/*
 * Copies a current-year loss set-off schedule from an already parsed ITR3 object onto the
 * sprCurrYearSetoff spread sheet, and keeps the verification city field in step with the address
 * city. ImportScheduleCYLA writes one row for each income head, then total rows above and below
 * them. A head whose object is null is skipped, so its row keeps whatever text was already in
 * those cells. Per-head amounts are written with Conversions.ToString as they are, while the total
 * and balance rows first pass through Conversion.Val, which turns each value into a number before
 * it is shown.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        /// <summary>
        /// Reads ITR3 and does not assign to it. The sheet layout is fixed by the indexes below:
        /// row 0 holds the current-year loss totals, rows 1 to 15 hold one income head each, row 16
        /// holds total loss set off and row 17 holds loss remaining after set-off. Cell text is
        /// only overwritten, never cleared, so anything not written keeps its earlier value.
        /// </summary>
        private void ImportScheduleCYLA(ref ITR3JSon ITR3)
        {
            // num is the target sheet row and is set again before each head's block, so moving or
            // adding a head means changing the number next to it as well as the property it reads.
            short num = 1;
            // Only the head object is tested for null here; when it is null the whole row, all
            // five columns, is left untouched.
            if (!(ITR3.ScheduleCYLA.Salary == null))
            {
                // Columns are used the same way on every head row: 1 is the income under that
                // head, 2 is house-property loss set off against it, 3 is business loss set off, 4
                // is other-source loss (excluding race horses) set off, and 5 is income remaining
                // after set-off. Column 3 is not written for this row.
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);
            }

            // Row 2 fills all five columns, including the business-loss column that rows 1, 3, 4
            // and 5 leave alone.
            num = 2;
            if (!(ITR3.ScheduleCYLA.HP == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 3;
            if (!(ITR3.ScheduleCYLA.BusProfExclSpecProf == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff);
                // As in rows 1, 4 and 5, column 3 is not written for this head, so any
                // business-loss value that the sheet already shows in this row stays there.
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 4;
            if (!(ITR3.ScheduleCYLA.SpeculativeInc == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 5;
            if (!(ITR3.ScheduleCYLA.SpecifiedInc == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 6;
            // From row 6 through row 12 every head fills all five columns, in the same order of
            // properties.
            if (!(ITR3.ScheduleCYLA.STCG15Per == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 7;
            if (!(ITR3.ScheduleCYLA.STCG30Per == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 8;
            if (!(ITR3.ScheduleCYLA.STCGAppRate == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 9;
            if (!(ITR3.ScheduleCYLA.STCGDTAARate == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 10;
            if (!(ITR3.ScheduleCYLA.LTCG10Per == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 11;
            if (!(ITR3.ScheduleCYLA.LTCG20Per == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 12;
            if (!(ITR3.ScheduleCYLA.LTCGDTAARate == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 13;
            if (!(ITR3.ScheduleCYLA.OthSrcExclRaceHorse == null))
            {
                // Row 13 fills columns 1, 2, 3 and 5 but not column 4, so the other-source loss
                // column for this head keeps its earlier text. Row 14 and row 15 write all five
                // columns again.
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 14;
            if (!(ITR3.ScheduleCYLA.OthSrcRaceHorse == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
            }

            num = 15;
            if (!(ITR3.ScheduleCYLA.IncOSDTAA == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff);
            }

            // Row 0 takes the current-year loss totals from TotalCurYr in columns 2 to 4, with
            // column 1 and column 5 left alone. Conversion.Val reads the leading numeric part of
            // the value's text form and returns a double, and Conversions.ToString then formats
            // that double. For example, "1500" is shown as "1500", "250abc" as "250" and "abc" as
            // "0". Unlike the head rows, these cells always end up holding a number. TotalCurYr is
            // read without a null test, unlike TotalLossSetOff below.
            sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
            sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotBusLoss));
            sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
            // Row 16 shows how much of each kind of loss was set off in total; if TotalLossSetOff
            // is null the three cells keep their earlier values.
            if (!(ITR3.ScheduleCYLA.TotalLossSetOff == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[16, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                sprCurrYearSetoff_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
                sprCurrYearSetoff_Sheet1.Cells[16, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
            }

            // Row 17 shows the balance of each kind of loss left after set-off, in the same
            // columns 2 to 4 and with the same Val-then-string conversion as rows 0 and 16. For
            // example, a value of 3000.0 is shown as "3000".
            sprCurrYearSetoff_Sheet1.Cells[17, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
            sprCurrYearSetoff_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
            sprCurrYearSetoff_Sheet1.Cells[17, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
        }

        private void ChkMultipleIncomeFromFirm_CheckedChanged(object sender, EventArgs e)
        {
        }

        private void txtCity_TextChanged(object sender, EventArgs e)
        {
            // Runs on every change to txtCity, so the verification city always matches the typed
            // city while the user types. The copy goes one way only: editing txtVerificationCity
            // directly does not change txtCity, and any later change to txtCity overwrites what
            // was typed there.
            txtVerificationCity.Text = txtCity.Text;
        }
    }
}
