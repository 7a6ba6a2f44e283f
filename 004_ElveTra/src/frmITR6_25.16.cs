/*
 * Copies the carry-forward loss schedule (ScheduleCFL) of a parsed ITR6 JSON object into the
 * sprBfCfLosses_Sheet1 grid of the frmITR6_25 form. ImportScheduleCFL visits the schedule's
 * sections in a fixed order and gives each one a fixed grid row: rows 0 to 14 hold the per-year
 * sections, read through CarryFwdLossDetail, and rows 15 to 20 hold the summary sections, read
 * through LossSummaryDetail. Each amount passes through Conversion.Val and back to text before it
 * is stored, and each filing date is reformatted as dd/MM/yyyy. A section that is null leaves its
 * row untouched, and no cell is ever cleared, so text already in the grid survives wherever the
 * JSON has no value. The method only reads the JSON object and only writes the Text of grid cells;
 * it computes no sums of its own.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
public partial class frmITR6_25 : Form
{

        /// <summary>
        /// Reads ITR6 and never assigns to it, so the caller's variable refers to the same object
        /// after the call. The work is a fixed sequence of section-to-row copies with no loop and
        /// no return value; its only effect is the Text of cells in sprBfCfLosses_Sheet1. Because
        /// cells are set and never reset, calling it twice with different JSON can leave a mix: a
        /// section present the first time and null the second keeps its first values on screen.
        /// </summary>
        private void ImportScheduleCFL(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // When the whole schedule is absent, nothing below runs and every cell of the grid
            // keeps whatever text it already had.
            if ((ITR6.ScheduleCFL != null))
            {
                // R is the grid row index. Each section assigns R a literal value before its null
                // check rather than incrementing it, so a section's row never depends on whether
                // earlier sections were present. The layout is therefore fixed: row 0 for the
                // oldest year section up to row 20 for the final summary.
                short R = 0;
                // Row 0 receives the oldest year section. The check covers only the section
                // object, and CarryFwdLossDetail is read straight through, so this code assumes
                // that any section present also carries its CarryFwdLossDetail; otherwise the
                // property access throws. Rows 0 to 5 fill only the filing date in column 1 and
                // one amount in column 7.
                if (ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY != null)
                {
                    // The filing date is written only when Information.IsDate accepts
                    // DateOfFiling. A blank or unparseable value skips the write, so column 1
                    // keeps its earlier text instead of being blanked. When accepted, the value is
                    // converted to a date and reformatted with a two-digit day, a two-digit month
                    // and a four-digit year, separated by slashes.
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    // Unlike the date, the amount cell is always written once the section exists.
                    // Conversion.Val reads the value as a number and Conversions.ToString turns it
                    // back into plain number text, so an amount of 25000 is stored as "25000".
                    // Text that does not begin with a number gives 0 from Val, which puts "0" in
                    // the cell rather than leaving it blank.
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // R is set to the next row even when the section above was null, which keeps every
                // later section on its own fixed row.
                R = (short)1;
                // Row 1 follows the shape of row 0: the date in column 1 and LossFrmSpecifiedBusCF
                // in column 7, with nothing else written.
                if (ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                R = (short)2;
                if (ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 3 keeps the same two-cell shape as rows 0 to 2.
                R = (short)3;
                if (ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 4 is one of the six oldest year sections (rows 0 to 5), which all share the
                // two-cell shape. In these rows, columns 2 to 6 and 8 to 11 are never written by
                // this method.
                R = (short)4;
                if (ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 5 is the last row with the two-cell shape; from row 6 on, each year section
                // carries more amounts.
                R = (short)5;
                if (ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 6 starts a wider shape used through row 10: the date in column 1, amounts in
                // columns 2 to 5 and 7 to 10, and columns 6 and 11 left untouched.
                R = (short)6;
                if (ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    // The column map for the year rows that follows holds for every one of rows 6
                    // to 14: column 2 TotalHPPTILossCF, 3 BroughtFrwrdBusLoss, 4
                    // AmtAdjAccOptTaxUs115BAA_115BA, 5 BroughtFrwdBusLossSetOffDrYr, 7
                    // LossFrmSpecifiedBusCF, 8 LossFrmLifeInsBusUs115B, 9 TotalSTCGPTILossCF and
                    // 10 TotalLTCGPTILossCF. Moving a column means changing the same index in
                    // every block that uses it.
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    // Column 4 is written only in the year rows 6 to 14; none of the summary rows
                    // sets it.
                    sprBfCfLosses_Sheet1.Cells[R, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    // In the year rows, BroughtFrwdBusLossSetOffDrYr goes to column 5, next to
                    // BroughtFrwrdBusLoss in column 3. The summary rows from 15 on put
                    // BroughtFrwdBusLossSetOffDrYr in column 3 instead and leave column 5 alone.
                    sprBfCfLosses_Sheet1.Cells[R, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    // Column 7 is the only amount column that every year row from 0 to 14 fills.
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }
                // Row 7 repeats the nine-cell shape of row 6 for the second previous year section.
                R = (short)7;
                if (ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[R, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[R, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }
                // Row 8 holds LossCFFromPrevYrToAY in the same nine-cell shape.
                R = (short)8;
                if (ITR6.ScheduleCFL.LossCFFromPrevYrToAY != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[R, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[R, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }
                // Row 9 holds LossCFCurrentAssmntYear. The sections named with a year suffix
                // follow in rows 10 to 14, in ascending order of that suffix.
                R = (short)9;
                if (ITR6.ScheduleCFL.LossCFCurrentAssmntYear != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[R, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[R, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }
                // Row 10 is the last row with the nine-cell shape; it still leaves columns 6 and
                // 11 unwritten.
                R = (short)10;
                if (ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021 != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[R, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[R, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }
                // Row 11 starts the full shape used through row 14, which writes the date and
                // every amount column from 2 to 11.
                R = (short)11;
                if (ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022 != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[R, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[R, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    // Column 6 reads LossFrmSpecBusCF, a different property from
                    // LossFrmSpecifiedBusCF in column 7. Both are read, each into its own cell,
                    // and only rows 11 to 20 (apart from row 18) set column 6.
                    sprBfCfLosses_Sheet1.Cells[R, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    // Column 11 takes OthSrcLossRaceHorseCF. Among the year rows, only rows 11 to
                    // 14 fill it.
                    sprBfCfLosses_Sheet1.Cells[R, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }
                // Row 12 repeats the eleven-cell shape of row 11.
                R = (short)12;
                if (ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023 != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[R, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[R, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }
                // Row 13 repeats the same eleven-cell shape.
                R = (short)13;
                if (ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024 != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[R, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[R, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }
                // Row 14 is the last year row. Every row from 0 to 14 reads through
                // CarryFwdLossDetail, while every row from 15 to 20 reads through
                // LossSummaryDetail.
                R = (short)14;
                if (ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025 != null)
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[R, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[R, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[R, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }
                // Row 15 is the first summary row. The summary sections have no filing date, so
                // column 1 is not written here or below, and columns 4 and 5 are skipped as well.
                // The value comes straight from the JSON and is not computed from rows 0 to 14, so
                // the grid shows whatever total the file holds even if it differs from the rows
                // above.
                R = (short)15;
                if (ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs != null)
                {
                    // As with the year rows, only the section object is checked. LossSummaryDetail
                    // is read without its own check, so it must be present whenever the section
                    // is.
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF));
                    // In the summary rows, column 3 takes BroughtFrwdBusLossSetOffDrYr, the value
                    // the year rows place in column 5.
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    // Columns 6 to 11 in this row use the same properties as in the year rows 11
                    // to 14: LossFrmSpecBusCF, LossFrmSpecifiedBusCF, LossFrmLifeInsBusUs115B,
                    // TotalSTCGPTILossCF, TotalLTCGPTILossCF and OthSrcLossRaceHorseCF.
                    sprBfCfLosses_Sheet1.Cells[R, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }
                // Row 16 writes the same eight summary cells, from AdjTotBFLossInBFLA.
                R = (short)16;
                if (ITR6.ScheduleCFL.AdjTotBFLossInBFLA != null)
                {
                    // Each summary amount goes through the same Val-then-text conversion as the
                    // year rows, so a missing or non-numeric amount inside a present section shows
                    // as "0", not as a blank.
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }
                // Row 17 writes the same eight summary cells, from CurrentAYloss.
                R = (short)17;
                if (ITR6.ScheduleCFL.CurrentAYloss != null)
                {
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }
                // Row 18 takes CurrentYearDistrUnitHolder and writes only four cells, columns 2,
                // 8, 9 and 10. Columns 1, 3 to 7 and 11 of this row are never written by this
                // method.
                R = (short)18;
                if (ITR6.ScheduleCFL.CurrentYearDistrUnitHolder != null)
                {
                    // Column 2 of row 18 follows the other rows and holds TotalHPPTILossCF.
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }
                // Row 19 returns to the eight-cell summary shape and writes columns 2, 3 and 6 to
                // 11 from CurrentYearLossCF.
                R = (short)19;
                if (ITR6.ScheduleCFL.CurrentYearLossCF != null)
                {
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }
                // Row 20 is the last row the method touches. Across all sections, the indices
                // written run from row 0 to row 20 and from column 1 to column 11, and column 0 is
                // never written.
                R = (short)20;
                // Like the other summary rows, TotalLossCFSummary is copied as stored rather than
                // added up from rows 15 to 19, so any change to how totals are shown has to come
                // from the JSON or from other code.
                if(ITR6.ScheduleCFL.TotalLossCFSummary != null)
                {
                    // The same eight cells as rows 15 to 17 and 19 are filled here, so a value
                    // missing from the JSON shows as "0" only if the section exists; if the whole
                    // section is null, the row keeps its previous text.
                    sprBfCfLosses_Sheet1.Cells[R, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[R, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[R, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[R, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[R, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }
            }
        }
}
}
