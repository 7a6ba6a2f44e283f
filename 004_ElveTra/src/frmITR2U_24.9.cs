/*
 * Copies the loss grid sprBfCfLosses_Sheet1 into the ScheduleCFL section of an ITR2Json return
 * object. GenerateScheduleCFL first replaces ScheduleCFL with a new, empty instance and then reads
 * twelve grid rows by fixed index. Rows 0 to 7 are per-year entries, and each is written only when
 * its column 1 text passes Information.IsDate. Rows 8 to 11 are summary rows and are written on
 * every call. Column 1 supplies the filing date and columns 2 to 5 supply whole-number amounts.
 * Nothing is totalled or cross-checked here, so the grid must already show the figures that should
 * go out.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System;
using System.CodeDom.Compiler;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using BriteRex.API21;
using static Microsoft.VisualBasic.CompilerServices.LateBinding;
using static Microsoft.VisualBasic.CompilerServices.Operators;
using static Microsoft.VisualBasic.Strings;
using static BriteRex.API21.ITR2U_24MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        /// <summary>
        /// Fills only ITR2.ScheduleCFL and leaves every other part of ITR2 alone. The values are
        /// whatever the grid holds when this is called. Beyond the date test on rows 0 to 7, no
        /// amount is checked: negative, zero or blank cells go straight into the output as rounded
        /// longs.
        /// </summary>
        private void GenerateScheduleCFL(ref ITR2Json ITR2)
        {
            // A new ScheduleCFL replaces any earlier one, so a second call cannot mix in stale
            // entries. For example, if a year row's date was cleared since the last call, that
            // year now keeps whatever the new instance starts with instead of its old figures.
            ITR2.ScheduleCFL = new ITR2U_24MainJson.ITRJson.ScheduleCFLJson();

            // Eight year rows, 0 through 7 inclusive. The row index alone picks the target
            // property in the switch: row 0 is the 8th previous year and row 7 is the nearest
            // year. Inserting or reordering grid rows would therefore shift every year's figures
            // into the wrong property.
            for (var i = 0; i <= 7; i++)
            {
                // A row whose column 1 text is blank or not a date is skipped entirely, even when
                // columns 2 to 5 hold non-zero amounts. The test uses Text, the displayed string,
                // not the cell's Value.
                if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                {
                    switch (i)
                    {
                        // Rows 0 to 3 build the LossCarryFwdWithoutLossDetailJson shape and write
                        // three amounts from columns 2, 3 and 4. Column 5 of these rows is never
                        // read, so anything typed there is ignored.
                        case 0:
                            ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                            ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                            if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                            {
                                // Conversions.ToDate parses the displayed text under the current
                                // culture, and Strings.Format then writes it as yyyy-MM-dd. For
                                // example, text shown as 15-Sep-2019 is stored as 2019-09-15,
                                // whatever display format the grid uses.
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            // Each amount takes the same path. The cell Value goes through
                            // Conversion.Val, which reads only the leading numeric part of the
                            // text, so 1,500 gives 1 and an empty cell gives 0. Math.Round then
                            // applies banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4,
                            // before the cast to long. Columns 2, 3 and 4 feed TotalHPPTILossCF,
                            // TotalSTCGPTILossCF and TotalLTCGPTILossCF in every row of this
                            // method.
                            ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 2].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 3].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 4].Value));
                            break;

                        // Row 1 fills LossCFFromPrev7thYearFromAY. Its amount writes sit inside a
                        // second date test. Because the outer test on the same cell has already
                        // passed, the result is the same as the plain writes used in case 0.
                        case 1:
                            ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                            ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                            if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 2].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 3].Value));
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 4].Value));
                            }

                            break;

                        // Rows 2 and 3 repeat the case 0 pattern for the 6th and 5th previous
                        // years, each writing a formatted date and three amounts.
                        case 2:
                            ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                            ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                            if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 2].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 3].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 4].Value));
                            break;

                        case 3:
                            ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                            ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                            if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 2].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 3].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 4].Value));
                            break;

                        // From row 4 onward, each entry is a LossCarryFwdLossDetailJson, and
                        // column 5 supplies a fourth amount, OthSrcLossRaceHorseCF. Rows 4, 5 and
                        // 6 fill the 4th, 3rd and 2nd previous years.
                        case 4:
                            ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                            ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                            if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 2].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 3].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 4].Value));
                            // The (short) cast only widens back to int, so it addresses column 5
                            // exactly as a plain 5 would. The same holds for the cast column
                            // indexes in the summary rows below.
                            ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)5].Value));
                            break;

                        case 5:
                            ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                            ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                            if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 2].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 3].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 4].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)5].Value));
                            break;

                        case 6:
                            ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                            ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                            if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                            {
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 2].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 3].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 4].Value));
                            ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)5].Value));
                            break;

                        // Row 7 fills LossCFFromPrevYrToAY. Its name breaks the FromAY pattern of
                        // the other seven year properties, so keep it exact when changing this
                        // mapping.
                        case 7:
                            ITR2.ScheduleCFL.LossCFFromPrevYrToAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                            ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();

                            if (Information.IsDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text))
                            {
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling = Strings.Format(Conversions.ToDate(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 2].Value));
                            ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 3].Value));
                            ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, 4].Value));
                            ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)5].Value));
                            break;
                    }
                }
            }

            // The four summary rows have no date test. Every call creates all four summary
            // entries, and blank cells simply become 0 in each of the four fields. The figures are
            // copied as displayed: rows 0 to 7 are not summed here, and row 11 is not checked
            // against rows 8 to 10. Whatever logic keeps these totals consistent has to run on the
            // grid before this method.
            for (var i = 8; i <= 11; i++)
            {
                switch (i)
                {
                    // Row 8 becomes TotalOfBFLossesEarlierYrs. Its types are spelled with the full
                    // ITR2U_24MainJson.ITRJson prefix, but they are the same
                    // LossSummaryDetailMainJson types that rows 9 to 11 reach through the static
                    // import. All four summary rows read columns 2 to 5 into the same four fields.
                    case 8:
                        ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs = new ITR2U_24MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson();
                        ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail = new ITR2U_24MainJson.ITRJson.ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                        ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)2].Value));
                        ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)3].Value));
                        ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)4].Value));
                        ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)5].Value));
                        break;

                    // Row 9 becomes AdjTotBFLossInBFLA. Like the other summary rows, it takes all
                    // four amounts, including column 5 into OthSrcLossRaceHorseCF.
                    case 9:
                        ITR2.ScheduleCFL.AdjTotBFLossInBFLA = new ScheduleCFLJson.LossSummaryDetailMainJson();
                        ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                        ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)2].Value));
                        ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)3].Value));
                        ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)4].Value));
                        ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)5].Value));
                        break;

                    // Row 10 becomes CurrentAYloss and is written even when the grid row is empty,
                    // giving four zero fields.
                    case 10:
                        ITR2.ScheduleCFL.CurrentAYloss = new ScheduleCFLJson.LossSummaryDetailMainJson();
                        ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();

                        ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)2].Value));
                        ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)3].Value));
                        ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)4].Value));
                        ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)5].Value));
                        break;

                    // Row 11 becomes TotalLossCFSummary and is the last value written, so
                    // ScheduleCFL is fully populated when the loop ends. The grid has no further
                    // rows here, so any extra rows added below row 11 are never read.
                    case 11:
                        ITR2.ScheduleCFL.TotalLossCFSummary = new ScheduleCFLJson.LossSummaryDetailMainJson();
                        ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();

                        ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)2].Value));
                        ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)3].Value));
                        ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)4].Value));
                        ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(((FarPoint.Win.Spread.SheetView)sprBfCfLosses_Sheet1).Cells[i, (short)5].Value));
                        break;
                }
            }
        }
    }
}
