/*
 * Copies the capital-gains schedule of an already parsed ITR2 JSON object into this form's text
 * boxes and spreadsheet grids, and nothing happens unless ScheduleCGFor23 is present. Short-term
 * and long-term gains go to two other import methods first. Then three summary boxes are filled,
 * followed by the five deduction-claim tables, the current-year loss set-off grid and the
 * quarterly accrual grid. A single short counter is reset to 0 before each deduction table and
 * used as that table's row index. Cells are only written, never cleared, so rows and cells the
 * JSON does not reach keep whatever text they already held.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2_24
    {
        /// <summary>
        /// Reads from objJSon only and never reassigns it. Each branch with its own null check is
        /// skipped when its part of the schedule is missing. The loss set-off and accrual blocks
        /// below have no checks of their own, except the VDA accrual row, so they need
        /// CurrYrLosses, AccruOrRecOfCG and every row object under them to be non-null whenever
        /// ScheduleCGFor23 is.
        /// </summary>
        private void ImportScheduleCGFor23(ref ITR2_24MainJson objJSon)
        {
            // Row index shared by all five deduction tables. Each loop sets it back to 0, so every
            // table fills from its top row.
            short i;

            // Guards the whole method: a return without a capital-gains schedule leaves every
            // control untouched.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23))
            {
                // The short-term and long-term sections are loaded by their own methods, each
                // given the same object by reference. Each runs only when its sub-object exists,
                // and both run before the totals below are written.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23))
                {
                    ImportSTCGFor23(ref objJSon);
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23))
                {
                    ImportLTCG23(ref objJSon);
                }

                // The three totals are copied as stored in the JSON and are not recomputed from
                // the grids filled above.
                txtTotalCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.SumOfCGIncm);
                txttotVDA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.IncmFromVDATrnsf);
                txtCGC3.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.TotScheduleCGFor23);

                // Resets the shared row index before the section 54 table. The deduction block
                // only runs when DeducClaimInfo exists.
                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo))
                {
                    // A null DeducClaimDtlsUs54 list skips only the row filling. The table's
                    // change handler below still runs.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54))
                    {              
                        // Every element of the section 54 list becomes one grid row with eight
                        // columns, in list order. The columns are transfer date, cost of new
                        // house, purchase date, amount deposited, amount deducted, deposit date,
                        // account number and IFSC.
                        foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson objCGD54 in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54)
                        {
                            // Grows the sheet one row at a time so that a blank row stays below
                            // the last written row. For example, with RowCount 3, rows 0 and 1 are
                            // written as they are. At i = 2 the test 2 >= 2 holds, RowCount
                            // becomes 4, row 2 is written and row 3 stays empty.
                            if (i >= sprCGDeduction54_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1;
                            }

                            // Only values that Information.IsDate accepts are parsed and rewritten
                            // as day/month/year. Any other value leaves the cell as it was, rather
                            // than blanking it or raising an error.
                            if (Information.IsDate(objCGD54.DateofTransfer))
                            {
                                sprCGDeduction54_Sheet1.Cells[i, 0].Text =Strings.Format( Conversions.ToDate(objCGD54.DateofTransfer),"dd/MM/yyyy");
                            }

                            // Amounts are shown with Conversions.ToString, with no number
                            // formatting.
                            sprCGDeduction54_Sheet1.Cells[i, 1].Text = Conversions.ToString(objCGD54.CostofNewResHouse);
                            if (Information.IsDate(objCGD54.DateofPurchase))
                            {
                                sprCGDeduction54_Sheet1.Cells[i, 2].Text =Strings.Format( Conversions.ToDate(objCGD54.DateofPurchase),"dd/MM/yyyy");
                            }

                            sprCGDeduction54_Sheet1.Cells[i, 3].Text = Conversions.ToString(objCGD54.AmtDeposited);
                            sprCGDeduction54_Sheet1.Cells[i, 4].Text = Conversions.ToString(objCGD54.AmtDeducted);
                            if (Information.IsDate(objCGD54.DepositDate))
                            {
                                sprCGDeduction54_Sheet1.Cells[i, 5].Text =Strings.Format( Conversions.ToDate(objCGD54.DepositDate),"dd/MM/yyyy");
                            }

                            // Account number and IFSC are strings and are assigned without
                            // conversion.
                            sprCGDeduction54_Sheet1.Cells[i, 6].Text = objCGD54.AccountNo;
                            sprCGDeduction54_Sheet1.Cells[i, 7].Text = objCGD54.IFSC;
                            // The explicit cast back to short is needed because short + int
                            // arithmetic yields an int in C#.
                            i = ((short)(i + 1));
                        }
                    }
                    // Calls the grid's change handler directly, with null sender and arguments,
                    // once all rows are in place. Whatever it does with the new values therefore
                    // runs once per import. Because this call sits outside the null check on the
                    // list, it also runs when the JSON has no section 54 rows.
                    sprCGDeduction54_Change(null, null);
                    // Reset so the 54B table starts at its first row, independent of how many
                    // section 54 rows were written.
                    i = 0;
                    // The 54B list follows the same eight-column layout as section 54. Column 1
                    // carries the cost of new agricultural land instead of a house.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B))
                    {                      
                        foreach (var objCGD54B in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B)
                        {
                            // Same growth rule as the section 54 table: a blank row is kept below
                            // the last imported row.
                            if (i >= sprCGDeduction54B_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1;
                            }

                            // An unparseable transfer date leaves the existing cell text in place.
                            if (Information.IsDate(objCGD54B.DateofTransfer))
                            {
                                sprCGDeduction54B_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(objCGD54B.DateofTransfer), "dd/MM/yyyy");
                            }

                            sprCGDeduction54B_Sheet1.Cells[i, 1].Text = Conversions.ToString(objCGD54B.CostofNewAgriLand);
                            if (Information.IsDate(objCGD54B.DateofPurchase))
                            {
                                sprCGDeduction54B_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(objCGD54B.DateofPurchase), "dd/MM/yyyy");
                            }

                            sprCGDeduction54B_Sheet1.Cells[i, 3].Text = Conversions.ToString(objCGD54B.AmtDeposited);
                            sprCGDeduction54B_Sheet1.Cells[i, 4].Text = Conversions.ToString(objCGD54B.AmtDeducted);
                            if (Information.IsDate(objCGD54B.DepositDate))
                            {
                                sprCGDeduction54B_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(objCGD54B.DepositDate), "dd/MM/yyyy");
                            }

                            sprCGDeduction54B_Sheet1.Cells[i, 6].Text = objCGD54B.AccountNo;
                            sprCGDeduction54B_Sheet1.Cells[i, 7].Text = objCGD54B.IFSC;
                            i = ((short)(i + 1));
                        }
                    }
                    // Like the section 54 handler, this one runs even when the 54B list is null.
                    sprCGDeduction54B_Change(null, null);

                    // Reset before the 54EC table, which has four columns instead of eight.
                    i = 0;
                    // From here on, each table's change handler is called inside its null check. A
                    // missing 54EC, 54F or 115F list therefore skips that table's handler as well.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC))
                    {
                      
                        // Each 54EC entry fills four columns: transfer date in 0, an amount in 1,
                        // investment date in 2 and an amount in 3.
                        foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson cgD54EC in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC)
                        {
                            // Same one-row-at-a-time growth that keeps a trailing blank row.
                            if (i >= (sprCGDeduction54EC_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
                            }

                            if (Information.IsDate(cgD54EC.DateofTransfer))
                            {
                                sprCGDeduction54EC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(cgD54EC.DateofTransfer), "dd/MM/yyyy");
                            }

                            sprCGDeduction54EC_Sheet1.Cells[i, 1].Text = Conversions.ToString(cgD54EC.AmtDeducted);
                            if (Information.IsDate(cgD54EC.DateofInvestment))
                            {
                                sprCGDeduction54EC_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(cgD54EC.DateofInvestment), "dd/MM/yyyy");
                            }

                            sprCGDeduction54EC_Sheet1.Cells[i, 3].Text = Conversions.ToString(cgD54EC.AmtDeducted);
                            i = ((short)(i + 1));
                        }
                        // Runs only after a non-null 54EC list has been loaded, even if the list
                        // is empty.
                        sprCGDeduction54EC_Change(null, null);
                    }
                    // Reset before the 54F table.
                    i = 0;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F))
                    {
                        
                        // Uses the same element type as the section 54 list, so the eight columns
                        // are filled from the same fields in the same order.
                        foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson cgd54F in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F)
                        {
                            // Same growth rule: RowCount rises by one whenever the index reaches
                            // the last existing row.
                            if (i >= sprCGDeduction54F_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1;
                            }

                            if (Information.IsDate(cgd54F.DateofTransfer))
                            {
                                sprCGDeduction54F_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(cgd54F.DateofTransfer),"dd/MM/yyyy");
                            }

                            // Column 1 takes the cost of the new residential house, as in the
                            // section 54 table.
                            sprCGDeduction54F_Sheet1.Cells[i, 1].Text = Conversions.ToString(cgd54F.CostofNewResHouse);
                            if (Information.IsDate(cgd54F.DateofPurchase))
                            {
                                sprCGDeduction54F_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(cgd54F.DateofPurchase),"dd/MM/yyyy");
                            }

                            sprCGDeduction54F_Sheet1.Cells[i, 3].Text = Conversions.ToString(cgd54F.AmtDeposited);
                            sprCGDeduction54F_Sheet1.Cells[i, 4].Text = Conversions.ToString(cgd54F.AmtDeducted);
                            if (Information.IsDate(cgd54F.DepositDate))
                            {
                                sprCGDeduction54F_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(cgd54F.DepositDate),"dd/MM/yyyy");
                            }

                            sprCGDeduction54F_Sheet1.Cells[i, 6].Text = cgd54F.AccountNo;
                            sprCGDeduction54F_Sheet1.Cells[i, 7].Text = cgd54F.IFSC;
                            i = ((short)(i + 1));
                        }
                        // Called only when the 54F list is present.
                        sprCGDeduction54F_Change(null, null);
                    }
                    // Row index back to 0 so the 115F table starts at its top row.
                    i = 0;
                    i = 0;
                    // The 115F table is the last deduction table. Its presence also decides
                    // whether the total-deduction box is filled.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F))
                    {                       
                        // Each 115F entry fills four columns: transfer date, amount invested,
                        // investment date and amount deducted.
                        foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson cgd115F in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F)
                        {
                            // Same one-row growth that leaves a blank row after the data.
                            if (i >= sprCGDeduction115F_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1;
                            }

                            if (Information.IsDate(cgd115F.DateofTransfer))
                            {
                                sprCGDeduction115F_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(cgd115F.DateofTransfer),"dd/MM/yyyy");
                            }

                            // The amount invested goes to column 1 and the amount deducted to
                            // column 3.
                            sprCGDeduction115F_Sheet1.Cells[i, 1].Text = Conversions.ToString(cgd115F.AmtInvested);
                            if (Information.IsDate(cgd115F.DateofInvestment))
                            {
                                sprCGDeduction115F_Sheet1.Cells[i, 2].Text =Strings.Format( Conversions.ToDate(cgd115F.DateofInvestment),"dd/MM/yyyy");
                            }

                            sprCGDeduction115F_Sheet1.Cells[i, 3].Text = Conversions.ToString(cgd115F.AmtDeducted);
                            i = ((short)(i + 1));
                        }
                        // Runs the 115F grid's change handler once, after all its rows are
                        // written.
                        sprCGDeduction115F_Change(null, null);
                        // Sits inside the 115F check, so the total is copied from DeducClaimInfo
                        // only when DeducClaimDtlsUs115F is non-null. Otherwise the text box keeps
                        // its earlier content.
                        txtTotalDeductClaim.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim);
                    }
                }                
                // Loss set-off grid, layout as written here. Row 0 holds the losses available for
                // set-off. Rows 1 to 4 are the short-term categories at 15 percent, 30 percent,
                // applicable rate and DTAA rate. Rows 5 to 7 are the long-term categories at 10
                // percent, 20 percent and DTAA rate. Row 8 holds the total set off and row 9 the
                // loss remaining. Columns 3 to 6 carry short-term loss set-off by category,
                // columns 7 to 9 long-term loss set-off, column 2 current-year income and column
                // 10 current-year gain.
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                // Each category row writes income in column 2 and gain in column 10. It skips the
                // set-off column of its own category, which is column 3 for the 15 percent row.
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome);
                // For the 15 percent row only columns 4, 5 and 6 get set-off values. Short-term
                // rows 1 to 4 never write the long-term columns 7 to 9.
                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                // Column 10, current-year gain, closes each of the seven category rows.
                sprCGSetOffLOsses_Sheet1.Cells[1, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain);
                // The 30 percent row skips column 4, its own category. In the same way the
                // applicable-rate row skips 5 and the DTAA row skips 6.
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[4, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
                // Long-term rows fill all four short-term set-off columns 3 to 6 plus the
                // long-term columns other than their own. The 10 percent row skips 7, the 20
                // percent row skips 8 and the DTAA row skips 9.
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                // The 10 percent row takes long-term set-off from the 20 percent and DTAA columns
                // only.
                sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 9].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                // The 20 percent row writes column 7 and 9 but not 8.
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                // The DTAA long-term row writes columns 7 and 8, leaving its own column 9
                // unwritten.
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                // Totals row 8 fills columns 3 to 9 only. Columns 2 and 10 are not written for it.
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                // Row 9 holds the loss remaining after set-off, again in columns 3 to 9 only.
                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);

                // Accrual grid: rows 0 to 6 follow the same seven categories in the same order as
                // the set-off grid. Columns 1 to 5 take the five DateRange fields Upto15Of6,
                // Upto15Of9, Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3. Column 0 is not
                // written.
                sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);

                // Short-term 30 percent category, same five-column pattern.
                sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[3, 1].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[3, 2].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[3, 3].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[3, 4].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[3, 5].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);

                // Long-term rows start at 4 with the 10 percent category, then 20 percent and DTAA
                // rate in rows 5 and 6.
                sprSetOffCY_Sheet1.Cells[4, 1].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[4, 2].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[4, 3].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[4, 4].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[4, 5].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[5, 1].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[5, 2].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[5, 3].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[5, 4].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[5, 5].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);

                sprSetOffCY_Sheet1.Cells[6, 1].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[6, 2].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[6, 3].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[6, 4].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[6, 5].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);

                // Row 7, the VDA transfer gains, is the only accrual row with its own null check.
                // When the object is absent, row 7 keeps its previous text.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
                {
                    // Filled column by column like rows 0 to 6, from the same five DateRange
                    // fields.
                    sprSetOffCY_Sheet1.Cells[7, 1].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[7, 2].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[7, 3].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[7, 4].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[7, 5].Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }
        }
    }
}
