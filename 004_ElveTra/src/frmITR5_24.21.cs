#pragma warning disable IDE1006

using Microsoft.VisualBasic;

namespace ElveTra;

public partial class frmITR5_24 : System.Windows.Forms.Form
{

    #region  CYLA Import

    /// <summary>
    /// Copies ScheduleCYLA of the given return into the grid and text boxes, only reading ITR5 and
    /// assigning nothing back to it. Grid positions are fixed. Rows 0 to 13 follow the heads in the
    /// order below, and rows 14 and 15 hold totals. Column 1 takes IncOfCurYrUnderThatHead, 2
    /// HPlossCurYrSetoff, 3 BusLossSetoff, 4 OthSrcLossNoRaceHorseSetoff and 5
    /// IncOfCurYrAfterSetOff. Column 0 is never written.
    /// </summary>
    private void ImportScheduleCYLA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
    {
        {
            // The box is ticked only when the schedule exists and its flag is exactly "Y". The
            // string comparison is ordinal and case-sensitive, so "y" or "Yes" leave it unticked.
            // A missing schedule also unticks it rather than keeping the earlier state.
            if (ITR5.ScheduleCYLA is not null && ITR5.ScheduleCYLA.CYLAEditFlag == "Y")
            {
                CBCYLAEditFlag.Checked = true;
            }
            else
            {
                CBCYLAEditFlag.Checked = false;
            }

            // Without a schedule nothing below runs, so the grid and the three text boxes keep the
            // values they had before this import.
            if (ITR5.ScheduleCYLA is not null)
            {
                // Current Year Loss Set Off
                // House Property Income
                short r = 0;

                // Each section is read through its IncCYLA member with no further check, so a
                // section that is present must carry IncCYLA. Row 0 writes columns 1, 3, 4 and 5.
                // Column 2 (HPlossCurYrSetoff) is not read for this head, and that cell keeps its
                // prior text.
                if (ITR5.ScheduleCYLA.HP is not null)
                {
                    // Conversion.Val reads the leading number and returns a double, so a value
                    // with no leading digits shows as 0. If a value arrives as the text "1,500",
                    // Val stops at the comma and the cell shows 1.
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Business Profession
                r = 1;
                // Row 1 writes columns 1, 2, 4 and 5. Column 3 (BusLossSetoff) is not read, so
                // that cell keeps whatever it showed before.
                if (ITR5.ScheduleCYLA.BusProfExclSpecProf is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Intra Head Speculation
                r = 2;
                // Row 2 follows the same column pattern as row 1 and likewise leaves column 3
                // unwritten.
                if (ITR5.ScheduleCYLA.SpeculationIncome is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Intra Specified Business
                r = 3;
                // Row 3 is the last row that skips column 3; the rows after it write that column.
                if (ITR5.ScheduleCYLA.SpecifiedBusIncome is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Short Term Capital Gain at Rate 15%
                r = 4;
                // Each row from 4 through 10 writes all five columns 1 to 5, reading every set-off
                // field of its IncCYLA.
                if (ITR5.ScheduleCYLA.STCG15Per is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Short Term Capital Gain at Rate 30%
                r = 5;
                // r is reassigned to a literal before every block rather than incremented, so a
                // null section never shifts the rows that follow; row 5 is always STCG30Per.
                if (ITR5.ScheduleCYLA.STCG30Per is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Short Term Capital Gain at Applicable Rate
                r = 6;
                // Row 6 holds STCGAppRate, and row 7 below holds STCGDTAARate, completing the
                // short-term group that began at row 4.
                if (ITR5.ScheduleCYLA.STCGAppRate is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Short Term of DTAA at Applicable Rate
                r = 7;
                if (ITR5.ScheduleCYLA.STCGDTAARate is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Long Term Capital Gain at Rate 10%
                r = 8;
                // Rows 8 to 10 hold the long-term groups in the order LTCG10Per, LTCG20Per,
                // LTCGDTAARate.
                if (ITR5.ScheduleCYLA.LTCG10Per is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Long Term Capital Gain at Rate 20%
                r = 9;
                if (ITR5.ScheduleCYLA.LTCG20Per is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Long Term of DTAA at Applicable Rate
                r = 10;
                // Row 10 is the last of the capital gain rows that write all five columns.
                if (ITR5.ScheduleCYLA.LTCGDTAARate is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Other Sources
                r = 11;
                // Row 11 writes columns 1, 2, 3 and 5. Column 4 (OthSrcLossNoRaceHorseSetoff) is
                // not read here, so that cell keeps its prior text.
                if (ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Profit from Race Horse
                r = 12;
                // Row 12 again writes all five columns, including column 4 that row 11 skips.
                if (ITR5.ScheduleCYLA.ProfitFrmRaceHorse is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // Income offered for DTAA 
                r = 13;
                // Row 13 is the last per-head row and also writes all five columns.
                if (ITR5.ScheduleCYLA.IncOSDTAA is not null)
                {
                    sprCurrYearSetoff_Sheet1.Cells[r, 1].Text = Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[r, 5].Text = Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff).ToString();
                }

                // total
                r = 14;
                // The current-year loss totals go to text boxes rather than the grid, so grid row
                // 14 receives only the set-off totals written below.
                if (ITR5.ScheduleCYLA.TotalCurYr is not null)
                {
                    // TotHPlossCurYr, TotBusLoss and TotOthSrcLossNoRaceHorse go to txtHPLoss,
                    // txtBPLoss and txtOSLoss in that order, each through the same Val conversion
                    // as the grid cells.
                    txtHPLoss.Text = Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotHPlossCurYr).ToString();
                    txtBPLoss.Text = Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotBusLoss).ToString();
                    txtOSLoss.Text = Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse).ToString();
                }

                // Row 14 is addressed with the literal 14 and filled only in columns 2 to 4, one
                // per loss type. Columns 1 and 5 of this row are not written by this method.
                if (ITR5.ScheduleCYLA.TotalLossSetOff is not null)
                {
                    // Each total lands in the same column as the matching per-head set-off amounts
                    // above it. For example, TotBusLossSetoff goes to column 3, the column where
                    // rows 4 to 13 put BusLossSetoff.
                    sprCurrYearSetoff_Sheet1.Cells[14, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[14, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[14, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff).ToString();
                }

                // Row 15 holds the balance of each loss type after set-off, again only in columns
                // 2 to 4. When either summary section is absent, its row keeps its earlier
                // contents.
                if (ITR5.ScheduleCYLA.LossRemAftSetOff is not null)
                {
                    // The three balances follow the same column order as row 14: house property in
                    // 2, business in 3 and other sources in 4.
                    sprCurrYearSetoff_Sheet1.Cells[15, 2].Text = Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[15, 3].Text = Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff).ToString();
                    sprCurrYearSetoff_Sheet1.Cells[15, 4].Text = Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff).ToString();
                }
            }
        }
    }
    #endregion
}
