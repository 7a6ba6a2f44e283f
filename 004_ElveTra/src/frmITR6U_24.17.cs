/*
 * Copies the capital gains schedule of an ITR6 return, held in a JSON-model object, into the
 * controls of this form. The targets are a text box for chargeable capital gains, a total
 * deduction box, four FarPoint Spread sheets of deduction claims (54D, 54EC, 54G, 54GA), a sheet
 * of current-year loss set-off, and a sheet of gains split over five date ranges. ImportScheduleCG
 * walks ScheduleCG from top to bottom, skips any group that is null, and writes each value as cell
 * or text box text, with dates shown day first. The four deduction loops share the form's counter
 * i, which is reset to zero for each sheet, and they add rows as entries arrive. After everything
 * is written, the four deduction sheets' _Change methods are called directly, whether or not
 * ScheduleCG was present.
 */
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the form from ITR6.ScheduleCG; ITR6 is passed by ref but is only read here, never
        /// reassigned. A cell or text box is written only when its source is reached, so when a
        /// group, a list or a date is null the matching controls keep whatever text they had. Only
        /// the total capital gains figure goes through Conversion.Val, which reads the leading
        /// number of its input as a Double before Conversions.ToString turns it back into text;
        /// every other amount is converted directly. An exception from any conversion leaves the
        /// later sections and the closing method calls unrun.
        /// </summary>
        private void ImportScheduleCG(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            
            //// Section: Schedule CG - Capital Gains
            //TotalCG
            if ((ITR6.ScheduleCG != null))
            {
                //// Section:  Schedule CG - Capital Gains
                // TotalCG
                this.txtTotalCG.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.IncChargeableHeadCapGain));
                // DebocsClaimInfo
                if ((ITR6.ScheduleCG.DeducClaimInfo != null))
                {
                    //Start-DeducClaimDtlsUs54D
                    if ((ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D != null))
                    {
                        // i is not a local of this method but state kept on the form. It is set to
                        // 0 here so the first 54D entry lands in row 0, whatever value an earlier
                        // loop or call left in it.
                        i = 0;
                        // The foreach loop is used to iterate through the collection
                        // of DeducClaimDtlsUs54D objects in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.
                        foreach (DeducClaimDtlsUs54DJson DeducClaimDtlsUs54D in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                        {
                            // When the sheet starts with at least one row, this keeps a spare row
                            // under the last entry: the sheet grows once i reaches the last row
                            // index. With RowCount 3, entries 0 and 1 fit; at i = 2, since 2 >= 3
                            // - 1, the sheet grows to 4 before row 2 is written, leaving row 3
                            // empty. Because growth happens before any cell of row i is written,
                            // every Cells[i, ...] below is in range.
                            if (i >= (sprCGDeduction54D_Sheet1.RowCount - 1))
                            {
                                // Adding one row per entry is enough, since i advances by exactly
                                // one per entry and the check runs again before the next write.
                                sprCGDeduction54D_Sheet1.RowCount = (sprCGDeduction54D_Sheet1.RowCount + 1);
                            }
                            // Checks if the DateofAcquisition field in the DeducClaimDtlsUs54D object is not null.
                            if ((DeducClaimDtlsUs54D.DateofAcquisition != null))
                            {
                                // Conversions.ToDate takes the value as a date, parsing it if it
                                // is text, and Strings.Format renders it day first, so 5 April
                                // 2023 becomes "05/04/2023". A value ToDate cannot read throws an
                                // InvalidCastException out of this method. When DateofAcquisition
                                // is null, column 0 of this row is not written at all.
                                sprCGDeduction54D_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54D.DateofAcquisition), "dd/MM/yyyy");
                            }
                            // Amount columns are written without a null check; only the three date
                            // columns, 0, 2 and 5, are guarded.
                            sprCGDeduction54D_Sheet1.Cells[i, 1].Text = Conversions.ToString(DeducClaimDtlsUs54D.CostofNewLandBuilding);
                            // Checks if the DateofPurchase field in the DeducClaimDtlsUs54D object is not null.
                            if ((DeducClaimDtlsUs54D.DateofPurchase != null))
                            {
                                // If the DateofPurchase is not null, formats the date 
                                // value of the DateofPurchase field in the DeducClaimDtlsUs54D 
                                // object using a dd/MM/yyyy format and assigns it to the 
                                // cell in the third column of the spreadsheet.
                                sprCGDeduction54D_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54D.DateofPurchase), "dd/MM/yyyy");
                            }
                            // Columns 3 and 4 take AmtDeposited and AmtDeducted; with column 1
                            // they are this sheet's three amount columns.
                            sprCGDeduction54D_Sheet1.Cells[i, 3].Text = Conversions.ToString(DeducClaimDtlsUs54D.AmtDeposited);
                            sprCGDeduction54D_Sheet1.Cells[i, 4].Text = Conversions.ToString(DeducClaimDtlsUs54D.AmtDeducted);
                            // Checks if the DepositDate field in the DeducClaimDtlsUs54D object is not null.
                            if ((DeducClaimDtlsUs54D.DepositDate != null))
                            {
                                // Same day-first format as columns 0 and 2, here for the deposit
                                // date in column 5.
                                sprCGDeduction54D_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54D.DepositDate), "dd/MM/yyyy");
                            }
                            // AccountNo and IFSC are already strings, so they go into columns 6
                            // and 7 without conversion, completing the eight-column row (0 to 7).
                            sprCGDeduction54D_Sheet1.Cells[i, 6].Text = DeducClaimDtlsUs54D.AccountNo;
                            sprCGDeduction54D_Sheet1.Cells[i, 7].Text = DeducClaimDtlsUs54D.IFSC;
                            // After the loop i equals the number of 54D entries, but that count is
                            // not kept because the next block resets i.
                            i = i + 1;
                        }
                    }
                    //End-DeducClaimDtlsUs54D
                    //Start-DeducClaimDtlsUs54EC
                    if ((ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC != null))
                    {
                        // Without this reset the 54EC entries would start at the row index where
                        // the 54D loop stopped, leaving empty rows at the top of the 54EC sheet.
                        i = 0;
                        // The foreach loop iterates through the list `ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC`. 
                        // The `DeducClaimDtlsUs54ECJson` object in the list is assigned to the `DeducClaimDtlsUs54EC` variable 
                        // in each iteration.
                        foreach (DeducClaimDtlsUs54ECJson DeducClaimDtlsUs54EC in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                        {
                            // Checks if the current row index is greater than or equal to the last row in the spreadsheet.
                            if (i >= (sprCGDeduction54EC_Sheet1.RowCount - 1))
                            {
                                // Increments the row count of the spreadsheet by 1.
                                sprCGDeduction54EC_Sheet1.RowCount = (sprCGDeduction54EC_Sheet1.RowCount + 1);
                            }
                            // The 54EC sheet has four columns, not eight: dates in 0 and 2,
                            // amounts in 1 and 3, and no deposit date, account number or IFSC.
                            if (DeducClaimDtlsUs54EC.DateofTransfer != null)
                            {
                                sprCGDeduction54EC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54EC.DateofTransfer), "dd/MM/yyyy");
                            }
                            // AmtInvested fills column 1, between the transfer date and the
                            // investment date.
                            sprCGDeduction54EC_Sheet1.Cells[i, 1].Text = Conversions.ToString(DeducClaimDtlsUs54EC.AmtInvested);
                            if (DeducClaimDtlsUs54EC.DateofInvestment != null)
                            {
                                sprCGDeduction54EC_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54EC.DateofInvestment), "dd/MM/yyyy");
                            }
                            // Column 3, the last one on this sheet, takes AmtDeducted.
                            sprCGDeduction54EC_Sheet1.Cells[i, 3].Text = Conversions.ToString(DeducClaimDtlsUs54EC.AmtDeducted);
                            // Row index for the next 54EC entry; the growth check above uses it
                            // before anything is written.
                            i = i + 1;
                        }
                    }
                    //End-DeducClaimDtlsUs54EC
                    //Start-DeducClaimDtlsUs54G
                    if ((ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G != null))
                    {
                        // The 54G block repeats the 54D pattern on its own sheet: reset i, keep a
                        // spare row, write eight columns.
                        i = 0;
                        foreach (DeducClaimDtlsUs54GJson DeducClaimDtlsUs54G in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                        {
                            // Same growth rule as the 54D sheet, measured against
                            // sprCGDeduction54G_Sheet1's own RowCount.
                            if (i >= (sprCGDeduction54G_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54G_Sheet1.RowCount = (sprCGDeduction54G_Sheet1.RowCount + 1);
                            }
                            // Column 0 takes DateofTransfer here, where the 54D sheet puts
                            // DateofAcquisition; the other columns follow the 54D layout.
                            if (DeducClaimDtlsUs54G.DateofTransfer != null)
                            {
                                sprCGDeduction54G_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54G.DateofTransfer), "dd/MM/yyyy");
                            }
                            // Column 1 takes CostofNewAsset, in the slot where the 54D sheet puts
                            // CostofNewLandBuilding.
                            sprCGDeduction54G_Sheet1.Cells[i, 1].Text = Conversions.ToString(DeducClaimDtlsUs54G.CostofNewAsset);
                            if (DeducClaimDtlsUs54G.DateofPurchase != null)
                            {
                                sprCGDeduction54G_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54G.DateofPurchase), "dd/MM/yyyy");
                            }
                            // Columns 3 and 4 take AmtDeposited and AmtDeducted, as on the 54D
                            // sheet.
                            sprCGDeduction54G_Sheet1.Cells[i, 3].Text = Conversions.ToString(DeducClaimDtlsUs54G.AmtDeposited);
                            sprCGDeduction54G_Sheet1.Cells[i, 4].Text = Conversions.ToString(DeducClaimDtlsUs54G.AmtDeducted);
                            if (DeducClaimDtlsUs54G.DepositDate != null)
                            {
                                sprCGDeduction54G_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54G.DepositDate), "dd/MM/yyyy");
                            }
                            // AccountNo and IFSC go into columns 6 and 7 as they come, with no
                            // conversion.
                            sprCGDeduction54G_Sheet1.Cells[i, 6].Text = DeducClaimDtlsUs54G.AccountNo;
                            sprCGDeduction54G_Sheet1.Cells[i, 7].Text = DeducClaimDtlsUs54G.IFSC;
                            i = i + 1;
                        }
                    }
                    //End-DeducClaimDtlsUs54G
                    if ((ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA != null))
                    {
                        // The 54GA block has the same shape and column layout as the 54G block, on
                        // sprCGDeduction54GA_Sheet1, and again starts from row 0.
                        i = 0;
                        foreach (DeducClaimDtlsUs54GAJson DeducClaimDtlsUs54GA in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                        {
                            // Spare-row growth as above; the 54GA sheet's RowCount is tracked
                            // separately from the other sheets.
                            if (i >= (sprCGDeduction54GA_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54GA_Sheet1.RowCount = (sprCGDeduction54GA_Sheet1.RowCount + 1);
                            }
                            // Dates in columns 0, 2 and 5 are guarded for null; amounts and bank
                            // details are not.
                            if (DeducClaimDtlsUs54GA.DateofTransfer != null)
                            {
                                sprCGDeduction54GA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54GA.DateofTransfer), "dd/MM/yyyy");
                            }
                            sprCGDeduction54GA_Sheet1.Cells[i, 1].Text = Conversions.ToString(DeducClaimDtlsUs54GA.CostofNewAsset);
                            if (DeducClaimDtlsUs54GA.DateofPurchase != null)
                            {
                                sprCGDeduction54GA_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54GA.DateofPurchase), "dd/MM/yyyy");
                            }
                            sprCGDeduction54GA_Sheet1.Cells[i, 3].Text = Conversions.ToString(DeducClaimDtlsUs54GA.AmtDeposited);
                            sprCGDeduction54GA_Sheet1.Cells[i, 4].Text = Conversions.ToString(DeducClaimDtlsUs54GA.AmtDeducted);
                            if (DeducClaimDtlsUs54GA.DepositDate != null)
                            {
                                sprCGDeduction54GA_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(DeducClaimDtlsUs54GA.DepositDate), "dd/MM/yyyy");
                            }
                            // Columns 6 and 7 end the row; i then moves on to the next 54GA entry.
                            sprCGDeduction54GA_Sheet1.Cells[i, 6].Text = DeducClaimDtlsUs54GA.AccountNo;
                            sprCGDeduction54GA_Sheet1.Cells[i, 7].Text = DeducClaimDtlsUs54GA.IFSC;
                            // After the last 54GA entry, the total deduction box is filled from
                            // TotDeductClaim as stored in the return, not summed from the sheet
                            // rows written here.
                            i = i + 1;
                        }
                    }
                    //TotalDeductClaim
                    this.txtTotalDeductClaim.Text = Conversions.ToString(ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim);
                }
                // Balance CG of Current year, set off with B/F Losses
                if ((ITR6.ScheduleCG.CurrYrLosses) != null)
                {
                    // Row 0 of the set-off sheet takes InLossSetOff in columns 3 to 9, in the
                    // order StclSetoff15Per, StclSetoff30Per, StclSetoffAppRate,
                    // StclSetoffDTAARate, LtclSetOff10Per, LtclSetOff20Per, LtclSetOffDTAARate;
                    // every row below uses the same column order. Only CurrYrLosses is checked for
                    // null. InLossSetOff and every other group below are read directly, so each
                    // must be present whenever CurrYrLosses is.
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);

                    // Rows 1 to 7 each hold one gain group: column 2 takes its CurrYearIncome,
                    // column 10 its CurrYrCapGain, and the set-off columns sit between them. The
                    // column matching the row's own group is never written. So row 1 (InStcg15Per)
                    // fills 4, 5 and 6 but not 3; row 2 skips 4, row 3 skips 5 and row 4 skips 6.
                    // No short-term row writes columns 7 to 9.
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);

                    // Row 2 (InStcg30Per) leaves column 4, its own StclSetoff30Per column,
                    // unwritten.
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);

                    // Row 3 (InStcgAppRate) fills 3, 4 and 6, skipping column 5.
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);

                    // Row 4 (InStcgDTAARate) fills 3 to 5, skipping column 6.
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);

                    // Long-term rows take all four short-term set-off columns, 3 to 6, plus some
                    // long-term ones. Row 5 (InLtcg10Per) writes 8 but not 7, row 6 (InLtcg20Per)
                    // writes 7 but not 8, and row 7 (InLtcgDTAARate) writes both 7 and 8. No row
                    // from 1 to 7 writes column 9; only rows 0, 8 and 9 do.
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                    // Column 8 for row 5; column 7, its own LtclSetOff10Per column, stays
                    // unwritten.
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);

                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                    // Row 6 writes LtclSetOff10Per in column 7 and skips column 8.
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);

                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                    // Row 7 writes both long-term set-off columns, 7 and 8, then its CurrYrCapGain
                    // in column 10.
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);

                    // Row 8 (TotLossSetOff) and row 9 (LossRemainSetOff) cover columns 3 to 9,
                    // like row 0. Columns 2 and 10 are written only in rows 1 to 7, so they stay
                    // untouched in rows 0, 8 and 9.
                    sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);

                    sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
                }

                // BalInCGUnderAccrualRecpBasis
                if ((ITR6.ScheduleCG.AccruOrRecOfCG != null))
                {

                    // Rows 0 to 6 of this sheet take the seven gain groups in the same order as
                    // rows 1 to 7 of the set-off sheet, from ShortTermUnder15Per to
                    // LongTermUnderDTAARate. Columns 1 to 5 take each group's five DateRange
                    // values, from Upto15Of6 to Up16Of3To31Of3; column 0 is never written. Once
                    // AccruOrRecOfCG is present, each group and its DateRange are read without
                    // null checks.
                    sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);

                    // Row 1 (ShortTermUnder30Per) and each later row keep the same five-column
                    // order, so a given column holds the same DateRange field in every row.
                    sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);

                    // Long-term groups start at row 4: LongTermUnder10Per, then LongTermUnder20Per
                    // in row 5 and LongTermUnderDTAARate in row 6.
                    sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);

                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);

                    // VDATrnsfGainsUnder30Per is the only group on this sheet with its own null
                    // check; when it is absent, row 7 keeps its current text.
                    if ((ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per != null))
                    {
                        // Row 7 uses the same five DateRange columns as rows 0 to 6.
                        sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
                        sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                    }
                }
            }

            // These four calls sit outside the ScheduleCG check, so they run even when the return
            // has no capital gains schedule. They come after every cell and text box above has
            // been written, so each method sees the imported values. Each call passes null for
            // both arguments, since no real event is raised. The order is 54EC, 54G, 54GA, then
            // 54D.
            sprCGDeduction54EC_Change(null, null);
            sprCGDeduction54G_Change(null, null);
            sprCGDeduction54GA_Change(null, null);
            sprCGDeduction54D_Change(null, null);

        }
    }
}
