/*
 * Copies the ScheduleCFL part of an already deserialized ITR3 object into the sprBfCfLosses_Sheet1
 * grid, which this form reaches through Cells indexed by row and then column. Each source entry
 * has its own fixed row. Rows 0 to 14 take the per-year entries, from LossCFFromPrev9thYearFromAY
 * through LossCFCurrentAssmntYear2025, and rows 15 to 18 take four summary entries. An entry is
 * read only when it is present, and its filing date is written only when it can be read as a date.
 * Nothing is cleared first, so a cell this code does not write keeps the text it held before the
 * call.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics.CodeAnalysis;
using System.Windows.Forms;
using BriteRex.API21;
using ElvaTec;


namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads from ITR3 and writes only grid cell text. The parameter is passed by ref, but the
        /// method never assigns it. The indices written reach row 18 and column 10, so the grid
        /// needs at least 19 rows and 11 columns. Column 0 is never touched, so whatever the grid
        /// shows there is left alone.
        /// </summary>
        private void ImportScheduleCFL(ref ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // A missing ScheduleCFL skips the whole import. Every row of the grid then stays
            // exactly as it was before the call.
            if (!(ITR3.ScheduleCFL == null))
            {

                // intCnt holds the target row. Each block assigns it a fixed number instead of
                // counting up, so a missing year entry leaves its row unwritten rather than
                // shifting later entries up by one. The rows therefore stay aligned with the grid
                // layout no matter which entries the data contains.
                short intCnt;
                // Rows 0 to 6 hold the seven PrevNth entries for N from 9 down to 3. For these
                // only the filing date and column 7 are copied, so columns 2 to 6 and 8 to 10 of
                // these rows keep their old text.
                if (!(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY == null))
                {
                    // Row number for the PrevNth entries is 9 minus N. Here N is 9, giving row 0,
                    // the top row of the grid.
                    intCnt = 0;
                    // CarryFwdLossDetail is read without a null test of its own, so a year entry
                    // that is present must carry it. Otherwise the member access throws a
                    // NullReferenceException before any cell of that row is written. The same
                    // holds in every year block below.
                    if ((ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        // IsDate screens out text that cannot be read as a date, so ToDate is
                        // never handed an unparseable value. An entry with a malformed date still
                        // gets its amounts copied; only column 1 keeps its old text.
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        {
                            // Column 1 is the filing-date column in every year row. The value is
                            // rewritten with the pattern dd/MM/yyyy (two-digit day, two-digit
                            // month, four-digit year) whatever form it arrived in, so the grid
                            // shows one consistent date layout.
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    // LossFrmSpecifiedBusCF goes to column 7 in all 19 rows, year rows and summary
                    // rows alike. It is the only amount every row writes.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (!(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY == null))
                {
                    // By the 9 minus N rule, the 8th previous-year entry lands in row 1. The
                    // blocks down to the 3rd previous year follow the same pattern and fill rows 2
                    // to 6 in turn.
                    intCnt = 1;
                    if ((ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (!(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY == null))
                {
                    intCnt = 2;
                    if ((ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (!(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY == null))
                {
                    intCnt = 3;
                    if ((ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (!(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY == null))
                {
                    intCnt = 4;
                    if ((ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (!(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY == null))
                {
                    intCnt = 5;
                    if ((ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // Row 6 is the last row limited to the filing date and column 7. From the next
                // block on, each row carries several amounts.
                if (!(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY == null))
                {
                    intCnt = 6;
                    if ((ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // From the 2nd previous-year entry onward, each row fills columns 2, 3, 4, 5, 7, 8
                // and 9 besides the date. The row still follows 9 minus N, so with N equal to 2
                // this entry sits in row 7.
                if (!(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY == null))
                {
                    intCnt = 7;
                    if ((ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    // Columns 2 through 5 take four separate amounts here. Column 6 is skipped in
                    // rows 7 to 10 and is first filled at row 11.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    // In year rows, column 3 holds BrtFwdBusLoss. In summary rows 16 and 17 the
                    // same column instead receives BusLossOthThanSpecLossCF from
                    // LossSummaryDetail.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BrtFwdBusLoss);
                    // Column 4, filled from AdjustAccTax115BACAmt, is written only in year rows 7
                    // to 14. No summary row writes column 4.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // LossCFFromPrevYrToAY takes row 8, which is 9 minus 1, directly below the 2nd
                // previous-year row. It uses the same column set as row 7.
                if (!(ITR3.ScheduleCFL.LossCFFromPrevYrToAY == null))
                {
                    intCnt = 8;
                    if ((ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // LossCFCurrentAssmntYear goes to row 9. The entries with a year suffix follow one
                // row each: 2021 in row 10, on through 2025 in row 14, so the row is the suffix
                // minus 2011.
                if (!(ITR3.ScheduleCFL.LossCFCurrentAssmntYear == null))
                {
                    intCnt = 9;
                    if ((ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }

                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    // Row 9 ends without column 6 or column 10, like rows 7, 8 and 10. Those two
                    // columns of these rows keep their earlier text.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF);

                }
                if (!(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021 == null))
                {
                    // Suffix 2021 minus 2011 gives row 10. This is the last row with the
                    // seven-column layout that starts at row 7.
                    intCnt = 10;

                    if ((ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }

                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // From the 2022 entry on, rows also fill column 6 from LossFrmSpecBusCF and column
                // 10 from OthSrcLossRaceHorseCF. Rows 11 to 14 are thus the only rows that write
                // every column from 1 to 10.
                if (!(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022 == null))
                {
                    intCnt = 11;
                    if ((ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    // LossFrmSpecBusCF and LossFrmSpecifiedBusCF are two separate properties that
                    // go to the neighbouring columns 6 and 7. Swapping either name would put both
                    // amounts under the wrong heading without any error.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    // Column 10 is the highest column index written anywhere in this method. It is
                    // filled only in rows 11 to 18.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Rows 12 to 14 repeat the row 11 layout exactly, changing only the source entry
                // and the row number: 2023 in row 12.
                if (!(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023 == null))
                {
                    intCnt = 12;
                    if ((ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Suffix 2024 minus 2011 gives row 13, with the same ten columns as rows 11 and
                // 12.
                if (!(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024 == null))
                {
                    intCnt = 13;
                    if ((ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // The 2025 entry is the newest year entry read and fills row 14, the last year
                // row. The summary rows begin directly after it.
                if (!(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025 == null))
                {
                    intCnt = 14;
                    if ((ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling != null))
                    {
                        if (Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling))
                        {
                            sprBfCfLosses_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                        }
                    }
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Summary rows 15 to 18 read LossSummaryDetail instead of CarryFwdLossDetail and
                // have no filing date. Column 1 is never written for them, so it keeps whatever it
                // held before. Here intCnt is set before each presence test, but a skipped entry
                // still leaves its row unwritten.
                intCnt = 15;
                // TotalOfBFLossesEarlierYrs fills row 15 with columns 2, 5, 6, 7, 8, 9 and 10.
                // Columns 3 and 4 of this row are not written.
                if (!(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs == null))
                {
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                    // In row 15, BusLossOthThanSpecLossCF goes to column 5, the same column the
                    // year rows use for it.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
                intCnt = 16;
                // AdjTotBFLossInBFLA fills row 16 with columns 2, 3, 6, 7, 8, 9 and 10. Columns 4
                // and 5 of this row keep their earlier text.
                if (!(ITR3.ScheduleCFL.AdjTotBFLossInBFLA == null))
                {
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                    // Here BusLossOthThanSpecLossCF is placed in column 3, not column 5 as in rows
                    // 7 to 15 and row 18. Rows 16 and 17 both use this placement, so the two
                    // blocks have to change together to stay alike.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
                intCnt = 17;
                // CurrentAYloss fills row 17 with the same column set as row 16, including
                // BusLossOthThanSpecLossCF in column 3.
                if (!(ITR3.ScheduleCFL.CurrentAYloss == null))
                {
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                // Row 18 is the last row written. It is set the same way as the other summary
                // rows, so a missing TotalLossCFSummary leaves it as it was.
                intCnt = 18;
                if (!(ITR3.ScheduleCFL.TotalLossCFSummary == null))
                {
                    sprBfCfLosses_Sheet1.Cells[intCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
                    // TotalLossCFSummary uses the same columns as row 15, with
                    // BusLossOthThanSpecLossCF back in column 5.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[intCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
                    // Column 10 of row 18 is the final cell the method writes. No totals are
                    // computed here: every summary figure shown is copied as given in the data,
                    // not added up from the year rows above.
                    sprBfCfLosses_Sheet1.Cells[intCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
            }
        }
    }
}
