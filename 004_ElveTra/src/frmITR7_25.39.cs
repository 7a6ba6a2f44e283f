/*
 * Copies the current-year loss set-off grid of the ITR7 form into the ScheduleCYLA part of the
 * return's JSON model. A single method walks the sheet sprCurrYearSetoff_Sheet1 row by row, and
 * each fixed row index picks which ScheduleCYLA member gets built and filled. Every cell goes
 * through the same chain: Conversion.Val turns the cell value into a double, Math.Round rounds it,
 * and a checked cast stores it as a long. The column layout is shared by all rows: column 1 holds
 * income under the head, columns 2 to 4 hold the three loss set-offs, column 5 holds income after
 * set-off, and column 0 is never read.
 */
namespace ElveTra
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using System.Windows.Forms.VisualStyles;
    using System.Xml;
    using global::ElvaTec;
    using global::FarPoint.CalcEngine;
    using global::FarPoint.Win;
    using global::FarPoint.Win.Spread;
    using global::FarPoint.Win.Spread.CellType;
    using global::FarPoint.Win.Spread.Model;
    using global::Microsoft.VisualBasic;
    using global::Microsoft.VisualBasic.CompilerServices;
    using global::MySql.Data.MySqlClient;
    using global::Newtonsoft.Json;
    using global::SHDocVw;
    using global::Syncfusion.DocIO;
    using global::Syncfusion.DocIO.DLS;
    using global::Syncfusion.DocToPDFConverter;
    using global::Syncfusion.Pdf;
    using global::BriteRex.API21;
    using global::System.Xml.Serialization;

    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// Builds a new ScheduleCYLA from the grid and stores it on the caller's ITR7 object
        /// through the ref parameter, replacing any schedule set there before. The result depends
        /// only on the current cell values, so the grid must already hold its final figures when
        /// this runs. The mapping is purely positional. If rows are inserted, removed or reordered
        /// in the sheet, a different schedule member gets filled and nothing reports the change.
        /// </summary>
        private void GenerateScheduleCYLA(ref ITR7_25MainJson.ITR7Json ITR7)
        {
            // The schedule is created before the loop so that it still exists when the sheet has
            // no rows. In that case the loop body never runs and every sub-object keeps the fresh
            // object's default.
            ITR7.ScheduleCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson();

            // The counter is an Int16 and its increment is checked, so it can only reach 32767
            // before an OverflowException. Rows past index 18 match no case and are skipped, so
            // extra rows add nothing to the output.
            for (Int16 i = 0; i <= checked(sprCurrYearSetoff_Sheet1.RowCount - 1); i = checked((Int16)(i + 1)))
            {
                // Each case builds its own sub-object and fills only the columns that apply to
                // that row. The set of columns read differs from row to row, so copying a case
                // onto a new row means checking which columns that row really uses.
                switch (i)
                {
                    // Row 0 holds the current-year losses available for set-off. It reads columns
                    // 2, 3 and 4 and skips columns 1 and 5.
                    case 0:
                        ITR7.ScheduleCYLA.TotalCurYr = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.TotalCurYrJson();
                        // A cell value goes through Val, then Round, then the cast. For example,
                        // "1234.5" gives Val 1234.5, and Math.Round's default round-half-to-even
                        // gives 1234; "1235.5" gives 1236. Val reads only the leading number, so
                        // "12abc" gives 12 and text with no leading number gives 0. A value too
                        // large for a long makes the checked cast throw OverflowException, which
                        // stops the whole method.
                        ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        break;

                    // Row 1 (HP) is the only income row that skips column 2. It fills
                    // BusLossSetoff and OthSrcLossNoRaceHorseSetoff but has no HPlossCurYrSetoff
                    // assignment.
                    case 1:
                        // Both the head object and its IncCYLA child are created here before any
                        // field is set. Setting a field on IncCYLA without creating it first would
                        // fail on a missing reference.
                        ITR7.ScheduleCYLA.HP = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.HPJson();
                        ITR7.ScheduleCYLA.HP.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.HPIncCYLAJson();
                        // Column 1 is the income of the current year under this head. Every income
                        // row from 1 to 16 reads it into IncOfCurYrUnderThatHead.
                        ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        // Column 5 is the income left after set-off. Every income row from 1 to 16
                        // reads it, but the code copies it straight from the grid and does not
                        // work it out from columns 1 to 4.
                        ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Rows 2, 3 and 4 all use BusIncCYLAJson and read columns 1, 2, 4 and 5. None
                    // of them reads column 3, so any business-loss figure typed in that column on
                    // these rows is dropped.
                    case 2:
                        ITR7.ScheduleCYLA.BusProfExclSpecProf = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.BusProfExclSpecProfJson();
                        ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
                        ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 3 fills SpeculationIncome. It has the same column layout as row 2 but
                    // writes to a separate IncCYLA object.
                    case 3:
                        ITR7.ScheduleCYLA.SpeculationIncome = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.SpeculationIncomeJson();
                        ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
                        ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 4 fills SpecifiedBusIncome. Like rows 2 and 3, it reads every column
                    // except column 3.
                    case 4:
                        ITR7.ScheduleCYLA.SpecifiedBusIncome = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.SpecifiedBusIncomeJson();
                        ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
                        ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Rows 5 to 11, 13, 15 and 16 read all five columns, 1 to 5, into an
                    // IncCYLAJson. For each of these rows the output has all four set-off related
                    // fields alongside the income under the head.
                    case 5:
                        // STCG15Per, STCG30Per, STCGAppRate, STCGDTAARate and STCG20Per all use
                        // STCGJson, but each row creates its own instance. The members therefore
                        // share no data with each other.
                        ITR7.ScheduleCYLA.STCG15Per = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                        ITR7.ScheduleCYLA.STCG15Per.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 6 fills STCG30Per and reads the same columns as row 5.
                    case 6:
                        ITR7.ScheduleCYLA.STCG30Per = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                        ITR7.ScheduleCYLA.STCG30Per.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 7 fills STCGAppRate and reads columns 1 to 5.
                    case 7:
                        ITR7.ScheduleCYLA.STCGAppRate = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                        ITR7.ScheduleCYLA.STCGAppRate.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 8 fills STCGDTAARate and reads columns 1 to 5.
                    case 8:
                        ITR7.ScheduleCYLA.STCGDTAARate = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                        ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Rows 9, 10, 11 and 16 use LTCGJson, each with its own IncCYLAJson child.
                    case 9:
                        ITR7.ScheduleCYLA.LTCG10Per = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
                        ITR7.ScheduleCYLA.LTCG10Per.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 10 fills LTCG20Per and reads columns 1 to 5.
                    case 10:
                        ITR7.ScheduleCYLA.LTCG20Per = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
                        ITR7.ScheduleCYLA.LTCG20Per.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 11 fills LTCGDTAARate and reads columns 1 to 5.
                    case 11:
                        ITR7.ScheduleCYLA.LTCGDTAARate = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
                        ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Rows 12 and 14 use OSIncCYLAJson and read columns 1, 2, 3 and 5. Column 4,
                    // the other-source loss set-off, is never read for these rows, so
                    // OthSrcLossNoRaceHorseSetoff is not assigned for them.
                    case 12:
                        ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.OthSrcExclRaceHorseLotteryJson();
                        ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.OSIncCYLAJson();
                        ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 13 fills ProfitFrmRaceHorse. Unlike row 12, it uses IncCYLAJson and does
                    // read column 4.
                    case 13:
                        ITR7.ScheduleCYLA.ProfitFrmRaceHorse = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.ProfitFrmRaceHorseJson();
                        ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 14 fills IncOSDTAA. It has the same column layout as row 12, skipping
                    // column 4.
                    case 14:
                        ITR7.ScheduleCYLA.IncOSDTAA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncOSDTAAJson();
                        ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.OSIncCYLAJson();
                        ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 15 fills STCG20Per. It sits after the other-source rows rather than
                    // beside the other STCG rows, so the row index cannot be inferred from the
                    // member name.
                    case 15:
                        ITR7.ScheduleCYLA.STCG20Per = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                        ITR7.ScheduleCYLA.STCG20Per.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 16 fills LTCG12_5Per and is the last income row. It likewise sits apart
                    // from the other LTCG rows at 9 to 11.
                    case 16:
                        ITR7.ScheduleCYLA.LTCG12_5Per = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
                        ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                        ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value))));
                        break;

                    // Row 17 holds the totals of losses set off. It reads columns 2, 3 and 4,
                    // matching row 0, and these are copied from the grid rather than summed from
                    // rows 1 to 16.
                    case 17:
                        ITR7.ScheduleCYLA.TotalLossSetOff = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.TotalLossSetOffJson();
                        ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        break;

                    // Row 18 holds the loss still left after set-off, from the same columns 2 to
                    // 4. It is the last row the switch maps; anything below it in the sheet is
                    // ignored.
                    case 18:
                        ITR7.ScheduleCYLA.LossRemAftSetOff = new ITR7_25MainJson.ITR7Json.ScheduleCYLAJson.LossRemAftSetOffJson();
                        ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value))));
                        ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value))));
                        ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value))));
                        break;
                }
            }
        }
    }
}
