/*
 * Copies the ScheduleCG part of a parsed return object into this form's Spread sheets and one text
 * box. The method walks four deduction claim lists into their own grids, one row per entry, then
 * writes loss set-off figures into a fixed 10-row grid and per-period amounts into an 8-row grid.
 * Each block runs only when its source object is non-null, and cells whose source value is absent
 * or not a date are left as they were rather than cleared. It ends by calling the four deduction
 * grids' change handlers directly, so their code runs once over the newly loaded rows.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// ITR5 must have a non-null ScheduleCG, because every block below dereferences it without
        /// a test. The method reads from the object and never assigns the parameter itself. Nothing
        /// is cleared first, so rows and cells that an earlier import or the user filled stay in
        /// place unless this run overwrites them.
        /// </summary>
        private void ImportScheduleCG(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // When DeducClaimInfo is null, all four deduction grids and txtTotalDeductClaim are
            // left untouched. Execution then goes straight to the loss set-off block.
            if ((ITR5.ScheduleCG.DeducClaimInfo != null))
            {
                // One row counter is shared by the four lists. It starts at 0 here for the 54D
                // list, and each later list sets it back to 0 before its loop, so every grid fills
                // from its own first row.
                short ctr = 0;
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D != null)
                {
                    foreach (var items in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                    {
                        // This keeps one spare row below the row being written. With RowCount 1,
                        // item 0 passes the test (0 >= 0) and the sheet grows to 2 rows. Item 1
                        // then passes (1 >= 1) and the sheet grows to 3, so three rows hold two
                        // entries and one empty trailing row. A sheet that already has extra rows
                        // is not grown until the counter reaches its last row.
                        if (ctr >= (sprCGDeduction54D_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54D_Sheet1.RowCount += 1;
                        }
                        // A null acquisition date leaves column 0 as it was. A value that is
                        // present but not a date makes Conversions.ToDate throw, which ends the
                        // whole import at this item.
                        if ((items.DateofAcquisition != null))
                        {
                            // In the "dd/MM/yyyy" pattern the slash is the current culture's date
                            // separator. Day and month are zero-padded to two digits and the year
                            // has four digits.
                            sprCGDeduction54D_Sheet1.Cells[ctr, 0].Text = Strings.Format(Conversions.ToDate(items.DateofAcquisition), "dd/MM/yyyy");
                        }
                        sprCGDeduction54D_Sheet1.Cells[ctr, 1].Text = Conversions.ToString(items.CostofNewLandBuilding);
                        if ((items.DateofPurchase != null))
                        {
                            sprCGDeduction54D_Sheet1.Cells[ctr, 2].Text = Strings.Format(Conversions.ToDate(items.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54D_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(items.AmtDeposited);
                        sprCGDeduction54D_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(items.AmtDeducted);
                        // Unlike the acquisition and purchase dates, the deposit date is tested
                        // with IsDate rather than a null check. A blank or unparseable deposit
                        // date is therefore skipped, leaving column 5 unchanged, instead of
                        // throwing.
                        if (Information.IsDate(items.DepositDate))
                        {
                            sprCGDeduction54D_Sheet1.Cells[ctr, 5].Text = Strings.Format(Conversions.ToDate(items.DepositDate), "dd/MM/yyyy");
                        }
                        // The account number and IFSC strings are assigned as-is, with no
                        // conversion or trimming, into columns 6 and 7.
                        sprCGDeduction54D_Sheet1.Cells[ctr, 6].Text = items.AccountNo;
                        sprCGDeduction54D_Sheet1.Cells[ctr, 7].Text = items.IFSC;
                        ctr += 1;
                    }
                }
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC != null)
                {
                    // Resets the counter so the 54EC entries fill their grid from row 0, no matter
                    // how many 54D entries came before.
                    ctr = 0;
                    foreach (var items in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                    {
                        // Same growth rule as the 54D grid: a row is appended only once the
                        // counter reaches the sheet's last row, so one empty row stays below the
                        // data. This list has four columns: two dates and two amounts.
                        if (ctr >= (sprCGDeduction54EC_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54EC_Sheet1.RowCount += 1;
                        }
                        // A null transfer or investment date leaves its cell unchanged. A non-null
                        // value that is not a date throws from Conversions.ToDate.
                        if ((items.DateofTransfer != null))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[ctr, 0].Text = Strings.Format(Conversions.ToDate(items.DateofTransfer), "dd/MM/yyyy");
                        }
                        sprCGDeduction54EC_Sheet1.Cells[ctr, 1].Text = Conversions.ToString(items.AmtInvested);
                        if ((items.DateofInvestment != null))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[ctr, 2].Text = Strings.Format(Conversions.ToDate(items.DateofInvestment), "dd/MM/yyyy");
                        }
                        sprCGDeduction54EC_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(items.AmtDeducted);
                        ctr += 1;
                    }
                }
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G != null)
                {
                    ctr = 0;
                    foreach (var items in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                    {
                        // This test is the reverse of the 54D and 54EC loops: it holds whenever
                        // the counter points at an existing row. Each append keeps the counter
                        // inside the sheet, so every item adds a row. With RowCount 3 and two
                        // items, item 0 makes it 4 (0 <= 2) and item 1 makes it 5 (1 <= 3). The
                        // two entries land in rows 0 and 1, and rows 2 to 4 keep whatever they
                        // held.
                        if (ctr <= (sprCGDeduction54G_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54G_Sheet1.RowCount += 1;
                        }
                        if ((items.DateofTransfer != null))
                        {
                            sprCGDeduction54G_Sheet1.Cells[ctr, 0].Text = Strings.Format(Conversions.ToDate(items.DateofTransfer), "dd/MM/yyyy");
                        }
                        // The column layout matches the 54D grid: transfer date, cost of new
                        // asset, purchase date, deposited amount, deducted amount, deposit date,
                        // account number and IFSC.
                        sprCGDeduction54G_Sheet1.Cells[ctr, 1].Text = Conversions.ToString(items.CostofNewAsset);
                        if ((items.DateofPurchase != null))
                        {
                            sprCGDeduction54G_Sheet1.Cells[ctr, 2].Text = Strings.Format(Conversions.ToDate(items.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54G_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(items.AmtDeposited);
                        sprCGDeduction54G_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(items.AmtDeducted);
                        // As with 54D, an unparseable deposit date is skipped rather than thrown
                        // on.
                        if (Information.IsDate(items.DepositDate))
                        {
                            sprCGDeduction54G_Sheet1.Cells[ctr, 5].Text = Strings.Format(Conversions.ToDate(items.DepositDate), "dd/MM/yyyy");
                        }
                        sprCGDeduction54G_Sheet1.Cells[ctr, 6].Text = items.AccountNo;
                        sprCGDeduction54G_Sheet1.Cells[ctr, 7].Text = items.IFSC;
                        ctr += 1;
                    }
                }
                if (ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA != null)
                {
                    // Resets the counter for the 54GA list, which uses the same eight-column
                    // layout as the 54G grid.
                    ctr = 0;
                    foreach (var items in ITR5.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                    {
                        // Uses the same <= test as the 54G loop, so this sheet also grows by one
                        // row per item rather than keeping a single spare row.
                        if (ctr <= (sprCGDeduction54GA_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54GA_Sheet1.RowCount += 1;
                        }
                        if ((items.DateofTransfer != null))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[ctr, 0].Text = Strings.Format(Conversions.ToDate(items.DateofTransfer), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[ctr, 1].Text = Conversions.ToString(items.CostofNewAsset);
                        if ((items.DateofPurchase != null))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[ctr, 2].Text = Strings.Format(Conversions.ToDate(items.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(items.AmtDeposited);
                        sprCGDeduction54GA_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(items.AmtDeducted);
                        if (Information.IsDate(items.DepositDate))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[ctr, 5].Text = Strings.Format(Conversions.ToDate(items.DepositDate), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[ctr, 6].Text = items.AccountNo;
                        sprCGDeduction54GA_Sheet1.Cells[ctr, 7].Text = items.IFSC;
                        ctr += 1;
                    }
                }
                // The total is copied from the source object, not summed from the grid rows. It is
                // set only when DeducClaimInfo exists; otherwise the text box keeps its previous
                // text.
                txtTotalDeductClaim.Text = Conversions.ToString(ITR5.ScheduleCG.DeducClaimInfo.TotDeductClaim);
            }

            // Only CurrYrLosses itself is null-tested. All nine nested objects read below must be
            // present whenever it is, or the first missing one raises a NullReferenceException
            // partway through the grid.
            if ((ITR5.ScheduleCG.CurrYrLosses != null))
            {
                // Row 0 takes the loss amounts available for set-off. Columns 3 to 6 take the four
                // short-term loss categories (15Per, 30Per, AppRate, DTAARate) and columns 7 to 9
                // the three long-term ones (10Per, 20Per, DTAARate). The same column order is used
                // in every row below.
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);

                // Rows 1 to 4 are the short-term gain categories, each with its income in column 2
                // and its result in column 10. Each row skips the set-off column of its own
                // category: row 1 has no column 3, row 2 no column 4, row 3 no column 5 and row 4
                // no column 6. These rows write nothing to columns 7 to 9.
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[4, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);

                // Rows 5 to 7 are the long-term gain categories. They take all four short-term
                // set-off columns 3 to 6, plus the long-term columns 7 to 9 except their own: row
                // 5 skips 7, row 6 skips 8, row 7 skips 9.
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);

                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);

                // Row 8 takes the total set-off per loss category in columns 3 to 9. Unlike rows 1
                // to 7, it writes no income in column 2 and no result in column 10.
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);

                // Row 9 takes the loss still remaining after set-off, in the same seven columns as
                // row 8. Columns 0 and 1 are never written in this grid.
                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR5.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
            }
            // This grid holds one row per income category. Columns 1 to 5 hold the five date-range
            // buckets in the order Upto15Of6, Upto15Of9, Up16Of9To15Of12, Up16Of12To15Of3,
            // Up16Of3To31Of3. Column 0 is not written here.
            if ((ITR5.ScheduleCG.AccruOrRecOfCG != null))
            {
                // Rows 0 to 5 read their category objects and DateRange without null tests, so
                // these six categories and their DateRange objects must exist whenever
                // AccruOrRecOfCG does.
                sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);

                // Row 6 is filled only when LongTermUnderDTAARate is present; when it is null, the
                // row keeps its previous contents.
                if (ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate != null)
                {
                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }
                // Row 7 is likewise optional: when VDATrnsfGainsUnder30Per is null, its five cells
                // are left as they were.
                if (ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per != null)
                {
                    sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }
            // Calls the four deduction grids' change handlers directly, with null sender and event
            // arguments, so their code runs over the imported rows without a user edit. They run
            // in the order 54EC, 54G, 54GA, 54D. They run even when DeducClaimInfo was null.
            // Because both arguments are null, those handlers cannot rely on sender or event data
            // on this path.
            sprCGDeduction54EC_Change(null, null);
            sprCGDeduction54G_Change(null, null);
            sprCGDeduction54GA_Change(null, null);
            sprCGDeduction54D_Change(null, null);
        }
    }
}
