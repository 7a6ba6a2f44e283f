/*
 * Loads the capital-gains schedule of a parsed ITR7 return into this form's text box and grids.
 * The short-term and long-term gain parts are handed to ImportSTCG and ImportLTCG, and the
 * chargeable total is copied into txtTotalCG. Four deduction lists (54D, 54EC, 54G, 54GA) then
 * fill their own grids one row per item, with a single short Row counter reset before each list.
 * The current-year loss set-off matrix and the quarterly accrual table are copied cell by cell.
 * The 54D and 54EC change handlers and CalculateTotalCG run only after all of these writes are
 * done.
 */
using ElveTra.My;
using Microsoft.VisualBasic.CompilerServices;
using static Microsoft.VisualBasic.CompilerServices.Conversions;
using static Microsoft.VisualBasic.Interaction;
using static Microsoft.VisualBasic.Information;
using static Microsoft.VisualBasic.Strings;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR7.ScheduleCG is read with no null check, so it must be present. Each nested block
        /// below it is optional and is skipped when null. When a block is skipped, the grid cells
        /// it would fill are not cleared, so they keep whatever they held before. The return object
        /// is passed by ref, but this method only reads from it.
        /// </summary>
        void ImportScheduleCG(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // The short-term and long-term parts are each optional, so a return with only one kind
            // of gain still imports that kind.
            if (!(ITR7.ScheduleCG.ShortTermCapGain is null))
            {
                ImportSTCG(ref ITR7);
            }

            if (!(ITR7.ScheduleCG.LongTermCapGain is null))
            {
                ImportLTCG(ref ITR7);
            }

            // The total is shown exactly as it appears in the JSON. It is not summed from the
            // grids filled later in this method.
            txtTotalCG.Text = Conversions.ToString(ITR7.ScheduleCG.IncChargeableHeadCapGain);
            // Row is a short shared by the four deduction loops, so the highest row index it can
            // reach is 32767.
            short Row = 0;
            Row = 0;
            // If DeducClaimInfo is null, all four deduction grids are left as they were.
            if (!(ITR7.ScheduleCG.DeducClaimInfo is null))
            {
                if (!(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D is null))
                {
                    // Each 54D item fills one grid row across columns 0 to 7: acquisition date,
                    // cost of new land or building, purchase date, amount deposited, amount
                    // deducted, deposit date, account number and IFSC.
                    foreach (BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54DJson item in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                    {
                        // This test compares the whole list's Count, not the current Row, with
                        // RowCount - 1, so it can add one row on every pass. Example: a list of 3
                        // items and a grid of 2 rows grows to 3, then 4, then 5 rows, because 3 ≥
                        // 1, 3 ≥ 2 and 3 ≥ 3 all hold. Growth stops once RowCount - 1 exceeds
                        // Count.
                        if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.Count >= sprCGDeduction54D_Sheet1.RowCount - 1)
                        {
                            (sprCGDeduction54D_Sheet1).RowCount += 1;
                        }

                        // A date is written only when IsDate accepts it, and it is reformatted as
                        // dd/MM/yyyy. An empty or unparseable date leaves that cell unchanged.
                        if (IsDate(item.DateofAcquisition))
                        {
                            sprCGDeduction54D_Sheet1.Cells[Row, 0].Text = Format(Conversions.ToDate(item.DateofAcquisition), "dd/MM/yyyy");
                        }

                        // Amounts are written to the cell as text through Conversions.ToString.
                        // The 54GA loop further down sets Value instead.
                        sprCGDeduction54D_Sheet1.Cells[Row, 1].Text = Conversions.ToString(item.CostofNewLandBuilding);
                        if (IsDate(item.DateofPurchase))
                        {
                            sprCGDeduction54D_Sheet1.Cells[Row, 2].Text = Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
                        }

                        sprCGDeduction54D_Sheet1.Cells[Row, 3].Text = Conversions.ToString(item.AmtDeposited);
                        sprCGDeduction54D_Sheet1.Cells[Row, 4].Text = Conversions.ToString(item.AmtDeducted);
                        if (IsDate(item.DepositDate))
                        {
                            sprCGDeduction54D_Sheet1.Cells[Row, 5].Text = Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
                        }

                        // The account number and IFSC are copied as given, with no formatting or
                        // checking.
                        sprCGDeduction54D_Sheet1.Cells[Row, 6].Text = item.AccountNo;
                        sprCGDeduction54D_Sheet1.Cells[Row, 7].Text = item.IFSC;
                        Row = (short)(Row + 1);
                    }
                }

                // Row is reset so the 54EC list starts at the first row of its own grid.
                Row = 0;
                if (!(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC is null))
                {
                    // Each 54EC item fills columns 0 to 3 with the transfer date, an amount, the
                    // investment date and an amount.
                    foreach (BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson item in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                    {
                        // This is the same count-based growth as in the 54D loop: one row is added
                        // per pass while Count ≥ RowCount - 1.
                        if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.Count >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                        {
                            (sprCGDeduction54EC_Sheet1).RowCount += 1;
                        }

                        // This second check uses the current Row, so the grid always has at least
                        // one row past the row about to be written. Example: at Row 4 with
                        // RowCount 5, the test 4 ≥ 4 adds a row, and RowCount becomes 6.
                        if (Row >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                        {
                            sprCGDeduction54EC_Sheet1.RowCount += 1;
                        }

                        if (IsDate(item.DateofTransfer))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[Row, 0].Text = Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                        }

                        sprCGDeduction54EC_Sheet1.Cells[Row, 1].Text = Conversions.ToString(item.AmtDeducted);
                        if (IsDate(item.DateofInvestment))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[Row, 2].Text = Format(Conversions.ToDate(item.DateofInvestment), "dd/MM/yyyy");
                        }

                        sprCGDeduction54EC_Sheet1.Cells[Row, 3].Text = Conversions.ToString(item.AmtDeducted);
                        Row = (short)(Row + 1);
                    }
                }

                // Row is reset so the 54G list starts at the top of its grid.
                Row = 0;
                if (!(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G is null))
                {
                    // 54G rows use the same column layout as 54D: transfer date, cost of new
                    // asset, purchase date, amount deposited, amount deducted, deposit date,
                    // account number and IFSC.
                    foreach (BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54GJson item in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                    {
                        // Row growth here works as in the 54EC loop. The Count-based check can add
                        // a row on each pass, and the Row-based check below keeps one row free
                        // past the current one.
                        if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.Count >= sprCGDeduction54G_Sheet1.RowCount - 1)
                        {
                            (sprCGDeduction54G_Sheet1).RowCount += 1;
                        }

                        if (Row >= sprCGDeduction54G_Sheet1.RowCount - 1)
                        {
                            (sprCGDeduction54G_Sheet1).RowCount += 1;
                        }

                        if (IsDate(item.DateofTransfer))
                        {
                            sprCGDeduction54G_Sheet1.Cells[Row, 0].Text = Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                        }

                        sprCGDeduction54G_Sheet1.Cells[Row, 1].Text = Conversions.ToString(item.CostofNewAsset);
                        if (IsDate(item.DateofPurchase))
                        {
                            sprCGDeduction54G_Sheet1.Cells[Row, 2].Text = Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
                        }

                        sprCGDeduction54G_Sheet1.Cells[Row, 3].Text = Conversions.ToString(item.AmtDeposited);
                        sprCGDeduction54G_Sheet1.Cells[Row, 4].Text = Conversions.ToString(item.AmtDeducted);
                        if (IsDate(item.DepositDate))
                        {
                            sprCGDeduction54G_Sheet1.Cells[Row, 5].Text = Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
                        }

                        sprCGDeduction54G_Sheet1.Cells[Row, 6].Text = item.AccountNo;
                        sprCGDeduction54G_Sheet1.Cells[Row, 7].Text = item.IFSC;
                        Row = (short)(Row + 1);
                    }
                }

                // Row is reset for the 54GA grid. That list reuses the 54G item type and column
                // layout.
                Row = 0;
                if (!(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA is null))
                {
                    // This loop never changes RowCount, so the 54GA grid must already have at
                    // least as many rows as the list has items.
                    foreach (BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54GJson item in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                    {
                        if (IsDate(item.DateofTransfer))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[Row, 0].Text = Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                        }

                        // The amounts for 54GA are placed in the cell's Value as the raw item
                        // values. They are not turned into text the way the other three grids do
                        // it.
                        sprCGDeduction54GA_Sheet1.Cells[Row, 1].Value = item.CostofNewAsset;
                        if (IsDate(item.DateofPurchase))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[Row, 2].Text = Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
                        }

                        sprCGDeduction54GA_Sheet1.Cells[Row, 3].Value = item.AmtDeposited;
                        sprCGDeduction54GA_Sheet1.Cells[Row, 4].Value = item.AmtDeducted;
                        if (IsDate(item.DepositDate))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[Row, 5].Text = Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
                        }

                        sprCGDeduction54GA_Sheet1.Cells[Row, 6].Text = item.AccountNo;
                        sprCGDeduction54GA_Sheet1.Cells[Row, 7].Text = item.IFSC;
                        Row = (short)(Row + 1);
                    }
                }
            }

            // The change handlers are called directly with null for both sender and event args, so
            // they must cope with null arguments. They run here, after all four grids are filled,
            // so they act on the imported rows. No handler is called for 54G or 54GA.
            sprCGDeduction54D_Change(null, null);
            sprCGDeduction54EC_Change(null, null);
            // Only CurrYrLosses itself is null-checked. Its parts (InLossSetOff, the seven gain
            // categories, TotLossSetOff and LossRemainSetOff) are dereferenced directly, so all of
            // them must be present when it is. In this matrix, column 2 holds current-year income,
            // columns 3 to 9 hold the seven loss categories in the order the fields are named, and
            // column 10 holds current-year gain.
            if (!(ITR7.ScheduleCG.CurrYrLosses is null))
            {
                // Row 0 holds the loss amounts themselves, in columns 3 to 9. Its columns 2 and 10
                // are not written.
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                // Row 1 covers 15% short-term gains. It fills columns 3 to 6 from the StclSetoff
                // fields except its own column 3, which is left untouched. Rows 2 to 4 each skip
                // their own column in the same way.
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
                // Row 5 covers 10% long-term gains. It fills every short-term column and the 20%
                // long-term column 8, but leaves column 7 and column 9 untouched.
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
                // Row 6 covers 20% long-term gains. It fills columns 3 to 7 and leaves 8 and 9
                // untouched.
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
                // Row 7 fills every loss column from 3 to 8 but leaves column 9 untouched. In this
                // matrix the LtclSetOffDTAARate column is written only in rows 0, 8 and 9.
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                // Row 8 takes the total set-off for each loss category, again in columns 3 to 9.
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                // Row 9 takes the loss left over after set-off, with the same column mapping as
                // rows 0 and 8.
                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
            }

            // The accrual table has rows 0 to 7 for the eight gain categories checked below and
            // columns 1 to 5 for the five DateRange buckets, in the order of the fields. Column 0
            // is never written here. Each category is null-checked on its own, but its DateRange
            // is read without a check, so every category that is present must carry one.
            if (!(ITR7.ScheduleCG.AccruOrRecOfCG is null))
            {
                // This category goes to row 0. If it is absent, row 0 keeps its earlier values.
                if (!(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per is null))
                {
                    sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
                }

                // This category goes to row 1.
                if (!(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per is null))
                {
                    sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                }

                // This category goes to row 2.
                if (!(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate is null))
                {
                    sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                }

                // This category goes to row 3.
                if (!(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate is null))
                {
                    sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                // Long-term categories begin at row 4.
                if (!(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per is null))
                {
                    sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
                }

                // This category goes to row 5.
                if (!(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per is null))
                {
                    sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
                }

                // This category goes to row 6.
                if (!(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate is null))
                {
                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                // Row 7 takes the VDATrnsfGainsUnder30Per category, the last row filled in this
                // table.
                if (!(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per is null))
                {
                    sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }

            // This call stays after every write above, so it runs once the imported values from
            // the text box and grids are in place. Moving it earlier would run it against partly
            // loaded data.
            CalculateTotalCG();
        }
    }
}
