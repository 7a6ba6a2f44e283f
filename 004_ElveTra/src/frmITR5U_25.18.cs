/*
 * Copies the capital-gains schedule of a parsed ITR5 object into the form's Spread sheets and one
 * text box. ImportScheduleCG reads three optional blocks of ITR5.ScheduleCG in turn: the
 * deduction-claim lists go row by row into four deduction sheets, the current-year loss set-off
 * figures go into fixed cells of sprCGSetOffLOsses_Sheet1, and the accrual figures go into fixed
 * cells of sprSetOffCY_Sheet1. A missing block leaves its grid as it was. Writing starts at row 0
 * and overwrites cells without clearing the sheets first, so any cell the import does not touch
 * keeps its earlier text. After filling, it calls the four deduction grids' Change handlers
 * directly.
 */
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;
using Microsoft.VisualBasic.CompilerServices;
using Font = System.Drawing.Font;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5U_25
    {
        /// <summary>
        /// Fills the capital-gains tabs from ITR5.ScheduleCG and only writes to controls; nothing
        /// in ITR5 is assigned. Each of the three top-level blocks is tested on its own, so a file
        /// that carries only AccruOrRecOfCG still fills that grid while the deduction and loss
        /// grids stay as they were.
        /// </summary>
        private void ImportScheduleCG(ref ITR5Json ITR5)
        {
            // Row cursor shared by the four deduction loops. It is a short, so each increment
            // needs an explicit cast back from the int that short + 1 produces.
            short intRowCnt;
            // IsNothing guards only the DeducClaimInfo block. When it is absent, the four
            // deduction sheets and txtTotalDeductClaim keep their current contents, but the Change
            // handlers at the end still run.
            if (!Information.IsNothing(ITR5.ScheduleCG.DeducClaimInfo))
            {
                // Here the cursor is reset before the null test, while the later lists reset it
                // inside their own null test. Either way, every list starts writing at row 0 of
                // its own sheet.
                intRowCnt = 0;
                // A null list skips its sheet entirely and leaves any rows already there
                // untouched.
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D != null)
                {
                    // Entries map one-to-one onto sheet rows in list order: entry k goes to row k
                    // and overwrites whatever text that row held.
                    foreach (var obj54D in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                    {
                        // Grows the sheet only when the cursor reaches its last row, which keeps
                        // one spare row after the data. Example: a 1-row sheet with two entries
                        // grows to 2 rows at index 0 and to 3 rows at index 1, ending with rows 0
                        // and 1 filled and row 2 empty. A 5-row sheet with two entries does not
                        // grow at all.
                        if (intRowCnt >= sprCGDeduction54D_Sheet1.RowCount - 1)
                        {
                            sprCGDeduction54D_Sheet1.RowCount += 1;
                        }

                        // A null acquisition date leaves column 0 of this row unwritten, so the
                        // cell keeps any earlier text.
                        if ((obj54D.DateofAcquisition != null))
                        {
                            // Any non-null value goes through Conversions.ToDate. The format
                            // string gives a two-digit day, a two-digit month and a four-digit
                            // year, joined by slashes.
                            sprCGDeduction54D_Sheet1.Cells[intRowCnt, 0].Text = Strings.Format(Conversions.ToDate(obj54D.DateofAcquisition), "dd/MM/yyyy");
                        }
                        // Amounts pass through Conversions.ToString with no test, so the amount
                        // columns are set on every pass.
                        sprCGDeduction54D_Sheet1.Cells[intRowCnt, 1].Text = Conversions.ToString(obj54D.CostofNewLandBuilding);
                        if ((obj54D.DateofPurchase != null))
                        {
                            sprCGDeduction54D_Sheet1.Cells[intRowCnt, 2].Text = Strings.Format(Conversions.ToDate(obj54D.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54D_Sheet1.Cells[intRowCnt, 3].Text = Conversions.ToString(obj54D.AmtDeposited);
                        sprCGDeduction54D_Sheet1.Cells[intRowCnt, 4].Text = Conversions.ToString(obj54D.AmtDeducted);
                        // DepositDate is tested with Information.IsDate rather than a null check.
                        // A value that is present but cannot be read as a date is skipped instead
                        // of reaching Conversions.ToDate.
                        if (Information.IsDate(obj54D.DepositDate))
                        {
                            sprCGDeduction54D_Sheet1.Cells[intRowCnt, 5].Text = Strings.Format(Conversions.ToDate(obj54D.DepositDate), "dd/MM/yyyy");
                        }
                        // Account number and IFSC are assigned as they are into columns 6 and 7,
                        // with no conversion.
                        sprCGDeduction54D_Sheet1.Cells[intRowCnt, 6].Text = obj54D.AccountNo;
                        sprCGDeduction54D_Sheet1.Cells[intRowCnt, 7].Text = obj54D.IFSC;
                        // Advances the cursor; the cast keeps it a short. After the loop its value
                        // equals the number of rows written for this list.
                        intRowCnt = (short)(intRowCnt + 1);
                    }
                }

                // The 54EC sheet uses four columns: transfer date, amount invested, investment
                // date and amount deducted, in that order. It has no deposit, account or IFSC
                // columns.
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC != null)
                {
                    intRowCnt = 0;
                    foreach (var obj54EC in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                    {
                        // Same spare-row rule as the 54D loop: the sheet grows only once the
                        // cursor reaches its last existing row.
                        if (intRowCnt >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                        {
                            sprCGDeduction54EC_Sheet1.RowCount += 1;
                        }
                        // Null dates in columns 0 and 2 are skipped, and those cells keep what
                        // they held.
                        if ((obj54EC.DateofTransfer != null))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[intRowCnt, 0].Text = Strings.Format(Conversions.ToDate(obj54EC.DateofTransfer), "dd/MM/yyyy");
                        }
                        // AmtInvested goes in column 1 and AmtDeducted in column 3; both are
                        // written on every pass.
                        sprCGDeduction54EC_Sheet1.Cells[intRowCnt, 1].Text = Conversions.ToString(obj54EC.AmtInvested);
                        if ((obj54EC.DateofInvestment != null))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[intRowCnt, 2].Text = Strings.Format(Conversions.ToDate(obj54EC.DateofInvestment), "dd/MM/yyyy");
                        }
                        sprCGDeduction54EC_Sheet1.Cells[intRowCnt, 3].Text = Conversions.ToString(obj54EC.AmtDeducted);

                        intRowCnt = (short)(intRowCnt + 1);
                    }
                }

                // The 54G sheet has the same eight-column layout as the 54D sheet, with
                // DateofTransfer in column 0 and CostofNewAsset in column 1.
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G != null)
                {
                    intRowCnt = 0;
                    foreach (var obj54g in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                    {
                        // With <= the test holds on every pass, because RowCount rises by one each
                        // time and so always stays ahead of the cursor. Each entry therefore adds
                        // a row whatever the sheet's size. Example: a 3-row sheet with two entries
                        // ends with 5 rows, with the entries in rows 0 and 1 and rows 2 to 4 left
                        // as they were.
                        if (intRowCnt <= sprCGDeduction54G_Sheet1.RowCount - 1)
                        {
                            sprCGDeduction54G_Sheet1.RowCount += 1;
                        }

                        if ((obj54g.DateofTransfer != null))
                        {
                            // Transfer date lands in column 0 and purchase date in column 2, each
                            // only when non-null.
                            sprCGDeduction54G_Sheet1.Cells[intRowCnt, 0].Text = Strings.Format(Conversions.ToDate(obj54g.DateofTransfer), "dd/MM/yyyy");
                        }
                        sprCGDeduction54G_Sheet1.Cells[intRowCnt, 1].Text = Conversions.ToString(obj54g.CostofNewAsset);
                        if ((obj54g.DateofPurchase != null))
                        {
                            sprCGDeduction54G_Sheet1.Cells[intRowCnt, 2].Text = Strings.Format(Conversions.ToDate(obj54g.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54G_Sheet1.Cells[intRowCnt, 3].Text = Conversions.ToString(obj54g.AmtDeposited);
                        sprCGDeduction54G_Sheet1.Cells[intRowCnt, 4].Text = Conversions.ToString(obj54g.AmtDeducted);
                        // As in the 54D loop, column 5 is formatted only when IsDate accepts
                        // DepositDate.
                        if (Information.IsDate(obj54g.DepositDate))
                        {
                            sprCGDeduction54G_Sheet1.Cells[intRowCnt, 5].Text = Strings.Format(Conversions.ToDate(obj54g.DepositDate), "dd/MM/yyyy");
                        }
                        // Columns 6 and 7 take AccountNo and IFSC unchanged, matching the 54D
                        // sheet.
                        sprCGDeduction54G_Sheet1.Cells[intRowCnt, 6].Text = obj54g.AccountNo;
                        sprCGDeduction54G_Sheet1.Cells[intRowCnt, 7].Text = obj54g.IFSC;
                        intRowCnt = (short)(intRowCnt + 1);
                    }
                }

                // The 54GA list is handled like 54G, with the same column order and the same row
                // growth on every entry.
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA != null)
                {
                    intRowCnt = 0;
                    foreach (var obj54GA in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                    {
                        // Same <= test as the 54G loop, so this sheet also gains one row per
                        // entry. Example: a 1-row sheet with three entries ends with 4 rows.
                        if (intRowCnt <= sprCGDeduction54GA_Sheet1.RowCount - 1)
                        {
                            sprCGDeduction54GA_Sheet1.RowCount += 1;
                        }

                        if ((obj54GA.DateofTransfer != null))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[intRowCnt, 0].Text = Strings.Format(Conversions.ToDate(obj54GA.DateofTransfer), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[intRowCnt, 1].Text = Conversions.ToString(obj54GA.CostofNewAsset);
                        if ((obj54GA.DateofPurchase != null))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[intRowCnt, 2].Text = Strings.Format(Conversions.ToDate(obj54GA.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[intRowCnt, 3].Text = Conversions.ToString(obj54GA.AmtDeposited);
                        sprCGDeduction54GA_Sheet1.Cells[intRowCnt, 4].Text = Conversions.ToString(obj54GA.AmtDeducted);
                        // A DepositDate that IsDate rejects leaves column 5 of this row as it was.
                        if (Information.IsDate(obj54GA.DepositDate))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[intRowCnt, 5].Text = Strings.Format(Conversions.ToDate(obj54GA.DepositDate), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[intRowCnt, 6].Text = obj54GA.AccountNo;
                        sprCGDeduction54GA_Sheet1.Cells[intRowCnt, 7].Text = obj54GA.IFSC;
                        intRowCnt = (short)(intRowCnt + 1);
                    }
                }

                // The total is copied from the TotDeductClaim field. It is not summed from the
                // sheets filled above.
                txtTotalDeductClaim.Text = Conversions.ToString(ITR5.ScheduleCG.DeducClaimInfo.TotDeductClaim);
            }
            // The loss block addresses rows 0 to 11 and columns 2 to 12 by fixed index and never
            // resizes the sheet. Only CurrYrLosses itself is tested; every nested block read below
            // is dereferenced directly.
            if (!Information.IsNothing(ITR5.ScheduleCG.CurrYrLosses))
            {
                // Row 0 holds InLossSetOff across columns 3 to 11. Columns 3 to 7 take the five
                // Stcl values (15Per, 20Per, 30Per, AppRate, DTAARate), and columns 8 to 11 take
                // the four Ltcl values (10Per, 12_5Per, 20Per, DTAARate). Columns 2 and 12 are not
                // written in this row.
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);

                // Rows 1 to 9 each take one gain block: column 2 gets CurrYearIncome, column 12
                // gets CurrYrCapGain, and the set-off columns between them follow the row 0
                // layout. Each row skips the set-off column of its own category, so row 1
                // (InStcg15Per) leaves column 3 untouched and fills columns 4 to 7.
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);

                // Row 2 (InStcg20Per) skips column 4, its own 20Per column, and fills 3, 5, 6 and
                // 7.
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain);

                // Row 3 skips column 5, the 30Per column. Like rows 1 and 2, it writes none of the
                // long-term columns 8 to 11.
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);

                // Row 4 skips column 6, the AppRate column.
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[4, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);

                // Row 5 skips column 7, the DTAARate column, and completes the short-term rows.
                // None of rows 1 to 5 touches columns 8 to 11.
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);

                // Long-term rows 6 to 9 fill all five short-term columns 3 to 7, plus three of the
                // four long-term columns. Each skips the one that matches its own rate, so row 6
                // (InLtcg10Per) leaves column 8 untouched.
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);

                // Row 7 (InLtcg12_5Per) skips column 9, the 12_5Per column.
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);

                // Row 8 (InLtcg20Per) skips column 10, the 20Per column.
                sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);

                // Row 9 (InLtcgDTAARate) skips column 11, the last long-term column.
                sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 12].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);

                // Row 10 takes TotLossSetOff in the same columns 3 to 11 as row 0, with no income
                // or gain columns.
                sprCGSetOffLOsses_Sheet1.Cells[10, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[10, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[10, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[10, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);

                // Row 11 takes LossRemainSetOff in the same columns. These figures are copied from
                // the file, not computed from rows 0 to 10.
                sprCGSetOffLOsses_Sheet1.Cells[11, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[11, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[11, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[11, 11].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
            }
            // The accrual block maps ten categories onto rows 0 to 9 of sprSetOffCY_Sheet1. Their
            // five DateRange values go to columns 1 to 5, in the order Upto15Of6, Upto15Of9,
            // Up16Of9To15Of12, Up16Of12To15Of3, Up16Of3To31Of3. Column 0 is never written here.
            if (!Information.IsNothing(ITR5.ScheduleCG.AccruOrRecOfCG))
            {
                // Rows 0 to 4 are the short-term categories in the order 15Per, 20Per, 30Per,
                // AppRate, DTAARate, the same order as the set-off grid's short-term columns.
                sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);

                // Row 4 is the short-term DTAARate category and is read without a null test,
                // unlike the long-term DTAARate row further down.
                sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);

                // Rows 5 to 7 are the long-term 10Per, 12_5Per and 20Per categories. Like rows 0
                // to 4, they are read with no null test on the category or its DateRange.
                sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
                // Only the last two categories are null-tested. When LongTermUnderDTAARate is
                // absent, row 8 keeps its earlier text rather than being cleared.
                if (!(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate == null))
                {
                    sprSetOffCY_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }
                // Row 9 holds VDATrnsfGainsUnder30Per. It is likewise skipped, not cleared, when
                // that block is missing.
                if (!(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per == null))
                {
                    sprSetOffCY_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }
            // All four deduction Change handlers run with a null sender and null args once every
            // grid is filled, even when DeducClaimInfo was absent, so they must not rely on either
            // argument. 54EC runs first and 54D last, which is not the order in which the sheets
            // were filled.
            sprCGDeduction54EC_Change(null, null);
            sprCGDeduction54G_Change(null, null);
            sprCGDeduction54GA_Change(null, null);
            sprCGDeduction54D_Change(null, null);
        }
    }
}
