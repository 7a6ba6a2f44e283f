/*
 * Copies the rows of the sprBfCfLosses_Sheet1 grid into the ScheduleCFL section of the ITR2 JSON
 * object that the caller passes in. GenerateScheduleCFL first replaces ScheduleCFL with a fresh
 * instance. It then walks rows 0 to 7, where each row maps to one prior-year carry-forward entry
 * and is exported only when its column 1 text is a date. A second pass copies rows 8 to 11 into
 * four summary entries without any date check. Amounts come from columns 2 to 5, are parsed with
 * Conversion.Val and are rounded to whole numbers. Nothing is summed or compared across rows here,
 * so totals are whatever the grid holds.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26
    {
        /// <summary>
        /// Reads only from the grid and writes only into ITR2.ScheduleCFL. Calling it again
        /// rebuilds the schedule from the current grid contents rather than merging with an earlier
        /// result.
        /// </summary>
        private void GenerateScheduleCFL(ref BriteRex.API21.ITR2_26MainJson.ITRJson.ITR2Json ITR2)
        {
            // Starting from a new ScheduleCFLJson discards whatever an earlier call wrote, so a
            // year row whose date has since been cleared does not keep its old entry.
            ITR2.ScheduleCFL = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson();
            // Rows 0 through 7 inclusive are the eight year rows, ordered oldest first: row 0 is
            // the 8th previous year and row 7 is the year just before the current one.
            for (var lRow = 0; lRow <= (int)(8 - 1); lRow++)
            {
                // A year row is exported only when its column 1 text passes Information.IsDate. A
                // blank or non-date cell skips the whole row, so its amounts are dropped even if
                // non-zero, and its ScheduleCFL property is not assigned by this method.
                if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text))
                {
                    // The switch picks the target property by row index. Each case writes a
                    // different property, so the order in which rows are visited does not change
                    // the result.
                    switch (lRow)
                    {
                        // Rows 0 to 3 use the LossCarryFwdWithoutLossDetailJson shape, which
                        // receives only columns 2 to 4, so column 5 of these rows is never read.
                        case 0:
                            {
                                // The wrapper and its nested CarryFwdLossDetail are both created
                                // before any field is set, because every assignment below goes
                                // through the nested object.
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text))
                                {
                                    // Conversions.ToDate parses the cell text, and Strings.Format
                                    // rewrites it as a four-digit year, two-digit month and
                                    // two-digit day joined by hyphens, whatever layout the grid
                                    // showed.
                                    ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text), "yyyy-MM-dd");
                                }

                                // Conversion.Val reads the leading numeric part of the cell value,
                                // so an empty or non-numeric cell gives 0. Math.Round then rounds
                                // to the nearest whole number, with ties going to the even
                                // neighbour, before the cast to long. For example, 1234.5 gives
                                // 1234 and 1235.5 gives 1236.
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                                break;
                            }

                        // Row 1 follows the same pattern as row 0 and fills the 7th previous year
                        // from columns 1 to 4.
                        case 1:
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text), "yyyy-MM-dd");
                                }

                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                                break;
                            }

                        // Row 2 fills the 6th previous year, again with the date from column 1 and
                        // amounts from columns 2 to 4 only.
                        case 2:
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text), "yyyy-MM-dd");
                                }

                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                                break;
                            }

                        // Row 3 is the last row that uses the shape without column 5; it fills the
                        // 5th previous year.
                        case 3:
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text), "yyyy-MM-dd");
                                }

                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                                break;
                            }

                        // From row 4 onward the entry uses LossCarryFwdLossDetailJson, whose
                        // detail also has OthSrcLossRaceHorseCF, so these rows read four amount
                        // columns, 2 to 5.
                        case 4:
                            {
                                // The detail type here is CarryFwdLossDetailJson, not the
                                // CarryFwdWithoutLossDetailJson used for rows 0 to 3. Changing a
                                // row's case to the other shape changes which fields it can carry.
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text), "yyyy-MM-dd");
                                }

                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                                // Column 5 is exported only for rows 4 to 7, with the same Val and
                                // rounding rules as the other amounts. For example, a cell value
                                // of 2500.4 becomes 2500.
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 5].Value));
                                break;
                            }

                        // Row 5 fills the 3rd previous year with the date and all four amount
                        // columns.
                        case 5:
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text), "yyyy-MM-dd");
                                }

                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 5].Value));
                                break;
                            }

                        // Row 6 fills the 2nd previous year, with the same five-column layout as
                        // rows 4 and 5.
                        case 6:
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text), "yyyy-MM-dd");
                                }

                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 5].Value));
                                break;
                            }

                        // Row 7 is the year just before the current one and maps to
                        // LossCFFromPrevYrToAY rather than to an Nth-year property.
                        case 7:
                            {
                                // As with rows 4 to 6, the nested CarryFwdLossDetail must exist
                                // before the date and the four amounts are written into it.
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[lRow, 1].Text), "yyyy-MM-dd");
                                }

                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 5].Value));
                                break;
                            }
                    }
                }
            }

            // Rows 8 to 11 hold the summary lines and are exported on every call, whatever the
            // year rows contain. Column 1 is not checked for them, and no date is written.
            for (var lRow = 8; lRow <= 11; lRow++)
            {
                // Each case writes a distinct summary property. Values are copied straight from
                // the grid, not computed from rows 0 to 7, so the JSON holds the grid's figures
                // exactly as entered even where they differ from the sum of the year rows.
                switch (lRow)
                {
                    // Row 8 goes to TotalOfBFLossesEarlierYrs.
                    case 8:
                        {
                            // Summary entries use LossSummaryDetailMainJson, whose nested
                            // LossSummaryDetail is created first so its four amount fields can be
                            // assigned.
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson();
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                            // Columns 2 to 5 map to the same four fields as in the year rows 4 to
                            // 7, so one column holds the same kind of amount down the whole grid.
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 5].Value));
                            break;
                        }

                    // Row 9 goes to AdjTotBFLossInBFLA, using the same four-column mapping as row
                    // 8.
                    case 9:
                        {
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson();
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 5].Value));
                            break;
                        }

                    // Row 10 goes to CurrentAYloss. A blank row still produces an entry, with all
                    // four amounts 0 after Val.
                    case 10:
                        {
                            ITR2.ScheduleCFL.CurrentAYloss = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson();
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 5].Value));
                            break;
                        }

                    // Row 11 goes to TotalLossCFSummary and is the last grid row read; any rows
                    // beyond it are not exported.
                    case 11:
                        {
                            ITR2.ScheduleCFL.TotalLossCFSummary = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson();
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 2].Value));
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 3].Value));
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 4].Value));
                            // OthSrcLossRaceHorseCF is filled for every summary row, even though
                            // the four oldest year rows never export that column.
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lRow, 5].Value));
                            break;
                        }
                }
            }
        }
    }
}
