/*
 * Fills the current-year loss set-off schedule (ScheduleCYLA) of an ITR7 JSON object from the
 * sprCurrYearSetoff grid on this form. GenerateScheduleCYLA walks every grid row in order and
 * chooses the JSON section to fill purely by the row's index, so grid row order and the case
 * numbers must stay in step. Columns have fixed roles throughout: column 1 is that head's
 * current-year income, columns 2, 3 and 4 are the house-property, business and other-source loss
 * figures, and column 5 is income after set-off; column 0 is never read. Every value passes
 * through Conversion.Val, Math.Round and a cast to long, so the JSON always carries whole numbers.
 * The method only reads the grid and writes into the passed object, so it should run once the grid
 * holds its final figures.
 */
using System;
using System.Data.SqlClient;
using System.Linq;
using System.Security.Cryptography;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using static BriteRex.API21.ITR7U_25MainJson;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        // ScheduleCYLA
        private void GenerateScheduleCYLA(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // A fresh schedule object replaces whatever ITR7.ScheduleCYLA held, so repeated calls
            // do not mix old and new figures. Any section whose row is absent from the grid is not
            // assigned by this method.
            ITR7.ScheduleCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson();
            // The loop runs from row 0 to RowCount - 1, so an empty sheet leaves the new schedule
            // with no sections assigned. The counter is a short because the case labels below are
            // short constants.
            for (short RowNo = 0; RowNo <= (sprCurrYearSetoff_Sheet1.RowCount - 1); RowNo++)
            {
                // There is no default branch. Rows past 18 are read by nothing, and a grid with
                // fewer than 19 rows leaves the later sections unset. Inserting or moving a grid
                // row shifts every section after it into the wrong JSON field.
                switch (RowNo)
                {
                    // Total Current Year
                    case ((short)0):
                        {
                            // Row 0 holds the current-year loss totals before set-off. It reads
                            // columns 2 to 4 only, because a totals row has no per-head income or
                            // after-set-off figure.
                            ITR7.ScheduleCYLA.TotalCurYr = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.TotalCurYrJson();
                            // Example of the conversion every field uses: a cell holding 1234.5
                            // gives Val 1234.5, and Math.Round rounds halves to the even
                            // neighbour, giving 1234; 1235.5 would give 1236. The result is then
                            // cast to long.
                            ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            break;
                        }

                    // House Property (HP)
                    case ((short)1):
                        {
                            // The house-property row allocates its section and its inner IncCYLA
                            // before setting fields, because the inner object is what receives the
                            // values.
                            ITR7.ScheduleCYLA.HP = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.HPJson();
                            ITR7.ScheduleCYLA.HP.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.HPIncCYLAJson();
                            // Column 2 is skipped for this row, so no house-property loss set-off
                            // is written against house-property income itself. Only columns 1, 3,
                            // 4 and 5 are mapped.
                            ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            // Column 3 feeds the business-loss set-off against house-property
                            // income; column 4 feeds the other-source loss set-off.
                            ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Business (BP)/ Professional Income (PGBP)(Excluding Speculative Income/ Profit & Loss in Short Term Capital Asset u/s 50 and Profit/ Loss from Specified Business u/s 35AD)
                    case ((short)2):
                        {
                            // Rows 2, 3 and 4 all use BusIncCYLAJson for their inner object. That
                            // type is never given a BusLossSetoff here, so column 3 is not read
                            // for any of these three rows.
                            ITR7.ScheduleCYLA.BusProfExclSpecProf = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.BusProfExclSpecProfJson();
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
                            // Column 1 is the business income of the year under this head; columns
                            // 2 and 4 give the house-property and other-source losses set off
                            // against it.
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            // Column 5 carries the income left after set-off as shown in the grid.
                            // No arithmetic is done here, so the grid is responsible for keeping
                            // it consistent with columns 1 to 4.
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // SPECULATION INCOME
                    case ((short)3):
                        {
                            // The speculation row follows the same column mapping as row 2. It
                            // reads columns 1, 2, 4 and 5 into its own SpeculationIncome section.
                            ITR7.ScheduleCYLA.SpeculationIncome = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.SpeculationIncomeJson();
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;

                        }

                    // PROFIT OR GAINS FROM SPECIFIED BUSINESS
                    case ((short)4):
                        {
                            // The specified-business row maps the same four columns as rows 2 and
                            // 3, into the SpecifiedBusIncome section.
                            ITR7.ScheduleCYLA.SpecifiedBusIncome = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.SpecifiedBusIncomeJson();
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Short term Capital Gain@15 %
                    case ((short)5):
                        {
                            // Rows 5 to 11 and rows 15 and 16 are capital-gain heads. Each one
                            // reads all five value columns 1 to 5. They share IncCYLAJson as the
                            // inner type, and the outer type is STCGJson for short-term rows and
                            // LTCGJson for long-term rows.
                            ITR7.ScheduleCYLA.STCG15Per = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            // For the capital-gain rows, column 3 is read as BusLossSetoff, unlike
                            // the business rows above. Business losses therefore reach these heads
                            // as well.
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Short term Capital Gain @30 %
                    case ((short)6):
                        {
                            // Row 6 reuses STCGJson, the same outer type as row 5. Only the target
                            // property, STCG30Per, tells the two rows apart in the output.
                            ITR7.ScheduleCYLA.STCG30Per = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Short Term Capital Gain - Applicable rate as per DTAA
                    case ((short)7):
                        {
                            // Row 7 is the short-term head taxed at the applicable DTAA rate. It
                            // fills STCGAppRate with the full column 1 to 5 mapping.
                            ITR7.ScheduleCYLA.STCGAppRate = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Short Term Capital Gain-Deemed at Applicable rate in India as per DTAA
                    case ((short)8):
                        {
                            // Row 8 fills STCGDTAARate. It is a separate property from row 7's,
                            // even though both use the same types.
                            ITR7.ScheduleCYLA.STCGDTAARate = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Long Term Capital Gain@10 %
                    case ((short)9):
                        {
                            // Row 9 is the first long-term head. It switches the outer type to
                            // LTCGJson and keeps the same five-column mapping.
                            ITR7.ScheduleCYLA.LTCG10Per = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Long Term Capital Gain@20 %
                    case ((short)10):
                        {
                            // Row 10 fills LTCG20Per in the same way as row 9.
                            ITR7.ScheduleCYLA.LTCG20Per = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Long Term Capital Gain - Applicable rate as per DTAA
                    case ((short)11):
                        {
                            // Row 11 is the last long-term row in this first block. The 12.5
                            // percent long-term row sits further down, at index 16.
                            ITR7.ScheduleCYLA.LTCGDTAARate = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Income From Other Sources Except Race Horse and Income taxable u/s. 115BB
                    case ((short)12):
                        {
                            // Rows 12 and 14 use OSIncCYLAJson. Neither row reads column 4, so no
                            // other-source loss is set off against other-source income. Only
                            // columns 1, 2, 3 and 5 are mapped.
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.OthSrcExclRaceHorseLotteryJson();
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.OSIncCYLAJson();
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            // After column 3 the mapping goes straight to column 5, which holds
                            // the income left after set-off.
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Profit fom Race Horse
                    case ((short)13):
                        {
                            // The race-horse row uses the general IncCYLAJson. Unlike row 12, it
                            // reads column 4 as well, so other-source losses can be set off
                            // against it.
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.ProfitFrmRaceHorseJson();
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Income Other Sources- Deemed (DTAA) at Rate as per DTAA
                    case ((short)14):
                        {
                            // Row 14 fills IncOSDTAA with the same four columns as row 12. Column
                            // 4 is again left unread.
                            ITR7.ScheduleCYLA.IncOSDTAA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncOSDTAAJson();
                            ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.OSIncCYLAJson();
                            ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            // Column 5 becomes the after-set-off income for this head.
                            ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Short term Capital Gain @ 20 %
                    case ((short)15):
                        {
                            // Rows 15 and 16 sit after the other-source rows in the grid, although
                            // they are capital-gain heads. Their case numbers must match those
                            // grid positions, not the order of the capital-gain block above.
                            ITR7.ScheduleCYLA.STCG20Per = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
                            ITR7.ScheduleCYLA.STCG20Per.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Long term Capital Gain @ 12.5 %
                    case ((short)16):
                        {
                            // Row 16 fills LTCG12_5Per. It uses the LTCGJson and IncCYLAJson types
                            // and reads all five value columns.
                            ITR7.ScheduleCYLA.LTCG12_5Per = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
                            ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 1].Value));
                            ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 5].Value));
                            break;
                        }

                    // Total Loss set off
                    case ((short)17):
                        {
                            // Row 17 holds the total of losses set off under each loss type. Like
                            // row 0, it reads columns 2 to 4 only, into TotalLossSetOff.
                            ITR7.ScheduleCYLA.TotalLossSetOff = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.TotalLossSetOffJson();
                            ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            break;
                        }
                    // Row 18 holds the loss still remaining after set-off under each loss type. It
                    // is the last row this method maps.
                    case ((short)18):
                        {
                            // Columns 2, 3 and 4 become the balances of house-property, business
                            // and other-source loss. They are copied as shown in the grid; no
                            // subtraction is done here.
                            ITR7.ScheduleCYLA.LossRemAftSetOff = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleCYLAJson.LossRemAftSetOffJson();
                            ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 2].Value));
                            ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 3].Value));
                            ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[RowNo, 4].Value));
                            break;
                        }
                }
            }
        }
    }
}
