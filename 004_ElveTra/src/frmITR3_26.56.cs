/*
 * Copies the ScheduleCFL part of a parsed ITR3 return into the sprBfCfLosses_Sheet1 grid of the
 * form: one fixed row for each loss year, then four summary rows. ImportScheduleCFL checks each
 * year or summary object for null and writes its amounts as text into fixed columns. It writes
 * nothing back into the return. Rows 0 to 15 each hold one year, from the ninth prior year down to
 * the 2026 assessment year, with the filing date in column 1. Rows 16 to 19 hold totals taken from
 * LossSummaryDetail objects and have no date. Cells the data does not reach are left as they were.
 */
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITRJSon = BriteRex.API21.ITR3_26MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_26
    {
        #region "ImportScheduleCFL"
        /// <summary>
        /// Fills the loss grid from ITR3.ScheduleCFL using hard-coded positions, rows 0 to 19 and
        /// columns 1 to 10. The grid needs that many rows and columns for every write to land, and
        /// column 0 is never touched. ITR3 is passed by ref, but the method only reads it and never
        /// assigns it, so the caller's object comes back unchanged. No cell is cleared first. A
        /// cell is skipped when its source object is null or when its column is not mapped for that
        /// row, and a skipped cell keeps whatever text it held before the call.
        /// </summary>
        private void ImportScheduleCFL(ref ITRJSon.ITR3JSon ITR3)
        {
            // A return with no loss schedule leaves the whole grid as it was, because every write
            // below sits inside this check.
            if (ITR3.ScheduleCFL != null)
            {
                // iRow only picks the target row for the block that follows it. Each block sets
                // the row with a literal rather than by counting, so a block that is skipped
                // because its object is null does not shift any later row.
                short iRow;
                // Brought forward loss from the 9th prior year
                if (ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY != null)
                {
                    // Year blocks map to rows by age. The 9th prior year is row 0, and each later
                    // year is one row further down. So the 5th prior year lands in row 4, the 2nd
                    // prior year in row 7 and the previous year in row 8.
                    iRow = 0;
                    // The date is written only when DateOfFiling is non-null and
                    // Information.IsDate accepts it. The null test runs first and short-circuits.
                    // If either test fails, for example because the text does not parse as a date,
                    // column 1 keeps its earlier text and is not blanked.
                    if (ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        // Conversions.ToDate runs only after IsDate has accepted the value, and
                        // Strings.Format then writes it day first. A filing date of 31 July 2021
                        // becomes 31/07/2021. In a .NET custom date pattern the slash stands for
                        // the date separator of the current culture, so a culture with another
                        // separator puts that separator in the cell instead.
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    // For the ninth to second prior years, only the filing date and column 7
                    // (LossFrmSpecifiedBusCF) are filled. Columns 2 to 6 and 8 to 10 of rows 0 to
                    // 7 are never written by this method.
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // Brought forward loss from the 8th prior year
                if (ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY != null)
                {
                    // This block repeats the row-0 pattern, and only the source object and the row
                    // index change. Every year block needs a row index that no other block uses;
                    // two blocks sharing an index would overwrite each other's cells, and the
                    // later block in the code would win.
                    iRow = 1;
                    if (ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // Brought forward loss from the 7th prior year
                if (ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY != null)
                {
                    // The 7th prior year lands in row 2, following the rule that each step toward
                    // the current year moves one row down.
                    iRow = 2;
                    if (ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // Brought forward loss from the 6th prior year
                if (ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY != null)
                {
                    iRow = 3;
                    if (ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // Brought forward loss from the 5th prior year
                if (ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY != null)
                {
                    iRow = 4;
                    if (ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // Brought forward loss from the 4th prior year
                if (ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY != null)
                {
                    iRow = 5;
                    if (ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // Brought forward loss from the 3rd prior year
                if (ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY != null)
                {
                    iRow = 6;
                    if (ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    // The 3rd prior year sits in row 6 and, like rows 0 to 7, gets only the date
                    // and column 7.
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // Brought forward loss from the 2nd prior year
                if (ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY != null)
                {
                    iRow = 7;
                    if (ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    // Row 7 is the last of the rows limited to the date and column 7. The block
                    // below starts the wider column layout.
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                // Brought forward loss from the previous year
                if (ITR3.ScheduleCFL.LossCFFromPrevYrToAY != null)
                {
                    // The previous year, row 8, is the first block to fill the business and
                    // capital gain columns: 2 to 5 and 7 to 9. Columns 6 and 10 stay unwritten for
                    // this row.
                    iRow = 8;
                    if (ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    // Rows 8 to 15 share this column layout: 2 TotalHPPTILossCF, 3 BrtFwdBusLoss,
                    // 4 AdjustAccTax115BACAmt, 5 BusLossOthThanSpecLossCF, 7
                    // LossFrmSpecifiedBusCF, 8 TotalSTCGPTILossCF and 9 TotalLTCGPTILossCF. Each
                    // value is turned into cell text by the Visual Basic Conversions.ToString
                    // rules.
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    // Column 7 is the only amount column written for every year row from 0 to 15.
                    // A value placed there by an older-year block therefore always lines up with
                    // the same field in the newer rows.
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // Carry Forward Loss of assessment year 2020
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear != null)
                {
                    // Rows 9 to 11, for assessment years 2020 to 2022, repeat the row-8 layout
                    // exactly, so they also leave columns 6 and 10 untouched.
                    iRow = 9;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // Carry Forward Loss of assessment year 2021
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021 != null)
                {
                    // Row 10 differs from row 9 only in its source object. Every year block reads
                    // the same CarryFwdLossDetail shape, so the field names line up across blocks.
                    iRow = 10;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // Carry Forward Loss of assessment year 2022
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022 != null)
                {
                    // Row 11 is the last year row that still uses the seven-column layout of row
                    // 8.
                    iRow = 11;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // Carry Forward Loss of assessment year 2023
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023 != null)
                {
                    // From row 12 (assessment year 2023) to row 15, every block fills columns 2 to
                    // 10. These rows add column 6 and column 10 to the earlier layout.
                    iRow = 12;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    // Column 6 takes LossFrmSpecBusCF and column 7 takes LossFrmSpecifiedBusCF.
                    // The two property names differ only slightly, so any edit here has to keep
                    // each one on its own column. Column 6 is filled only in rows 12 to 19.
                    sprBfCfLosses_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    // Column 10 gets OthSrcLossRaceHorseCF. Like column 6, it is filled only in
                    // rows 12 to 19 and never for the older years.
                    sprBfCfLosses_Sheet1.Cells[iRow, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Carry Forward Loss of assessment year 2024
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024 != null)
                {
                    // Row 13 uses the same nine amount columns as row 12, and only the source year
                    // changes.
                    iRow = 13;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Carry Forward Loss of assessment year 2025
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025 != null)
                {
                    // Row 14 follows the same nine-column layout, and its date goes to column 1
                    // under the same two tests as every other year.
                    iRow = 14;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Carry Forward Loss of assessment year 2026
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026 != null)
                {
                    // Row 15 is the last year row, and the summary rows start right after it at
                    // 16. A further year block given index 16 would share cells with the
                    // earlier-years total.
                    iRow = 15;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iRow, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2026.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Total of earlier year losses
                iRow = 16;
                // Summary rows set iRow before the null test, unlike the year blocks. The index is
                // only used inside the test, so this order has no effect. These rows read
                // LossSummaryDetail instead of CarryFwdLossDetail and write no filing date, so
                // column 1 of rows 16 to 19 is never filled here.
                if (ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs != null)
                {
                    // The earlier-years total fills columns 2 and 5 to 10. Columns 3 and 4 of row
                    // 16 are not written, so they keep any earlier text.
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                    // Row 16 fills column 10 the same way as the year rows 12 to 15 above it.
                    sprBfCfLosses_Sheet1.Cells[iRow, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                // Brought forward losses adjusted in BFLA
                iRow = 17;
                // Row 17 has a different layout from rows 16 and 19. Here BusLossOthThanSpecLossCF
                // goes into column 3, while in the two total rows it goes into column 5. Columns 4
                // and 5 of this row are left alone.
                if (ITR3.ScheduleCFL.AdjTotBFLossInBFLA != null)
                {
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                    // Column 3 in this row receives BusLossOthThanSpecLossCF, although in the year
                    // rows 8 to 15 the same column holds BrtFwdBusLoss.
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                // Current year loss
                iRow = 18;
                // Row 18 uses the same columns as row 17: 2, 3 and 6 to 10, this time read from
                // CurrentAYloss.
                if (ITR3.ScheduleCFL.CurrentAYloss != null)
                {
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
                    // As in row 17, BusLossOthThanSpecLossCF goes into column 3 here, not column
                    // 5.
                    sprBfCfLosses_Sheet1.Cells[iRow, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                // Total loss C/F
                iRow = 19;
                // Row 19 matches the row-16 layout, columns 2 and 5 to 10, so the earlier-years
                // total and the carry-forward total line up column for column.
                if (ITR3.ScheduleCFL.TotalLossCFSummary != null)
                {
                    sprBfCfLosses_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
                    // This is the last write of the method. Nothing after it recalculates or
                    // checks the grid, so every total shown is the value carried in the return as
                    // read, not one summed from the rows above.
                    sprBfCfLosses_Sheet1.Cells[iRow, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
            }
        }
        #endregion
    }
}
