/*
 * Copies the loss grid sprBfCfLosses_Sheet1 into the ScheduleCFL section of an ITR2Json object
 * that the caller passes by reference. GenerateScheduleCFL makes two passes over the grid. The
 * first pass reads rows 0 to 7, and each row with a readable date in column 1 becomes one year's
 * entry holding that date and its amounts. The second pass reads rows 8 to 11, which always become
 * four summary entries. Amounts come from columns 2 to 5 and are turned into whole numbers, and
 * column 0 is never read. The grid must hold its values before the method runs, since nothing here
 * recalculates them.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR2_24MainJson;
using static BriteRex.API21.ITR2_24MainJson.ITRJson;
using static BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCFLJson;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        /// <summary>
        /// Fills ITR2.ScheduleCFL from the grid's current cells and returns nothing, so the result
        /// lives in the object the caller passed. Each call starts from a new ScheduleCFLJson, so
        /// nothing from an earlier call is kept.
        /// </summary>
        private void GenerateScheduleCFL(ref ITR2Json ITR2)
        {
            {
                // The ref local aliases the caller's variable, so every assignment below lands in
                // the caller's ITR2 even if ITR2Json is a value type. A plain copy would, in that
                // case, be filled and then thrown away at return.
                ref var withBlock = ref ITR2;
                // Replacing the whole schedule first means a year whose date cell is now empty is
                // not carried over from an earlier run.
                withBlock.ScheduleCFL = new ScheduleCFLJson();
                // Rows 0 to 7 are the per-year rows. The bound is inclusive, so eight rows are
                // read, and each is matched by exactly one case below.
                var loopTo = 7;
                for (var intRow = 0; intRow <= loopTo; intRow++)
                {
                    // A row is taken only when Information.IsDate accepts its column-1 text, which
                    // follows the current culture's date rules. A blank or unparsable cell skips
                    // the whole row, amounts included, so a year with figures but no date is not
                    // written.
                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text))
                    {
                        // The row index alone decides which year slot gets the entry. Row 0 fills
                        // LossCFFromPrev8thYearFromAY, each following row moves one slot on, and
                        // row 7 fills LossCFFromPrevYrToAY.
                        switch (intRow)
                        {
                            // Rows 0 to 3 use LossCarryFwdWithoutLossDetailJson, which gets three
                            // amounts here; column 5 of these rows is not read.
                            case 0:
                                {
                                    withBlock.ScheduleCFL.LossCFFromPrev8thYearFromAY = new LossCarryFwdWithoutLossDetailJson();
                                    var withBlock1 = withBlock.ScheduleCFL.LossCFFromPrev8thYearFromAY;
                                    withBlock1.CarryFwdLossDetail = new LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                    // This repeats the test made before the switch on the same
                                    // cell, so for a row that reached this point it holds and the
                                    // date is set.
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text))
                                    {
                                        // Conversions.ToDate parses the text under the current
                                        // culture, and Strings.Format writes it back as
                                        // year-month-day. For example, under a day-first culture
                                        // the text 15/07/2016 gives 2016-07-15, while under a
                                        // month-first culture that text would already have failed
                                        // IsDate.
                                        withBlock1.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text), "yyyy-MM-dd");
                                    }

                                    // Conversion.Val reads the leading number of the cell's value.
                                    // If the cell holds text, reading stops at the first character
                                    // that cannot be part of a number, so 1,500 gives 1 and abc
                                    // gives 0. Math.Round then rounds half to even before the cast
                                    // to long, so 1234.5 becomes 1234, 1235.5 becomes 1236 and
                                    // 99.4 becomes 99.
                                    withBlock1.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock1.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    // Columns 2, 3 and 4 feed TotalHPPTILossCF, TotalSTCGPTILossCF
                                    // and TotalLTCGPTILossCF in that order. Every case in both
                                    // loops uses this same column-to-field layout.
                                    withBlock1.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                }

                                break;
                            case 1:
                                {
                                    // The entry is created only inside its case, so a slot whose
                                    // row fails the date test is not created by this method.
                                    withBlock.ScheduleCFL.LossCFFromPrev7thYearFromAY = new LossCarryFwdWithoutLossDetailJson();
                                    var withBlock2 = withBlock.ScheduleCFL.LossCFFromPrev7thYearFromAY;
                                    withBlock2.CarryFwdLossDetail = new LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text))
                                    {
                                        withBlock2.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text), "yyyy-MM-dd");
                                    }

                                    withBlock2.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock2.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock2.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                }

                                break;
                            case 2:
                                {
                                    // Rows 1 to 3 repeat the row 0 pattern exactly; only the
                                    // target slot changes with the row index.
                                    withBlock.ScheduleCFL.LossCFFromPrev6thYearFromAY = new LossCarryFwdWithoutLossDetailJson();
                                    var withBlock3 = withBlock.ScheduleCFL.LossCFFromPrev6thYearFromAY;
                                    withBlock3.CarryFwdLossDetail = new LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text))
                                    {
                                        withBlock3.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text), "yyyy-MM-dd");
                                    }

                                    withBlock3.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock3.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock3.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                }

                                break;
                            case 3:
                                {
                                    withBlock.ScheduleCFL.LossCFFromPrev5thYearFromAY = new LossCarryFwdWithoutLossDetailJson();
                                    var withBlock4 = withBlock.ScheduleCFL.LossCFFromPrev5thYearFromAY;
                                    withBlock4.CarryFwdLossDetail = new LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text))
                                    {
                                        withBlock4.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text), "yyyy-MM-dd");
                                    }

                                    withBlock4.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock4.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock4.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                }

                                break;
                            case 4:
                                {
                                    // From row 4 on, the entry type is LossCarryFwdLossDetailJson,
                                    // whose detail also carries OthSrcLossRaceHorseCF. Rows 4 to 7
                                    // all share this four-amount layout.
                                    withBlock.ScheduleCFL.LossCFFromPrev4thYearFromAY = new LossCarryFwdLossDetailJson();
                                    var withBlock5 = withBlock.ScheduleCFL.LossCFFromPrev4thYearFromAY;
                                    withBlock5.CarryFwdLossDetail = new LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text))
                                    {
                                        withBlock5.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text), "yyyy-MM-dd");
                                    }

                                    withBlock5.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock5.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock5.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                    // Column 5 follows the same Val and round-half-to-even path as
                                    // the other amounts, so text with no leading number writes 0
                                    // here too.
                                    withBlock5.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 5].Value)));
                                }

                                break;
                            case 5:
                                {
                                    withBlock.ScheduleCFL.LossCFFromPrev3rdYearFromAY = new LossCarryFwdLossDetailJson();
                                    var withBlock6 = withBlock.ScheduleCFL.LossCFFromPrev3rdYearFromAY;
                                    withBlock6.CarryFwdLossDetail = new LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text))
                                    {
                                        withBlock6.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text), "yyyy-MM-dd");
                                    }

                                    withBlock6.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock6.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock6.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                    withBlock6.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 5].Value)));
                                }

                                break;
                            case 6:
                                {
                                    withBlock.ScheduleCFL.LossCFFromPrev2ndYearFromAY = new LossCarryFwdLossDetailJson();
                                    var withBlock7 = withBlock.ScheduleCFL.LossCFFromPrev2ndYearFromAY;
                                    withBlock7.CarryFwdLossDetail = new LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text))
                                    {
                                        withBlock7.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text), "yyyy-MM-dd");
                                    }

                                    withBlock7.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock7.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock7.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                    withBlock7.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 5].Value)));
                                }

                                break;
                            case 7:
                                {
                                    // Row 7, the last per-year row, fills LossCFFromPrevYrToAY
                                    // rather than a numbered earlier-year slot. It uses the same
                                    // four-amount layout as rows 4 to 6.
                                    withBlock.ScheduleCFL.LossCFFromPrevYrToAY = new LossCarryFwdLossDetailJson();
                                    var withBlock8 = withBlock.ScheduleCFL.LossCFFromPrevYrToAY;
                                    withBlock8.CarryFwdLossDetail = new LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                    if (Information.IsDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text))
                                    {
                                        withBlock8.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[intRow, 1].Text), "yyyy-MM-dd");
                                    }

                                    withBlock8.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock8.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock8.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                    withBlock8.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 5].Value)));
                                }

                                break;
                        }
                    }
                }

                {
                    // The summary rows work on the schedule created above, after every per-year
                    // slot has been settled. Their figures are copied as entered, not totalled
                    // from rows 0 to 7, so any agreement with the per-year rows depends on the
                    // grid, not on this code.
                    var withBlock9 = withBlock.ScheduleCFL;
                    var loopTo1 = 11;
                    // Rows 8 to 11 are read without any date test, so all four summary entries are
                    // created on every call, with 0 wherever a cell has no leading number.
                    for (var intRow = 8; intRow <= loopTo1; intRow++)
                    {
                        // As in the first loop, the switch maps each fixed row to one named
                        // summary property, and column 1 is not consulted here.
                        switch (intRow)
                        {
                            case 8:
                                {
                                    // Row 8 becomes TotalOfBFLossesEarlierYrs. It is built as a
                                    // LossSummaryDetailMainJson, and its LossSummaryDetail is
                                    // created before any amount is written.
                                    withBlock9.TotalOfBFLossesEarlierYrs = new LossSummaryDetailMainJson();
                                    var withBlock10 = withBlock9.TotalOfBFLossesEarlierYrs;
                                    withBlock10.LossSummaryDetail = new LossSummaryDetailMainJson.LossSummaryDetailJson();
                                    // Summary rows take columns 2 to 5 for the same four fields as
                                    // per-year rows 4 to 7, with the same rounding; for instance,
                                    // a cell holding 2500.5 is written as 2500.
                                    withBlock10.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock10.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock10.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                    withBlock10.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 5].Value)));
                                }

                                break;
                            case 9:
                                {
                                    // Row 9 fills AdjTotBFLossInBFLA with the same four-column
                                    // layout and rounding.
                                    withBlock9.AdjTotBFLossInBFLA = new LossSummaryDetailMainJson();
                                    var withBlock11 = withBlock9.AdjTotBFLossInBFLA;
                                    withBlock11.LossSummaryDetail = new LossSummaryDetailMainJson.LossSummaryDetailJson();
                                    withBlock11.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock11.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock11.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                    withBlock11.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 5].Value)));
                                }

                                break;
                            case 10:
                                {
                                    // Row 10 fills CurrentAYloss; like every summary row, it is
                                    // written whatever the date column shows.
                                    withBlock9.CurrentAYloss = new LossSummaryDetailMainJson();
                                    var withBlock12 = withBlock9.CurrentAYloss;
                                    withBlock12.LossSummaryDetail = new LossSummaryDetailMainJson.LossSummaryDetailJson();
                                    withBlock12.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock12.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock12.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                    withBlock12.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 5].Value)));
                                }

                                break;
                            case 11:
                                {
                                    // Row 11, the last row read, fills TotalLossCFSummary; any
                                    // rows after 11 in the grid are never read by this method.
                                    withBlock9.TotalLossCFSummary = new LossSummaryDetailMainJson();
                                    var withBlock13 = withBlock9.TotalLossCFSummary;
                                    withBlock13.LossSummaryDetail = new LossSummaryDetailMainJson.LossSummaryDetailJson();
                                    withBlock13.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 2].Value)));
                                    withBlock13.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 3].Value)));
                                    withBlock13.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 4].Value)));
                                    // This is the final write. Once the loop ends, the method
                                    // returns without any further check of the values.
                                    withBlock13.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[intRow, 5].Value)));
                                }

                                break;
                        }
                    }
                }
            }
        }
    }
}
