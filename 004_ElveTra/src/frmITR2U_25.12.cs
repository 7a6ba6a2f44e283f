/*
 * Copies the carry-forward loss grid on this form (sprBfCfLosses_Sheet1) into the ScheduleCFL part
 * of an ITR2 return object. Rows 0 to 7 are per-year rows, and each is written only when its
 * column 1 text passes Information.IsDate. Rows 8 to 11 are summary rows and are always written.
 * Every amount comes from a cell via Conversion.Val and is rounded to a long: columns 2, 3 and 4
 * feed TotalHPPTILossCF, TotalSTCGPTILossCF and TotalLTCGPTILossCF, and column 5 feeds
 * OthSrcLossRaceHorseCF for rows 4 to 11 only. A fresh ScheduleCFL is built on each call, so
 * nothing from an earlier call survives.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR2U_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Builds ITR2.ScheduleCFL from the grid's current contents and leaves every other part of
        /// ITR2 alone. It reads only rows 0 to 11 and columns 1 to 5, and it checks no totals: it
        /// writes each amount as the grid shows it.
        /// </summary>
        private void GenerateScheduleCFL(ref BriteRex.API21.ITR2U_25MainJson.ITRJson.ITR2Json ITR2)
        {
            // Replacing the whole schedule first means a per-year slot is assigned below only when
            // its row has a date, so a row cleared since the last call will not leave its old
            // values in the output.
            ITR2.ScheduleCFL = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleCFLJson();
            {
                // The first block walks the eight per-year rows, indexes 0 to 7 inclusive.
                int i = 0;
                while (i <= 7)
                {
                    // The date cell gates the whole row. A row that has amounts but no readable
                    // date, for example a blank or mistyped column 1, is skipped, and its slot in
                    // the new schedule is not assigned.
                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                    {
                        // The row index picks a fixed slot, oldest first: row 0 goes to the 8th
                        // previous year and row 7 to the immediately previous year. Reordering
                        // grid rows would therefore move amounts into different years.
                        switch (i)
                        {
                            case 0:
                                {
                                    // Rows 0 to 3 use the WithoutLossDetail types, which are given
                                    // no OthSrcLossRaceHorseCF value here, so column 5 of these
                                    // rows is never read.
                                    ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                    ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                    {
                                        // The cell text is parsed with the current culture and
                                        // written as ISO year-month-day. For example, 31/07/2019
                                        // under a day-first culture becomes "2019-07-31".
                                        ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                    }
                                    // Conversion.Val takes the leading number of the value, and
                                    // text with no leading number gives 0. Text such as "12,500"
                                    // gives 12, because Val stops at the comma. Math.Round then
                                    // rounds halves to even (1234.5 gives 1234, 1235.5 gives 1236)
                                    // before the cast to long.
                                    ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                    // Column 3 of the same row feeds TotalSTCGPTILossCF, using the
                                    // same Val and round-to-even rule.
                                    ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                    // Column 4 feeds TotalLTCGPTILossCF. With no race-horse column
                                    // for this slot, the row ends here.
                                    ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                    break;
                                }

                            // Row 1 maps to the 7th previous year and is filled exactly like row
                            // 0, from columns 1 to 4.
                            case 1:
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                    ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                    {
                                        // Same date conversion as row 0, so DateOfFiling always
                                        // comes out as yyyy-MM-dd, whatever format the cell text
                                        // used.
                                        ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                    }
                                    ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                    break;
                                }

                            // Row 2 maps to the 6th previous year, still without a race-horse
                            // amount.
                            case 2:
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                    ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                    {
                                        ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                    }
                                    ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                    break;
                                }

                            // Row 3 maps to the 5th previous year. It is the last row that uses
                            // the WithoutLossDetail shape.
                            case 3:
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                    ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                    {
                                        ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                    }
                                    ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                    break;
                                }

                            // From row 4 on, the slot type changes to LossCarryFwdLossDetailJson,
                            // which also carries OthSrcLossRaceHorseCF.
                            case 4:
                                {
                                    // Row 4 maps to the 4th previous year. Its container and
                                    // detail objects are both created before any field is set, so
                                    // the assignments below have an object to write to.
                                    ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                    ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                    {
                                        ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                    }
                                    ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                    // Column 5 is read only for rows 4 to 7 in this loop. A value
                                    // typed in column 5 of rows 0 to 3 never reaches the output.
                                    ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 5].Value));
                                    break;
                                }

                            case 5:
                                {
                                    // Row 5 maps to the 3rd previous year and reads the same five
                                    // columns as row 4.
                                    ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                    ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                    {
                                        ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                    }
                                    ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 5].Value));
                                    break;
                                }

                            case 6:
                                {
                                    // Row 6 maps to the 2nd previous year.
                                    ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                    ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                    {
                                        ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                    }
                                    ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 5].Value));
                                    break;
                                }

                            case 7:
                                {
                                    // Row 7, the last per-year row, maps to LossCFFromPrevYrToAY
                                    // rather than an ordinal-year slot.
                                    ITR2.ScheduleCFL.LossCFFromPrevYrToAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                    ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                    {
                                        ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                    }
                                    ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                    ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                    // Race-horse amount for the previous year, again rounded
                                    // half-to-even from column 5.
                                    ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 5].Value));
                                    break;
                                }
                        }
                    }
                    // The increment is checked, but the loop stops after i reaches 8, so it cannot
                    // overflow.
                    i = checked(i + 1);
                }
            }
            {
                // The second block handles the four summary rows, 8 to 11, with its own short
                // counter that starts where the per-year loop ended.
                short i = 8;
                while (i <= 11)
                {
                    // There is no date check here, so all four summary slots are always created,
                    // and blank cells give 0 through Conversion.Val.
                    switch (i)
                    {
                        case 8:
                            {
                                // Row 8 maps to TotalOfBFLossesEarlierYrs. The values are taken
                                // from the grid, not summed from rows 0 to 7, so a grid total that
                                // differs from the per-year rows is written unchanged.
                                ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs = new ScheduleCFLJson.LossSummaryDetailMainJson();
                                ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                                // Summary rows use the same column layout as the per-year rows,
                                // with columns 2, 3 and 4 for the three loss totals.
                                ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                // Summary rows all include column 5, unlike per-year rows 0 to 3.
                                ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 5].Value));
                                break;
                            }

                        // Row 9 maps to AdjTotBFLossInBFLA and is read as plain grid values, like
                        // every summary row.
                        case 9:
                            {
                                // LossSummaryDetailMainJson is shared by all four summary slots,
                                // so each gets the same four fields.
                                ITR2.ScheduleCFL.AdjTotBFLossInBFLA = new ScheduleCFLJson.LossSummaryDetailMainJson();
                                ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                                ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 5].Value));
                                break;
                            }

                        // Row 10 maps to CurrentAYloss.
                        case 10:
                            {
                                // The current-year loss row is written even when all its cells are
                                // empty, in which case all four amounts come out as 0.
                                ITR2.ScheduleCFL.CurrentAYloss = new ScheduleCFLJson.LossSummaryDetailMainJson();
                                ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                                ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 5].Value));
                                break;
                            }

                        // Row 11 maps to TotalLossCFSummary, the last row this method reads.
                        case 11:
                            {
                                // As with row 8, this total is copied from the grid as shown, so a
                                // mismatch with the rows above carries straight into the output.
                                ITR2.ScheduleCFL.TotalLossCFSummary = new ScheduleCFLJson.LossSummaryDetailMainJson();
                                ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                                ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 2].Value));
                                ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value));
                                ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                                ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 5].Value));
                                break;
                            }
                    }
                    // The short counter is widened to int for the addition and cast back. Since
                    // the loop ends when i reaches 12, the unchecked cast never wraps.
                    i = (short)unchecked(i + 1);
                }
            }
        }
    }
}
