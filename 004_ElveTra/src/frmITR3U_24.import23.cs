/*
 * Loads the capital-gains schedule of a parsed return object into this form's grids and text
 * boxes, working from top to bottom in a single pass. Short- and long-term gain details go to two
 * helper methods, and the schedule total is written to txtTotalCG. Each deduction list then fills
 * its own spread sheet and runs that sheet's change handler. After that come the loss set-off grid
 * and the grid of gains split by date range. The form's sheets, the text boxes and one reused row
 * counter are the only shared state. The total must be written before the set-off step, because
 * that step reads it back from the text box.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR3U_24MainJson;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// Expects ITR3 and ITR3.ScheduleCGFor23 to be non-null, because both are dereferenced
        /// without a check. Only a few nested parts of the schedule are tested with IsNothing
        /// before use. The method writes into existing form controls and returns nothing, so values
        /// from an earlier load remain wherever this data has nothing to write.
        /// </summary>
        private void ImportScheduleCGFor23(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // The short-term helper gets the same ITR3 only when its section is present, so a
            // return with no short-term gains never reaches that helper.
            if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23) == false)
            {
                ImportSTCGFor23(ref ITR3);
            }

            // The long-term helper is handled the same way and is called after the short-term one.
            if (Information.IsNothing(ITR3.ScheduleCGFor23.LongTermCapGain23) == false)
            {
                ImportLTCG23(ref ITR3);
            }

            // The total goes into the text box here. The set-off block near the end reads it back
            // through Conversion.Val to decide whether to run, so this assignment must stay ahead
            // of that check.
            txtTotalCG.Text = Conversions.ToString(ITR3.ScheduleCGFor23.TotScheduleCGFor23);
            short I = 0;
            // Inside this checked block, I + 1 and its cast back to short are overflow-checked. A
            // list longer than 32767 entries therefore throws OverflowException instead of
            // wrapping to a negative row index.
            checked
            {
                // If DeducClaimInfo is absent, every deduction table, its change handler and
                // txtTotalDeductClaim are skipped, and they keep whatever they held before.
                if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo) == false)
                {
                    if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54) == false)
                    {
                        // Each entry becomes one sheet row, in list order, starting at row 0.
                        foreach (DeducClaimDtls54n54FJson In in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54)
                        {
                            // Adds one row per entry for as long as the entry count is at least
                            // RowCount - 1. For example, a sheet with 1 row and 3 entries grows to
                            // 2, 3 and then 4 rows. Rows 0 to 2 are filled and one spare row is
                            // left. If the sheet already has 5 rows, this check never fires.
                            if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Count >= sprCGDeduction54_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54_Sheet1.RowCount += 1;
                            }

                            if (I >= sprCGDeduction54_Sheet1.RowCount - 1)
                                sprCGDeduction54_Sheet1.RowCount += 1;
                            // A date cell is written only when the string parses as a date.
                            // Otherwise the cell is left untouched, not cleared. The result is
                            // day/month/year; for example, 5 April 2023 becomes 05/04/2023.
                            if (Information.IsDate(In.DateofTransfer))
                                sprCGDeduction54_Sheet1.Cells[I, 0].Text = Strings.Format(Conversions.ToDate(In.DateofTransfer), "dd/MM/yyyy");
                            // Column layout: 0 transfer date, 1 cost, 2 purchase date, 3 amount
                            // deposited, 4 amount deducted, 5 deposit date, 6 account number, 7
                            // IFSC. Column 4 is written last, but the order does not affect the
                            // result.
                            sprCGDeduction54_Sheet1.Cells[I, 1].Text = Conversions.ToString(In.CostofNewResHouse);
                            if (Information.IsDate(In.DateofPurchase))
                                sprCGDeduction54_Sheet1.Cells[I, 2].Text = Strings.Format(Conversions.ToDate(In.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54_Sheet1.Cells[I, 3].Text = Conversions.ToString(In.AmtDeposited);
                            if (Information.IsDate(In.DepositDate))
                                sprCGDeduction54_Sheet1.Cells[I, 5].Text = Strings.Format(Conversions.ToDate(In.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54_Sheet1.Cells[I, 6].Text = In.AccountNo;
                            sprCGDeduction54_Sheet1.Cells[I, 7].Text = In.IFSC;
                            sprCGDeduction54_Sheet1.Cells[I, 4].Text = Conversions.ToString(In.AmtDeducted);
                            I = (short)(I + 1);
                        }
                    }

                    // The sheet's change handler is called directly with null sender and null
                    // arguments, so it must not depend on either. It runs even when the list was
                    // absent, over whatever rows the sheet already holds.
                    sprCGDeduction54_Change(null, null);
                    I = 0;
                    if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B) == false)
                    {
                        // The 54B table uses the same eight-column layout and the same two
                        // row-growth checks as the table above.
                        foreach (DeducClaimDtlsUs54BJson InC in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B)
                        {
                            if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Count >= sprCGDeduction54B_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54B_Sheet1.RowCount += 1;
                            }

                            if (I >= sprCGDeduction54B_Sheet1.RowCount - 1)
                                sprCGDeduction54B_Sheet1.RowCount += 1;
                            // The transfer and purchase dates are converted without an IsDate
                            // check. A string that does not parse as a date makes
                            // Conversions.ToDate throw, which stops the whole import at this
                            // point.
                            sprCGDeduction54B_Sheet1.Cells[I, 0].Text = Strings.Format(Conversions.ToDate(InC.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54B_Sheet1.Cells[I, 1].Text = Conversions.ToString(InC.CostofNewAgriLand);
                            sprCGDeduction54B_Sheet1.Cells[I, 2].Text = Strings.Format(Conversions.ToDate(InC.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54B_Sheet1.Cells[I, 3].Text = Conversions.ToString(InC.AmtDeposited);
                            sprCGDeduction54B_Sheet1.Cells[I, 4].Text = Conversions.ToString(InC.AmtDeducted);
                            // The deposit date here does have the IsDate guard, so only that date
                            // may safely be missing or malformed.
                            if (Information.IsDate(InC.DepositDate))
                                sprCGDeduction54B_Sheet1.Cells[I, 5].Text = Strings.Format(Conversions.ToDate(InC.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54B_Sheet1.Cells[I, 6].Text = InC.AccountNo;
                            sprCGDeduction54B_Sheet1.Cells[I, 7].Text = InC.IFSC;
                            I = (short)(I + 1);
                        }
                    }

                    // The 54B change handler runs after the rows are filled, with null arguments
                    // like the others.
                    sprCGDeduction54B_Change(null, null);
                    I = 0;
                    if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D) == false)
                    {
                        // The 54D table has the same column layout as the 54B table, but its dates
                        // come from DateofAcquisition and DateofPurchase.
                        foreach (DeducClaimDtlsUs54DJson InD in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D)
                        {
                            // This table relies on the count check alone to grow the sheet. With 1
                            // row and 3 entries, the count of 3 stays at or above RowCount - 1 on
                            // every pass. The sheet grows to 2, 3 and 4 rows before rows 0, 1 and
                            // 2 are written.
                            if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D.Count >= sprCGDeduction54D_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54D_Sheet1.RowCount += 1;
                            }

                            if (Information.IsDate(InD.DateofAcquisition))
                                sprCGDeduction54D_Sheet1.Cells[I, 0].Text = Strings.Format(Conversions.ToDate(InD.DateofAcquisition), "dd/MM/yyyy");
                            sprCGDeduction54D_Sheet1.Cells[I, 1].Text = Conversions.ToString(InD.CostofNewLandBuilding);
                            if (Information.IsDate(InD.DateofPurchase))
                                sprCGDeduction54D_Sheet1.Cells[I, 2].Text = Strings.Format(Conversions.ToDate(InD.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54D_Sheet1.Cells[I, 3].Text = Conversions.ToString(InD.AmtDeposited);
                            sprCGDeduction54D_Sheet1.Cells[I, 4].Text = Conversions.ToString(InD.AmtDeducted);
                            if (Information.IsDate(InD.DepositDate))
                                sprCGDeduction54D_Sheet1.Cells[I, 5].Text = Strings.Format(Conversions.ToDate(InD.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54D_Sheet1.Cells[I, 6].Text = InD.AccountNo;
                            sprCGDeduction54D_Sheet1.Cells[I, 7].Text = InD.IFSC;
                            I = (short)(I + 1);
                        }
                    }

                    // The 54D change handler runs whether or not the list was present.
                    sprCGDeduction54D_Change(null, null);
                    I = 0;

                    if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC) == false)
                    {
                        // The 54EC table uses four columns instead of eight: dates in columns 0
                        // and 2, amounts in columns 1 and 3. There are no account or IFSC cells.
                        foreach (DeducClaimDtls54ECn115FJson InEC in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC)
                        {
                            if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Count >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54EC_Sheet1.RowCount += 1;
                            }

                            if (I >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                                sprCGDeduction54EC_Sheet1.RowCount += 1;
                            // As in the other tables, an unparseable transfer or investment date
                            // leaves its cell as it was.
                            if (Information.IsDate(InEC.DateofTransfer))
                                sprCGDeduction54EC_Sheet1.Cells[I, 0].Text = Strings.Format(Conversions.ToDate(InEC.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54EC_Sheet1.Cells[I, 1].Text = Conversions.ToString(InEC.AmtDeducted);
                            if (Information.IsDate(InEC.DateofInvestment))
                                sprCGDeduction54EC_Sheet1.Cells[I, 2].Text = Strings.Format(Conversions.ToDate(InEC.DateofInvestment), "dd/MM/yyyy");
                            sprCGDeduction54EC_Sheet1.Cells[I, 3].Text = Conversions.ToString(InEC.AmtDeducted);
                            I = (short)(I + 1);
                        }
                    }

                    sprCGDeduction54EC_Change(null, null);
                    I = 0;
                    if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F) == false)
                    {
                        // The 54F list uses the same item type as the 54 list, and its rows follow
                        // the eight-column layout of the 54B table.
                        foreach (DeducClaimDtls54n54FJson InF in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F)
                        {
                            if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Count >= sprCGDeduction54F_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54F_Sheet1.RowCount += 1;
                            }

                            if (I >= sprCGDeduction54F_Sheet1.RowCount - 1)
                                sprCGDeduction54F_Sheet1.RowCount += 1;
                            if (Information.IsDate(InF.DateofTransfer))
                                sprCGDeduction54F_Sheet1.Cells[I, 0].Text = Strings.Format(Conversions.ToDate(InF.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54F_Sheet1.Cells[I, 1].Text = Conversions.ToString(InF.CostofNewResHouse);
                            if (Information.IsDate(InF.DateofPurchase))
                                sprCGDeduction54F_Sheet1.Cells[I, 2].Text = Strings.Format(Conversions.ToDate(InF.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54F_Sheet1.Cells[I, 3].Text = Conversions.ToString(InF.AmtDeposited);
                            sprCGDeduction54F_Sheet1.Cells[I, 4].Text = Conversions.ToString(InF.AmtDeducted);
                            if (Information.IsDate(InF.DepositDate))
                                sprCGDeduction54F_Sheet1.Cells[I, 5].Text = Strings.Format(Conversions.ToDate(InF.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54F_Sheet1.Cells[I, 6].Text = InF.AccountNo;
                            sprCGDeduction54F_Sheet1.Cells[I, 7].Text = InF.IFSC;
                            I = (short)(I + 1);
                        }
                    }

                    sprCGDeduction54F_Change(null, null);
                    I = 0;
                    if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G) == false)
                    {
                        // The 54G list adds rows with both growth checks and writes CostofNewAsset
                        // into column 1.
                        foreach (DeducClaimDtls54GJson InG in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G)
                        {
                            if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G.Count >= sprCGDeduction54G_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54G_Sheet1.RowCount += 1;
                            }

                            if (I >= sprCGDeduction54G_Sheet1.RowCount - 1)
                                sprCGDeduction54G_Sheet1.RowCount += 1;
                            if (Information.IsDate(InG.DateofTransfer))
                                sprCGDeduction54G_Sheet1.Cells[I, 0].Text = Strings.Format(Conversions.ToDate(InG.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54G_Sheet1.Cells[I, 1].Text = Conversions.ToString(InG.CostofNewAsset);
                            if (Information.IsDate(InG.DateofPurchase))
                                sprCGDeduction54G_Sheet1.Cells[I, 2].Text = Strings.Format(Conversions.ToDate(InG.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54G_Sheet1.Cells[I, 3].Text = Conversions.ToString(InG.AmtDeposited);
                            sprCGDeduction54G_Sheet1.Cells[I, 4].Text = Conversions.ToString(InG.AmtDeducted);
                            if (Information.IsDate(InG.DepositDate))
                                sprCGDeduction54G_Sheet1.Cells[I, 5].Text = Strings.Format(Conversions.ToDate(InG.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54G_Sheet1.Cells[I, 6].Text = InG.AccountNo;
                            sprCGDeduction54G_Sheet1.Cells[I, 7].Text = InG.IFSC;
                            I = (short)(I + 1);
                        }

                        // This handler call and the whole 54GA section sit inside the 54G presence
                        // check. If the 54G list is absent, 54GA rows are not loaded and neither
                        // handler runs, even when a 54GA list exists.
                        sprCGDeduction54G_Change(null, null);
                        I = 0;
                        if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA) == false)
                        {
                            // 54GA entries share the 54G item type. No rows are added here, so the
                            // sheet must already have at least as many rows as there are entries,
                            // or the cell index goes past the sheet.
                            foreach (DeducClaimDtls54GJson InGA in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA)
                            {
                                if (Information.IsDate(InGA.DateofTransfer))
                                    sprCGDeduction54GA_Sheet1.Cells[I, 0].Text = Strings.Format(Conversions.ToDate(InGA.DateofTransfer), "dd/MM/yyyy");
                                // Amounts in this table are assigned through Value, not Text. The
                                // cell keeps the numeric object and applies its own cell type to
                                // it, instead of receiving the result of Conversions.ToString.
                                sprCGDeduction54GA_Sheet1.Cells[I, 1].Value = InGA.CostofNewAsset;
                                if (Information.IsDate(InGA.DateofPurchase))
                                    sprCGDeduction54GA_Sheet1.Cells[I, 2].Text = Strings.Format(Conversions.ToDate(InGA.DateofPurchase), "dd/MM/yyyy");
                                sprCGDeduction54GA_Sheet1.Cells[I, 3].Value = InGA.AmtDeposited;
                                sprCGDeduction54GA_Sheet1.Cells[I, 4].Value = InGA.AmtDeducted;
                                if (Information.IsDate(InGA.DepositDate))
                                    sprCGDeduction54GA_Sheet1.Cells[I, 5].Text = Strings.Format(Conversions.ToDate(InGA.DepositDate), "dd/MM/yyyy");
                                sprCGDeduction54GA_Sheet1.Cells[I, 6].Text = InGA.AccountNo;
                                sprCGDeduction54GA_Sheet1.Cells[I, 7].Text = InGA.IFSC;
                                I = (short)(I + 1);
                            }
                        }

                        sprCGDeduction54GA_Change(null, null);
                    }
                    // The counter is reset here, outside the 54G block, so the 115F table starts
                    // at row 0 whether or not the 54G branch ran.
                    I = 0;
                    if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F) == false)
                    {
                        // The 115F table uses four columns: transfer date, amount invested,
                        // investment date and amount deducted.
                        foreach (DeducClaimDtls115FJson In115F1 in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F)
                        {
                            if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Count >= sprCGDeduction115F_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction115F_Sheet1.RowCount += 1;
                            }

                            if (I >= sprCGDeduction115F_Sheet1.RowCount - 1)
                                sprCGDeduction115F_Sheet1.RowCount += 1;
                            if (Information.IsDate(In115F1.DateofTransfer))
                                sprCGDeduction115F_Sheet1.Cells[I, 0].Text = Strings.Format(Conversions.ToDate(In115F1.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction115F_Sheet1.Cells[I, 1].Text = Conversions.ToString(In115F1.AmtInvested);
                            if (Information.IsDate(In115F1.DateofInvestment))
                                sprCGDeduction115F_Sheet1.Cells[I, 2].Text = Strings.Format(Conversions.ToDate(In115F1.DateofInvestment), "dd/MM/yyyy");
                            sprCGDeduction115F_Sheet1.Cells[I, 3].Text = Conversions.ToString(In115F1.AmtDeducted);
                            I = (short)(I + 1);
                        }

                        // Unlike the earlier tables, this handler call and the total-deduction
                        // text box are updated only when the 115F list is present. Without that
                        // list, txtTotalDeductClaim keeps its previous text.
                        sprCGDeduction115F_Change(null, null);
                        txtTotalDeductClaim.Text = Conversions.ToString(ITR3.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim);
                    }
                }
            }
            // Val returns 0 for empty or non-numeric text, so a blank or zero total skips the
            // whole set-off grid. The & operator evaluates both sides, which does no harm here.
            // Once CurrYrLosses is present, each of its nested groups is read without a null
            // check, so all of them must exist.
            if (Conversion.Val(txtTotalCG.Text) != 0.0 & Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses) == false)
            {
                // Row 0 holds the losses available for set-off. Columns 3 to 6 are the four Stcl
                // categories and columns 7 to 9 are the three Ltcl categories. Columns 2 and 10
                // are not written in this row.
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                // Rows 1 to 4 are the short-term gain categories. Column 2 takes the current-year
                // income and column 10 takes CurrYrCapGain. Columns 3 to 6 take the set-offs, but
                // each row skips the column of its own category; here that is column 3.
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain);
                // The 30 per cent short-term row skips column 4, matching its own category, and
                // fills the other three Stcl columns.
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain);
                // The applicable-rate row skips column 5. No short-term row writes any of the Ltcl
                // columns 7 to 9.
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
                // The DTAA short-term row skips column 6, which completes the pattern for rows 1
                // to 4.
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[4, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
                // Rows 5 to 7 are the long-term categories. They fill all four Stcl columns and
                // two of the three Ltcl columns. Row 5 skips column 7, row 6 skips column 8 and
                // row 7 skips column 9.
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                // Row 8 carries the set-off totals for columns 3 to 9. It has no income in column
                // 2 and no gain in column 10.
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                // Row 9 holds the loss still remaining after set-off, using the same columns 3 to
                // 9 as the totals row.
                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
            }

            // The date-range grid is filled independently of the total and of the set-off grid. It
            // runs whenever AccruOrRecOfCG is present, even when the total is zero.
            if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG) == false)
            {
                // Each category row is written only when its group exists, so absent categories
                // leave their row untouched. DateRange inside a present group is read without a
                // check and must not be null.
                if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per) == false)
                {
                    // Columns 1 to 5 follow the five DateRange members in order, from Upto15Of6 to
                    // Up16Of3To31Of3. Column 0 is not written.
                    sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
                }

                // Rows 0 to 3 are the four short-term categories, in the same order as the set-off
                // grid rows 1 to 4.
                if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per) == false)
                {
                    sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                }

                if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate) == false)
                {
                    sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                }

                if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate) == false)
                {
                    sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                // Rows 4 to 6 are the three long-term categories, again in the set-off grid's
                // order.
                if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per) == false)
                {
                    sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
                }

                if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per) == false)
                {
                    sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
                }

                if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate) == false)
                {
                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }

                // Row 7 takes the VDATrnsfGainsUnder30Per group. This category has no matching row
                // in the set-off grid above.
                if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per) == false)
                {
                    sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }
        }
    }
}
