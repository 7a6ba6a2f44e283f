/*
 * Copies a parsed carry-forward loss schedule into the grid sheet sprBfCfLosses_Sheet1, one cell
 * at a time. ImportScheduleCFL maps each year slot of ITR3.ScheduleCFL to a fixed row: rows 0–13
 * hold the per-year entries, and rows 14–17 hold four summary entries. Each block writes its row
 * only when its source object is present. Cells are only written, never cleared, so any row or
 * column the data does not cover keeps whatever text the grid already held. The set of columns
 * grows with the row: rows 0–4 fill two cells, rows 5–8 fill eight, and rows 9–13 fill ten.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR3U_24MainJson;

namespace ElveTra
{
    public partial class frmITR3U_24
    {
        /// <summary>
        /// Reads ITR3 and writes its values into the grid as display text. ITR3 is passed by ref,
        /// but the method never assigns it, so the caller's variable is left unchanged. Values are
        /// copied as they arrive; nothing is summed, checked or recomputed. For example, if only
        /// LossCFFromPrev4thYearFromAY and TotalLossCFSummary are set, row 5 gets columns 1–5 and
        /// 7–9, row 17 gets its seven columns, and every other row stays as it was.
        /// </summary>
        private void ImportScheduleCFL(ref ITRJSon.ITR3JSon ITR3)
        {
            // With no schedule at all, the method returns before touching the grid, so earlier
            // contents of all eighteen rows remain.
            if (Information.IsNothing(ITR3.ScheduleCFL))
            {
                return;
            }
            // RowIndex is a short and is cast to int at each cell access. Each block assigns it
            // before use, so a value never carries over between blocks.
            short RowIndex;
            // Row 0 takes the oldest year slot. When this object is null, the whole row is skipped
            // rather than blanked.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY))
            {
                RowIndex = 0;
                // The date is written only if DateOfFiling is non-null and IsDate accepts it.
                // Conversions.ToDate throws on text it cannot convert, so this check keeps a bad
                // date from aborting the rest of the import. In that case the date cell is simply
                // left alone.
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    // Column 1 always receives the date as day/month/year with a four-digit year.
                    // For example, a DateOfFiling of "2021-07-31" that IsDate accepts is shown as
                    // "31/07/2021".
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                // For rows 0–4, only LossFrmSpecifiedBusCF is copied, into column 7. Columns 2–6
                // and 8–10 of these rows are never written by this method.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }
            // Row 1 follows exactly the same two-cell pattern as row 0, reading from the 8th-year
            // slot.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY))
            {
                RowIndex = 1;
                // Same guard as row 0. An unparseable date is skipped silently, and the loss value
                // below is still written.
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }
            // Row 2 uses the same two-cell pattern, reading from the 7th-year slot.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY))
            {
                RowIndex = 2;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }
            // Row 3 uses the same two-cell pattern, reading from the 6th-year slot.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY))
            {
                RowIndex = 3;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }
            // Row 4 is the last row with the narrow layout of column 1 and column 7 only.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY))
            {
                RowIndex = 4;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }
            // From row 5 on, the wider layout begins: columns 2–5 and 8–9 are filled as well.
            // Column 6 and column 10 are still not written for rows 5–8.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY))
            {
                RowIndex = 5;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                // Columns 2 through 5 take TotalHPPTILossCF, BrtFwdBusLoss, AdjustAccTax115BACAmt
                // and BusLossOthThanSpecLossCF, in that order. The same order is repeated in every
                // later year row.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                // Column 7 holds LossFrmSpecifiedBusCF in every year row from 0 to 13. That makes
                // it the one column, besides the date, shared by all fourteen year rows.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                // Columns 8 and 9 take the short-term and long-term fields, TotalSTCGPTILossCF and
                // TotalLTCGPTILossCF, in that order. They keep this order in every later row,
                // including the summary rows.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }
            // Row 6 repeats row 5's eight-cell layout for the 3rd-year slot.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
            {
                RowIndex = 6;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }
            // Row 7 repeats the same layout for the 2nd-year slot.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
            {
                RowIndex = 7;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }
            // Row 8 is the last row without columns 6 and 10. It reads from LossCFFromPrevYrToAY.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrevYrToAY))
            {
                RowIndex = 8;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }
            // Row 9 begins the full layout, which fills every column from 1 to 10. Rows 9 through
            // 13 all share this layout.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear))
            {
                RowIndex = 9;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                // Column 6 reads LossFrmSpecBusCF, a different property from LossFrmSpecifiedBusCF
                // in column 7. Keep the two apart when editing, because their names differ by only
                // a few letters.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF);
                // Column 10 takes OthSrcLossRaceHorseCF. It is written only for rows 9–13 and for
                // the summary rows.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }
            // Row 10 repeats row 9's ten-cell layout, reading from LossCFCurrentAssmntYear2021.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021))
            {
                RowIndex = 10;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }
            // Row 11 repeats the ten-cell layout, reading from LossCFCurrentAssmntYear2022.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022))
            {
                RowIndex = 11;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }
            // Row 12 repeats the ten-cell layout, reading from LossCFCurrentAssmntYear2023.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023))
            {
                RowIndex = 12;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }
            // Row 13 is the last per-year row. Adding another year slot would need a new row
            // index, which would shift the four summary rows below it.
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024))
            {
                RowIndex = 13;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling) && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }
            // From here on, RowIndex is assigned before the null check rather than inside it. The
            // row is still written only when its summary object exists.
            RowIndex = 14;
            // The summary rows read LossSummaryDetail instead of CarryFwdLossDetail, and none of
            // them writes a date into column 1.
            if (!Information.IsNothing(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs))
            {
                // Row 14 fills columns 2 and 5 through 10. Columns 3 and 4 are not written for
                // this row.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                // In rows 14 and 17, BusLossOthThanSpecLossCF goes to column 5, the same column it
                // uses in the year rows.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }
            RowIndex = 15;
            // Row 15 fills columns 2, 3 and 6 through 10. It leaves columns 4 and 5 untouched.
            if (!Information.IsNothing(ITR3.ScheduleCFL.AdjTotBFLossInBFLA))
            {
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                // In rows 15 and 16, BusLossOthThanSpecLossCF is placed in column 3, not column 5.
                // Anyone reading the grid back by column must follow this per-row mapping.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }
            RowIndex = 16;
            // Row 16 uses the same seven-cell layout as row 15, reading from CurrentAYloss.
            if (!Information.IsNothing(ITR3.ScheduleCFL.CurrentAYloss))
            {
                // Column 2 takes TotalHPPTILossCF in every summary row, as it does in year rows
                // 5–13.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }
            RowIndex = 17;
            // Row 17 uses the same columns as row 14, reading from TotalLossCFSummary. This block
            // is the last write the method makes.
            if (!Information.IsNothing(ITR3.ScheduleCFL.TotalLossCFSummary))
            {
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
                // The summary total is copied as supplied. It is not compared with, or rebuilt
                // from, the rows above.
                sprBfCfLosses_Sheet1.Cells[(int)RowIndex, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }
        }
    }
}
