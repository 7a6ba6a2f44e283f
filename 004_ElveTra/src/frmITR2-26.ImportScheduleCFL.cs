/*
 * Copies the carried-forward loss schedule from a parsed return object into the fixed-layout grid
 * sprBfCfLosses_Sheet1, as text. ImportScheduleCFL walks objJSon.ITR.ITR2.ScheduleCFL in one pass.
 * It writes eight per-year rows (0 to 7), oldest year first, and then four summary rows (8 to 11).
 * Each block is skipped when its source node is null, and then the cells of that row keep whatever
 * text they already had, because nothing here clears cells. Column 0 is never written, so any
 * labels placed there elsewhere stay intact.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2_26
    {
        /// <summary>
        /// Fills the grid from the ScheduleCFL part of objJSon. The object is only read: the method
        /// assigns nothing back to it or to any of its members. All values are copied as given, and
        /// no totals are computed or checked here, so rows 8 to 11 are not compared against rows 0
        /// to 7.
        /// </summary>
        private void ImportScheduleCFL(ref ITR2_26MainJson objJSon)
        {
            // If the whole schedule is absent, the method returns without touching a single cell.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL))
            {
                // rowNo is set to a literal before each block instead of being incremented. This
                // keeps every year on a fixed row even when earlier blocks are skipped. For
                // example, with the 8th-year node null and the 7th-year node present, row 0 is
                // left untouched and the 7th year still lands on row 1.
                short rowNo;

                // Each per-year block follows the same shape: date in column 1 and three loss
                // amounts in columns 2 to 4. The block assumes CarryFwdLossDetail is present
                // whenever its parent node is, since only the parent is tested for null.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY))
                {
                    rowNo = 0;
                    // The filing date is the only per-year field with its own null check, so a
                    // missing date leaves column 1 as it was while the amounts are still written.
                    // Conversions.ToDate parses the value and raises an exception if it cannot be
                    // read as a date. Strings.Format then renders it as two-digit day, two-digit
                    // month and four-digit year, separated by slashes.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[rowNo, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    // Amounts are turned into text with Conversions.ToString and written straight
                    // into the cell. Column 2 takes TotalHPPTILossCF, column 3 takes
                    // TotalSTCGPTILossCF and column 4 takes TotalLTCGPTILossCF; the same column
                    // order is used in every row.
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // Same pattern as the block above, written to row 1.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY))
                {
                    rowNo = 1;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[rowNo, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // Same pattern, written to row 2.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY))
                {
                    rowNo = 2;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[rowNo, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // Same pattern, written to row 3. This is the last row that has no column 5.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY))
                {
                    rowNo = 3;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[rowNo, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // From this block on, the per-year rows also fill column 5.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY))
                {
                    rowNo = 4;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[rowNo, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    // Column 5 takes OthSrcLossRaceHorseCF only in rows 4 to 7. In rows 0 to 3
                    // that cell is never written, so it keeps its previous text.
                    sprBfCfLosses_Sheet1.Cells[rowNo, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Same five-column pattern as row 4, written to row 5.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
                {
                    rowNo = 5;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[rowNo, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Same five-column pattern, written to row 6.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
                {
                    rowNo = 6;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[rowNo, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // This last per-year block reads LossCFFromPrevYrToAY rather than a numbered year
                // node, and fills row 7 with all five columns.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY))
                {
                    rowNo = 7;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                        sprBfCfLosses_Sheet1.Cells[rowNo, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }

                // Total of brought forward Losses of earlier years:
                rowNo = 8;
                // The summary rows read LossSummaryDetail instead of CarryFwdLossDetail and carry
                // no filing date. Column 1 is therefore never written for rows 8 to 11, while
                // columns 2 to 5 use the same field order as the per-year rows. Here rowNo is set
                // before the null test; since it is used only inside the block, the order makes no
                // difference to the result.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs))
                {
                    // The inner LossSummaryDetail is assumed present whenever
                    // TotalOfBFLossesEarlierYrs is, since only the outer node is tested.
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                // Adjusted total losses brought fwd. in SI BFLA:
                rowNo = 9;
                // Row 9 is filled from AdjTotBFLossInBFLA with the same four columns. It is
                // skipped entirely when that node is null.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA))
                {
                    // As in row 8, the inner LossSummaryDetail is read without its own null test.
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                // Current Assessment Year Losses:
                rowNo = 10;
                // Row 10 is filled from CurrentAYloss with the same four columns. A null node
                // leaves the row unchanged.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss))
                {
                    // Column 2 again takes TotalHPPTILossCF, matching the column meaning used in
                    // all earlier rows.
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                // Total Losses to be Carried forward to future years:
                rowNo = 11;
                // Row 11 is filled from TotalLossCFSummary and is the last row written. Nothing in
                // the grid beyond row 11 is touched.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary))
                {
                    // The four columns written here line up with columns 2 to 5 above, so this row
                    // can be read across against rows 8 to 10.
                    sprBfCfLosses_Sheet1.Cells[rowNo, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[rowNo, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
            }
        }
    }
}
