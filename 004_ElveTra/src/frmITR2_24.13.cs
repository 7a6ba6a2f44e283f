/*
 * Copies the carried-forward loss schedule from a parsed return object into rows 0 to 11 of the
 * losses grid on this form. The one method reads objJSon.ITR.ITR2.ScheduleCFL and writes text into
 * sprBfCfLosses_Sheet1. Rows 0 to 7 take one earlier year each, oldest first, and rows 8 to 11
 * take four summary blocks. Values become cell text through the Visual Basic conversion helpers,
 * so the grid holds strings rather than numbers. An absent block leaves its row as it already was,
 * since nothing clears the sheet first.
 */
using System.Diagnostics.CodeAnalysis;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using BriteRex;
using BriteRex.API21;

namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR2_24 : Form
    {
        /// <summary>
        /// Reads objJSon without reassigning it, so the ref only passes the same object through.
        /// The grid layout is fixed: column 1 holds the filing date, columns 2 to 4 hold the three
        /// loss totals and column 5 holds the race-horse loss, while column 0 is never written. If
        /// this is called twice with different files, the second overlays the first, except where
        /// the second lacks a block.
        /// </summary>
        private void ImportScheduleCFL(ref BriteRex.API21.ITR2_24MainJson objJSon)
        {
            // With no ScheduleCFL at all, the whole grid is left untouched, and every access below
            // relies on this check having passed.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL))
            {
                // Row index into the sheet. Each branch assigns it before use, so its value never
                // carries over from one block to the next.
                short i;
                // Row 0 holds the eighth year back. The blocks that follow count down to the
                // previous year on row 7, so the row is 8 minus the year offset; for example, the
                // 5th year back lands on row 3.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY))
                {
                    i = 0;
                    // Only the date has its own presence check. CarryFwdLossDetail itself is read
                    // without one, so a year block that exists is expected to carry its detail.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        // The value is converted to a date and reformatted day first, so 31 July
                        // 2023 shows as 31/07/2023. In a .NET date pattern the slash stands for
                        // the current culture's date separator, so another culture may show a
                        // different character there.
                        sprBfCfLosses_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    // The three totals go to columns 2, 3 and 4 through Conversions.ToString,
                    // replacing any text those cells held before.
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // This block follows the same pattern as row 0, one row lower. The eight year
                // blocks differ only in source property and row number, so a change to the column
                // layout must be repeated in each of them.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY))
                {
                    i = 1;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                // The sixth year back goes to row 2, with the same four columns as rows 0 and 1.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY))
                {
                    i = 2;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY))
                {
                    i = 3;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY))
                {
                    i = 4;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    // From the fourth year back onward, a fifth value goes to column 5. Rows 0 to
                    // 3 never write that column, so any text already there stays.
                    sprBfCfLosses_Sheet1.Cells[i, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
                {
                    i = 5;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
                {
                    i = 6;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // The most recent earlier year ends the per-year rows at row 7, using the same
                // detail shape as the older years.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY))
                {
                    i = 7;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                // Summary rows 8 and 9 set i outside their checks and take their totals from
                // LossSummaryDetail instead of CarryFwdLossDetail. They have no date, so column 1
                // stays untouched on these rows.
                i = 8;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs))
                {
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
                // Row 9 follows the same shape as row 8. When its block is absent, the row keeps
                // whatever it showed before.
                i = 9;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA))
                {
                    sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[i, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
                // Rows 10 and 11 have no presence check on CurrentAYloss or TotalLossCFSummary, so
                // the code requires both to be set whenever ScheduleCFL is. A missing one raises
                // an exception partway through, after rows 0 to 9 are already filled.
                i = 10;
                // Columns 2 to 5 here read the same four field names as the year rows, taken from
                // LossSummaryDetail.
                sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[i, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);
                // Row 11 is the last row written. It copies the four values from
                // TotalLossCFSummary as given, and nothing here checks them against the rows
                // above.
                i = 11;
                sprBfCfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[i, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }
        }
    }
}
