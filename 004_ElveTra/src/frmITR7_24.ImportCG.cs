/*
 * Copies the capital-gains schedule of a deserialized ITR7 model into this form's controls. The
 * ShortTermCapGain and LongTermCapGain sections go to ImportSTCG and ImportLTCG. The chargeable
 * total, four deduction grids, the current-year loss set-off grid and the accrual-by-period grid
 * are then filled cell by cell. Each block is guarded by a null check on its parent object, so an
 * absent section leaves its grid as it was rather than clearing it. Dates pass through IsDate and
 * are rewritten as dd/MM/yyyy, while numbers go in through Conversions.ToString. Once the grids
 * are filled, two deduction change handlers and CalculateTotalCG run so the form's derived figures
 * follow the loaded values.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        #region LoadData
        /// <summary>
        /// This method only writes into cells and never clears a grid first, so on a form that
        /// already holds data, old values stay wherever the model has no matching entry. The model
        /// is passed by ref only so it can be handed on by ref to ImportSTCG and ImportLTCG; this
        /// method never reassigns it.
        /// </summary>
        private void ImportScheduleCG(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            // Row cursor shared by the four deduction loops. It is reset to 0 before each grid so
            // every list starts at the sheet's first row. Because it is a short, the loops assume
            // well under 32,768 items per list.
            short i = 0;
            // The short-term and long-term sections are imported by their own methods and only
            // when present; either can be missing without affecting the other or the grids below.
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain))
            {
                ImportSTCG(ref ITR7);
            }
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain))
            {
                ImportLTCG(ref ITR7);
            }
            // Shows the total chargeable capital gain as stored in the model, before any grid
            // below is filled.
            txtTotalCG.Text = Conversions.ToString(ITR7.ScheduleCG.IncChargeableHeadCapGain);
            i = 0;
            // 54D
            if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo))
            {
                // A null DeducClaimInfo skips all four deduction grids together, while a null list
                // inside it skips only that one grid.
                if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D))
                {
                    // Items are written in list order, one sheet row per item, starting at row 0.
                    foreach (var DeducClaimDtlsUs54DJson in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                    {
                        // The sheet grows while the list's count is at least its last row index.
                        // Because the count does not change during the loop, once this test is
                        // true it adds a row on every pass. Example with 3 items and 2 rows: pass
                        // 1 tests 3 >= 1 and gives 3 rows, pass 2 tests 3 >= 2 and gives 4, pass 3
                        // tests 3 >= 3 and gives 5. Rows 0 to 2 are written and the sheet ends
                        // with 5 rows.
                        if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.Count >= sprCGDeduction54D_Sheet1.RowCount - 1)
                            sprCGDeduction54D_Sheet1.RowCount += 1;
                        // A date is written only when IsDate accepts it; otherwise the cell keeps
                        // whatever text it had. ToDate parses with the current culture and Format
                        // rewrites the result, so a value read as 15 April 2023 shows as
                        // 15/04/2023.
                        if (Information.IsDate(DeducClaimDtlsUs54DJson.DateofAcquisition))
                        {
                            sprCGDeduction54D_Sheet1.Cells[(int)i, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54DJson.DateofAcquisition), "dd/MM/yyyy");
                        }
                        // Amounts are stored as text through Conversions.ToString, so the cell
                        // holds the number's plain string form, such as 250000, with no grouping.
                        sprCGDeduction54D_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(DeducClaimDtlsUs54DJson.CostofNewLandBuilding);
                        if (Information.IsDate(DeducClaimDtlsUs54DJson.DateofPurchase))
                        {
                            sprCGDeduction54D_Sheet1.Cells[(int)i, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54DJson.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54D_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(DeducClaimDtlsUs54DJson.AmtDeposited);
                        sprCGDeduction54D_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(DeducClaimDtlsUs54DJson.AmtDeducted);
                        if (Information.IsDate(DeducClaimDtlsUs54DJson.DepositDate))
                        {
                            sprCGDeduction54D_Sheet1.Cells[(int)i, 5].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54DJson.DepositDate), "dd/MM/yyyy");
                        }
                        // Account number and IFSC are already strings and are assigned as they
                        // are, with no conversion.
                        sprCGDeduction54D_Sheet1.Cells[(int)i, 6].Text = DeducClaimDtlsUs54DJson.AccountNo;
                        sprCGDeduction54D_Sheet1.Cells[(int)i, 7].Text = DeducClaimDtlsUs54DJson.IFSC;
                        // Moves to the next sheet row. The cast back to short is needed because
                        // short plus int yields int in C#.
                        i = (short)(i + 1);
                    }
                }

                i = 0;
                if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC))
                {
                    // The loop variable's name does not matter to the code; it reads each item of
                    // DeducClaimDtlsUs54EC.
                    foreach (var DeducClaimDtlsUs54ECN115FJson in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                    {
                        // Same count-based growth as in the 54D grid above.
                        if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.Count >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                            sprCGDeduction54EC_Sheet1.RowCount += 1;
                        // A second guard on the cursor: when i reaches the last row index, one
                        // more row is added. This leaves at least one row below the one about to
                        // be written. For example, i = 4 with 5 rows adds a sixth row, so row 4 is
                        // no longer the last.
                        if (i >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                        {
                            sprCGDeduction54EC_Sheet1.RowCount += 1;
                        }
                        if (Information.IsDate(DeducClaimDtlsUs54ECN115FJson.DateofTransfer))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[(int)i, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54ECN115FJson.DateofTransfer), "dd/MM/yyyy");
                        }
                        sprCGDeduction54EC_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(DeducClaimDtlsUs54ECN115FJson.AmtDeducted);
                        if (Information.IsDate(DeducClaimDtlsUs54ECN115FJson.DateofInvestment))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[(int)i, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54ECN115FJson.DateofInvestment), "dd/MM/yyyy");
                        }
                        sprCGDeduction54EC_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(DeducClaimDtlsUs54ECN115FJson.AmtDeducted);
                        i = (short)(i + 1);
                    }
                }

                i = 0;
                if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G))
                {
                    foreach (var DeducClaimDtlsUs54GJson in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                    {
                        // Same two growth checks as in the 54EC grid: one based on the list's
                        // count and one on the row cursor.
                        if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.Count >= sprCGDeduction54G_Sheet1.RowCount - 1)
                            sprCGDeduction54G_Sheet1.RowCount += 1;
                        if (i >= sprCGDeduction54G_Sheet1.RowCount - 1)
                        {
                            sprCGDeduction54G_Sheet1.RowCount += 1;
                        }
                        if (Information.IsDate(DeducClaimDtlsUs54GJson.DateofTransfer))
                        {
                            sprCGDeduction54G_Sheet1.Cells[(int)i, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54GJson.DateofTransfer), "dd/MM/yyyy");
                        }
                        sprCGDeduction54G_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(DeducClaimDtlsUs54GJson.CostofNewAsset);
                        if (Information.IsDate(DeducClaimDtlsUs54GJson.DateofPurchase))
                        {
                            sprCGDeduction54G_Sheet1.Cells[(int)i, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54GJson.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54G_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(DeducClaimDtlsUs54GJson.AmtDeposited);
                        sprCGDeduction54G_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(DeducClaimDtlsUs54GJson.AmtDeducted);
                        if (Information.IsDate(DeducClaimDtlsUs54GJson.DepositDate))
                        {
                            sprCGDeduction54G_Sheet1.Cells[(int)i, 5].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54GJson.DepositDate), "dd/MM/yyyy");
                        }
                        sprCGDeduction54G_Sheet1.Cells[(int)i, 6].Text = DeducClaimDtlsUs54GJson.AccountNo;
                        sprCGDeduction54G_Sheet1.Cells[(int)i, 7].Text = DeducClaimDtlsUs54GJson.IFSC;
                        i = (short)(i + 1);
                    }
                }
                // The cursor is reset so the 54GA list also starts at row 0.
                i = 0;
                if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA))
                {
                    // Unlike the three grids above, this loop adds no rows, so it relies on the
                    // sheet already having a row for every item in the list.
                    foreach (var item in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                    {
                        if (Information.IsDate(item.DateofTransfer))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[(int)i, 0].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                        }
                        // In this grid the amounts are set through Value rather than Text, so each
                        // cell receives the model's value itself instead of its string form.
                        sprCGDeduction54GA_Sheet1.Cells[(int)i, 1].Value = item.CostofNewAsset;
                        if (Information.IsDate(item.DateofPurchase))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[(int)i, 2].Text = Strings.Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[(int)i, 3].Value = item.AmtDeposited;
                        sprCGDeduction54GA_Sheet1.Cells[(int)i, 4].Value = item.AmtDeducted;
                        if (Information.IsDate(item.DepositDate))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[(int)i, 5].Text = Strings.Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[(int)i, 6].Text = item.AccountNo;
                        sprCGDeduction54GA_Sheet1.Cells[(int)i, 7].Text = item.IFSC;
                        i = (short)(i + 1);
                    }
                }
            }
            // Both handlers are called directly with a null sender and null event args, so they
            // must not read either. They run even when no deduction data was imported. The 54G and
            // 54GA grids get no such call here.
            sprCGDeduction54D_Change(null, null);
            sprCGDeduction54EC_Change(null, null);
            // Only CurrYrLosses itself is null-checked. InLossSetOff, each income block,
            // TotLossSetOff and LossRemainSetOff are read without their own checks, so all of them
            // must be present whenever CurrYrLosses is.
            if (!Information.IsNothing(ITR7.ScheduleCG.CurrYrLosses))
            {

                // Grid layout: row 0 takes InLossSetOff, rows 1 to 7 the income blocks, row 8
                // TotLossSetOff and row 9 LossRemainSetOff. Columns 3 to 6 hold the four Stcl
                // set-off fields and columns 7 to 9 the three Ltcl fields, in the same order as
                // they are written here.
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);

                // In rows 1 to 7, column 2 takes CurrYearIncome and column 10 takes CurrYrCapGain.
                // The set-off column matching the row's own category is skipped: row 1
                // (InStcg15Per) writes no column 3, row 2 no column 4, row 3 no column 5 and row 4
                // no column 6.
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);


                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[4, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);

                // The long-term rows also fill Ltcl columns: row 5 writes column 8 but not 7, row
                // 6 writes 7 but not 8, and row 7 writes both. Column 9 is never written in rows 1
                // to 7.
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);


                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);

                // Rows 8 and 9 take only the set-off columns 3 to 9, so their columns 2 and 10
                // keep whatever they held before.
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);

                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);

            }
            // Each category is null-checked on its own, but its DateRange is read without a check,
            // so any category that is present must carry one.
            if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG))
            {
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per))
                {
                    // Rows map to categories: 0 to 3 are the short-term ones, 4 to 6 the long-term
                    // ones and 7 VDATrnsfGainsUnder30Per. Columns 1 to 5 are the five DateRange
                    // buckets in order, from Upto15Of6 to Up16Of3To31Of3. Column 0 is never
                    // written.
                    sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per))
                {
                    sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate))
                {
                    sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate))
                {
                    sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                // The long-term categories continue the same row numbering directly after the four
                // short-term rows, using the same five bucket columns.
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per))
                {
                    sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
                }

                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per))
                {
                    sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
                }

                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate))
                {
                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                // Row 7 is filled only when this category is present; otherwise its cells keep
                // their earlier contents.
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
                {
                    sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }
            // Runs last so it sees every cell written above. It is called whether or not any
            // section of the schedule was present.
            CalculateTotalCG();
        }
        #endregion
    }
}
