/*
 * Copies the carry-forward loss schedule of the ITR6 object passed in into the
 * sprBfCfLosses_Sheet1 grid of this form, one fixed grid row per source section. Prior-year
 * entries go to rows 0–8, the current-year entries to rows 9–13, and the summary totals to rows
 * 14–19. Each section is written only when its object is present, so missing sections leave their
 * grid row as it was. Every amount goes through Conversion.Val and back to text, so the grid
 * always receives plain numeric strings. Filing dates are reformatted as day/month/year. The
 * method only writes cell text and never clears or recalculates the grid, so any clearing must
 * happen before it is called.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the grid from ITR6.ScheduleCFL by overwriting cell Text values. The parameter is
        /// passed by ref but is never reassigned here; it is only read. Column 0 is never written,
        /// and in a given row any column the section does not map keeps its earlier text. For
        /// example, a value left in row 0 column 2 by an earlier load survives, because rows 0–5
        /// only write columns 1 and 7. Callers that reload a return into the same form should clear
        /// the sheet first if stale values matter.
        /// </summary>
        private void ImportScheduleCFL(ref ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {

            //ScheduleCFL

            if (Information.IsNothing(ITR6.ScheduleCFL))
            {
                // With no ScheduleCFL, the method leaves the whole grid untouched instead of
                // blanking it, so an earlier import's values remain visible.
                return;
            }


            // LRRow is the target grid row. Each section below sets it to a literal before
            // writing, so the row for a section does not depend on which earlier sections were
            // present. A skipped section does not shift the later rows up. The short is cast to
            // int at every cell index.
            short LRRow = 0;


            //fill Previous 9th later loss year:
            LRRow = 0;
            // Rows 0–5 (the oldest six years) carry only a filing date and one amount,
            // LossFrmSpecifiedBusCF, which goes in column 7. The other loss columns in these rows
            // are never written by this method.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY))
            {
                // The date cell is written only when DateOfFiling parses as a date. An empty or
                // unparseable value skips column 1, leaving its previous text, while the amount
                // cells below are still written. CarryFwdLossDetail itself is dereferenced without
                // a null check, so this code assumes every present year object carries a detail
                // object.
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    // IsDate and ToDate both parse with the current culture, and Strings.Format
                    // then renders the result with a fixed pattern. For example, an input of
                    // "2019-10-31" becomes "31/10/2019" in column 1.
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                // Conversion.Val reads the leading numeric part of the text and ignores embedded
                // spaces, then Conversions.ToString turns the double back into text. For example,
                // "150000" gives "150000", "1 500" gives "1500", "2,500" gives "2" because the
                // comma stops the parse, and "abc" gives "0". The cell therefore never holds
                // non-numeric text, but thousands separators in the source truncate the value.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
            }



            //fill Previous 8th later loss year:
            LRRow = 1;
            // Row 1 follows the same pattern as row 0: a date in column 1 when the date is valid,
            // and LossFrmSpecifiedBusCF in column 7.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
            }



            //fill Previous 7th later loss year:
            LRRow = 2;
            // Row 2 writes the same two cells, date and column 7, from the previous-7th-year
            // section.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
            }



            //fill Previous 6th later loss year:
            LRRow = 3;
            // Row 3 writes the same two cells from the previous-6th-year section.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
            }



            //fill Previous 5th later loss year:
            LRRow = 4;
            // Row 4 writes the same two cells from the previous-5th-year section.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
            }



            //fill Previous 4th later loss year:
            LRRow = 5;
            // Row 5 is the last of the date-and-column-7-only rows. From row 6 on, the year rows
            // also carry house property, business and capital gains amounts.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
            }



            //fill Previous 3rd later loss year:
            LRRow = 6;
            // Rows 6–9 share one column layout: 1 is the date, 2 is TotalHPPTILossCF, 3 is
            // BroughtFrwrdBusLoss, 4 is AmtAdjAccOptTaxUs115BAA_115BA, 5 is
            // BroughtFrwdBusLossSetOffDrYr, 7 is LossFrmSpecifiedBusCF, 8 is
            // LossFrmLifeInsBusUs115B, 9 is TotalSTCGPTILossCF and 10 is TotalLTCGPTILossCF.
            // Columns 6 and 11 are not written for these rows.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                // Each cell is an independent Val conversion, so an unparseable field becomes "0"
                // in its own cell without affecting its neighbours. For example, a blank
                // TotalHPPTILossCF writes "0" to column 2 even when column 3 holds a real amount.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                // Column 4 is filled only for the year rows 6–13. The summary rows from 14 on
                // never write column 4 or column 5.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                // Column 6 is skipped here, so column 7 is the next cell filled. The same
                // property, LossFrmSpecifiedBusCF, feeds column 7 in every year row from 0 to 13.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                // Decimal inputs keep their fraction through Val and ToString. For example,
                // "1200.75" is written as "1200.75", while "1200.00" is written as "1200".
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                // Column 10 is the last column written for rows 6–9. Column 11 is only populated
                // from row 10 onward.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
            }



            //fill Previous 2nd later loss year:
            LRRow = 7;
            // Row 7 uses the same nine-cell layout as row 6, read from the previous-2nd-year
            // section.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
            }



            //fill Previous 1st later loss year:
            LRRow = 8;
            // Row 8 takes its data from LossCFFromPrevYrToAY, a property whose name pattern
            // differs from the other prior-year ones. It is still written with the same layout as
            // rows 6 and 7.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrevYrToAY))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
            }



            //fill LossCFCurrentAssmntYear:
            LRRow = 9;
            // Row 9 is the last row with the rows 6–8 layout, so it has no column 6 or column 11
            // even though the later current-year rows have both.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF));
            }



            //fill LossCFCurrentAssmntYear2021:
            LRRow = 10;
            // Rows 10–13 extend the year layout with two more cells: column 6 gets
            // LossFrmSpecBusCF and column 11 gets OthSrcLossRaceHorseCF. That gives eleven written
            // cells per row, including the date.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                // LossFrmSpecBusCF (column 6) and LossFrmSpecifiedBusCF (column 7) are separate
                // properties with similar names. Swapping them would silently move amounts between
                // the two columns, because both convert the same way.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF));
                // Column 11 is the rightmost column this method writes. Only rows 10–16, 18 and 19
                // receive a value there.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
            }



            //fill LossCFCurrentAssmntYear2022:
            LRRow = 11;
            // Row 11 repeats the row 10 layout for the 2022 section, including the conditional
            // date in column 1.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
            }



            //fill LossCFCurrentAssmntYear2023:
            LRRow = 12;
            // Row 12 repeats the same eleven-cell layout for the 2023 section.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
            }

            //fill LossCFCurrentAssmntYear2024:
            LRRow = 13;
            // Row 13 is the final year row. Each year section has a fixed row, so a return holding
            // only this section fills row 13 and leaves rows 0–12 as they were.
            if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024))
            {
                if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling))
                {
                    this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
            }



            //fill TotalOfBFLossesEarlierYrs:
            LRRow = 14;
            // Rows 14–19 read from LossSummaryDetail instead of CarryFwdLossDetail and write no
            // date. Rows 14, 15, 16, 18 and 19 share one layout: 2 is TotalHPPTILossCF, 3 is
            // BroughtFrwdBusLossSetOffDrYr, 6 is LossFrmSpecBusCF, 7 is LossFrmSpecifiedBusCF, 8
            // is LossFrmLifeInsBusUs115B, 9 is TotalSTCGPTILossCF, 10 is TotalLTCGPTILossCF and 11
            // is OthSrcLossRaceHorseCF.
            if (!Information.IsNothing(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs))
            {
                // LossSummaryDetail is dereferenced unchecked in each summary section, so a
                // present summary object is expected to carry its detail object.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF));
                // In the summary rows, column 3 is filled from BroughtFrwdBusLossSetOffDrYr,
                // whereas the year rows put BroughtFrwrdBusLoss in column 3 and
                // BroughtFrwdBusLossSetOffDrYr in column 5.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                // Columns 4 and 5 are not written for summary rows, so the sequence jumps from
                // column 3 to column 6.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF));
            }



            //fill AdjTotBFLossInBFLA:
            LRRow = 15;
            // Row 15 uses the same eight-cell summary layout as row 14, read from
            // AdjTotBFLossInBFLA.
            if (!Information.IsNothing(ITR6.ScheduleCFL.AdjTotBFLossInBFLA))
            {
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF));
            }



            //fill CurrentAYloss:
            LRRow = 16;
            // Row 16 uses the same eight-cell summary layout, read from CurrentAYloss.
            if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentAYloss))
            {
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF));
            }



            //fill CurrentYearDistrUnitHolder:
            LRRow = 17;
            // Row 17 writes only four cells: column 2, then columns 8, 9 and 10. Columns 3, 6, 7
            // and 11 keep whatever they held before.
            if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder))
            {
                // Column 2 holds TotalHPPTILossCF here, as it does in every other year and summary
                // row.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalHPPTILossCF));
                // In this row, columns 8, 9 and 10 receive TotalSTCGPTILossCF, TotalLTCGPTILossCF
                // and OthSrcLossRaceHorseCF respectively. In rows 6–16, 18 and 19, those same
                // properties go to columns 9, 10 and 11.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalLTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.OthSrcLossRaceHorseCF));
            }



            //fill CurrentYearLoss:
            LRRow = 18;
            // Row 18 reads CurrentYearLossCF, whose name differs from the section comment above
            // it, and writes the standard eight-cell summary layout.
            if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentYearLossCF))
            {
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalLTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.OthSrcLossRaceHorseCF));
            }



            //fill TotalLossCFSummary:
            LRRow = 19;
            // Row 19 is the last row written. The values are copied as given and not summed from
            // the rows above, so this row shows whatever the source totals hold even if they
            // disagree with rows 0–18.
            if (!Information.IsNothing(ITR6.ScheduleCFL.TotalLossCFSummary))
            {
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF));
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF));
                // OthSrcLossRaceHorseCF in column 11 is the final cell filled. After this the
                // method returns without a return value or any refresh call.
                this.sprBfCfLosses_Sheet1.Cells[(int)LRRow, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF));
            }
        }
    }
}
