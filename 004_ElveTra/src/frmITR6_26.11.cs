/*
 * Copies the carry-forward loss schedule of a parsed ITR-6 return object into the FarPoint Spread
 * sheet sprBfCfLosses_Sheet1, one fixed sheet row per schedule entry. ImportScheduleCFL is the
 * only method here: it reads ITR6.ScheduleCFL and writes cell text at row indexes 0 to 21 and
 * column indexes 1 to 11. Each entry is checked for null on its own, so any mix of entries can be
 * present, and rows for missing entries are left as they were. Amounts pass through Conversion.Val
 * and Conversions.ToString and become plain numeric strings. Filing dates are written only when
 * Information.IsDate accepts them, and are then formatted as day/month/year.
 */
using System.Windows.Forms;
using DocumentFormat.OpenXml.Drawing;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Syncfusion.Compression.Zip;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIORenderer;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Office2007PptxParser.Implementation;
using Syncfusion.Pdf;
using Syncfusion.Windows.Forms.Diagram;
using BriteRex;
using BriteRex.API21;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the loss grid from the return object. Rows 0 to 15 come from the per-year entries,
        /// each read through its CarryFwdLossDetail. Rows 16 to 21 come from summary entries, each
        /// read through its LossSummaryDetail. The set of columns written differs by row group, so
        /// a cell that one group fills may never be touched for another. The method never assigns
        /// to ITR6 or its members, although the parameter is passed by ref. It also never clears
        /// the sheet, so cells not written keep any text they already had.
        /// </summary>
        private void ImportScheduleCFL(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // With no ScheduleCFL object at all, nothing is written and every cell keeps its
            // current text.
            if (!Information.IsNothing(ITR6.ScheduleCFL))
            {
                // J holds the sheet row index. Each block sets it to a fixed constant instead of
                // counting upward, so an entry's row never depends on which other entries exist.
                // If only the 2nd-year and 2026 entries are present, they land in rows 7 and 15,
                // and rows 0 to 6 and 8 to 14 stay untouched.
                short J;
                // Rows 0 to 7 get only the filing date in column 1 and LossFrmSpecifiedBusCF in
                // column 7; columns 2 to 6 and 8 to 11 of these rows are never written.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY))
                {
                    J = 0;
                    // IsDate guards the ToDate conversion. A value that is null or can't be read
                    // as a date leaves column 1 unchanged rather than raising a conversion error.
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        // In the format string, MM is the month and mm would be minutes, so the
                        // case matters. The slash is the date-separator placeholder, so the
                        // separator shown follows the current culture.
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    // Val reads the leading number of a value and stops at the first character it
                    // can't use, so 1500 becomes "1500", 12abc becomes "12", and text with no
                    // leading digits becomes "0". Because of this, a present entry always puts a
                    // number in column 7, never an empty cell.
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Same two-cell pattern as row 0, one row lower; the entries are laid out oldest
                // first.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY))
                {
                    J = 1;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 2 follows the same pattern; only the source entry and the row constant
                // change between these blocks.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY))
                {
                    J = 2;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 3: date and column 7 only.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY))
                {
                    J = 3;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 4: date and column 7 only.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY))
                {
                    J = 4;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 5: date and column 7 only.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY))
                {
                    J = 5;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 6: date and column 7 only.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
                {
                    J = 6;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Row 7 is the last row limited to the date and column 7.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
                {
                    J = 7;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }
                // Rows 8 to 11 use a wider set of columns: 1 to 5 and 7 to 10. Columns 6 and 11
                // are not written for these rows.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrevYrToAY))
                {
                    J = 8;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    // Column 2 takes TotalHPPTILossCF. All detail and summary rows that write
                    // column 2 use this field.
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF));
                    // For detail rows, column 3 takes BroughtFrwrdBusLoss. The summary rows from
                    // row 16 on put BroughtFrwdBusLossSetOffDrYr in column 3 instead.
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    // Column 4 is filled only by the detail rows 8 to 15; no summary row writes
                    // it.
                    this.sprBfCfLosses_Sheet1.Cells[J, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    // Column 5 takes BroughtFrwdBusLossSetOffDrYr, the same field the summary rows
                    // place in column 3.
                    this.sprBfCfLosses_Sheet1.Cells[J, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    // Column 7 is the one amount column that every detail row from 0 to 15 fills.
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    // Columns 8 to 10 carry LossFrmLifeInsBusUs115B, then TotalSTCGPTILossCF, then
                    // TotalLTCGPTILossCF, and this order is kept in every later block except row
                    // 19.
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }
                // Row 9 writes the same columns, in the same order, as row 8.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear))
                {
                    J = 9;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    // Each amount goes through Val before ToString, so stray text in any of these
                    // fields shows as 0 or as its leading number, not as the raw text.
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    this.sprBfCfLosses_Sheet1.Cells[J, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    this.sprBfCfLosses_Sheet1.Cells[J, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }
                // Row 10 uses the same column set as rows 8 and 9.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021))
                {
                    J = 10;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    this.sprBfCfLosses_Sheet1.Cells[J, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    this.sprBfCfLosses_Sheet1.Cells[J, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }
                // Row 11 is the last row limited to that set; from row 12 on, columns 6 and 11 are
                // added.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022))
                {
                    J = 11;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    this.sprBfCfLosses_Sheet1.Cells[J, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    this.sprBfCfLosses_Sheet1.Cells[J, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }
                // Rows 12 to 15 write columns 1 to 11, the fullest layout in the grid.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023))
                {
                    J = 12;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    this.sprBfCfLosses_Sheet1.Cells[J, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    this.sprBfCfLosses_Sheet1.Cells[J, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    // Column 6 reads LossFrmSpecBusCF, a property separate from
                    // LossFrmSpecifiedBusCF in column 7; both are read and placed side by side.
                    this.sprBfCfLosses_Sheet1.Cells[J, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    // Column 11 takes OthSrcLossRaceHorseCF, which detail rows before row 12 never
                    // fill.
                    this.sprBfCfLosses_Sheet1.Cells[J, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }
                // Row 13 uses the full layout of row 12.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024))
                {
                    J = 13;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    this.sprBfCfLosses_Sheet1.Cells[J, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    this.sprBfCfLosses_Sheet1.Cells[J, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    // As in row 12, column 6 and column 7 come from two different properties of
                    // the same detail object.
                    this.sprBfCfLosses_Sheet1.Cells[J, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }
                // Row 14 uses the full layout of row 12.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025))
                {
                    J = 14;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    this.sprBfCfLosses_Sheet1.Cells[J, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    this.sprBfCfLosses_Sheet1.Cells[J, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    this.sprBfCfLosses_Sheet1.Cells[J, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }
                // Row 15 is the last per-year detail row and the last row that receives a filing
                // date.
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026))
                {
                    J = 15;
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.DateOfFiling))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[J, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    this.sprBfCfLosses_Sheet1.Cells[J, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    this.sprBfCfLosses_Sheet1.Cells[J, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    this.sprBfCfLosses_Sheet1.Cells[J, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.LossFrmSpecBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }
                // Rows 16 to 18 and 20 to 21 are summary rows read through LossSummaryDetail. They
                // have no filing date and write columns 2, 3 and 6 to 11, leaving columns 1, 4 and
                // 5 untouched.
                if (!Information.IsNothing(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs))
                {
                    J = 16;
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF));
                    // In summary rows column 3 gets BroughtFrwdBusLossSetOffDrYr; the detail rows
                    // put that field in column 5 and BroughtFrwrdBusLoss in column 3.
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    // Columns 6 to 11 follow the same field order as detail rows 12 to 15, so
                    // those columns line up between the two groups.
                    this.sprBfCfLosses_Sheet1.Cells[J, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }
                // Row 17 uses the same summary layout as row 16, taken from AdjTotBFLossInBFLA.
                if (!Information.IsNothing(ITR6.ScheduleCFL.AdjTotBFLossInBFLA))
                {
                    J = 17;
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    this.sprBfCfLosses_Sheet1.Cells[J, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }

                // Row 18 uses the same summary layout, taken from CurrentAYloss.
                if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentAYloss))
                {
                    J = 18;
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    this.sprBfCfLosses_Sheet1.Cells[J, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }

                // Row 19 writes only four cells, and its field-to-column mapping differs from
                // every other row. Columns 3, 6, 7 and 11 are left as they were.
                if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder))
                {
                    J = 19;
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalHPPTILossCF));
                    // Here TotalSTCGPTILossCF goes to column 8, TotalLTCGPTILossCF to column 9 and
                    // OthSrcLossRaceHorseCF to column 10, each one column to the left of where
                    // rows 16 to 18 and 20 to 21 place the same fields.
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalLTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }

                // Row 20 returns to the summary layout of rows 16 to 18.
                if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentYearLossCF))
                {
                    J = 20;
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    this.sprBfCfLosses_Sheet1.Cells[J, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalLTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }

                // Row 21 is the last row written. It uses the same summary layout, taken from
                // TotalLossCFSummary, and the method computes no totals of its own; every cell
                // shows a value read from the return object.
                if (!Information.IsNothing(ITR6.ScheduleCFL.TotalLossCFSummary))
                {
                    J = 21;
                    this.sprBfCfLosses_Sheet1.Cells[J, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    this.sprBfCfLosses_Sheet1.Cells[J, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    this.sprBfCfLosses_Sheet1.Cells[J, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF));
                    this.sprBfCfLosses_Sheet1.Cells[J, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }
            }
        }
    }
}
