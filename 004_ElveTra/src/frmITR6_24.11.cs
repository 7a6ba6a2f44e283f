/*
 * Copies the capital-gains schedule of a parsed ITR6 JSON object into this form's text boxes and
 * FarPoint Spread grids. ImportScheduleCG walks ITR6.ScheduleCG one section at a time: the
 * chargeable capital-gain total, four deduction-claim grids, the grid of current-year loss
 * set-offs, and the grid of gains by date range. Any section whose object is null is skipped and
 * the controls it would fill keep their current contents. The four deduction grids share one row
 * counter, which is reset before each grid, and each grid grows by one row at a time as items
 * arrive. After filling, the method calls the change handlers of the four deduction grids with
 * null arguments, so those handlers run against the imported contents.
 */
namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        #region [ImportScheduleCG]

        /// <summary>
        /// Reads from ITR6 and writes only to this form's controls. Nothing here assigns to ITR6 or
        /// to its members, even though it is passed by reference. Cells are overwritten and no grid
        /// is cleared first. Rows or cells that the imported data does not reach keep whatever text
        /// they already held.
        /// </summary>
        private void ImportScheduleCG(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // When ScheduleCG is null, none of the capital-gain controls are touched. Control
            // still falls through to the four handler calls at the end of the method.
            if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR6.ScheduleCG))
            {
                // Val turns the value into its string form and reads only the leading number, and
                // the Double it returns is turned back into text. For example, 1500 gives "1500",
                // and a value with no leading digits gives "0" instead of throwing. The other
                // amounts in this method are not passed through Val.
                txtTotalCG.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR6.ScheduleCG.IncChargeableHeadCapGain));
                // A null DeducClaimInfo skips all four deduction grids and the total-deduction box
                // together. The set-off sections below are still processed.
                if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR6.ScheduleCG.DeducClaimInfo))
                {
                    // A null list leaves this grid as it is. An empty list writes nothing, but the
                    // counter has not been reset yet at that point.
                    if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D))
                    {
                        // The counter is shared with the other three grids. It must be reset here
                        // so that this grid's first item lands in row 0 and not after the last row
                        // of the previous grid.
                        i = 0;
                        foreach (var itm in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                        {
                            // A row is added whenever the counter reaches the sheet's last row, so
                            // a blank row stays at the bottom. Trace with RowCount 3 and three
                            // items: items 0 and 1 fit, item 2 finds 2 >= 2, RowCount becomes 4,
                            // row 2 is written, and row 3 stays blank. A sheet that starts with 0
                            // rows also grows, to 1 row and then 2, but in that case no spare row
                            // is left.
                            if (i >= ((int)sprCGDeduction54D_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54D_Sheet1.RowCount = ((int)sprCGDeduction54D_Sheet1.RowCount + 1);
                            }
                            // Dates are written only when present. A null date leaves the cell's
                            // earlier text in place. Conversions.ToDate parses strings using the
                            // current culture and throws InvalidCastException for text it cannot
                            // read, which stops the import at that point. A date of 5 July 2023 is
                            // shown as "05/07/2023".
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DateofAcquisition))
                                sprCGDeduction54D_Sheet1.Cells[((int)i), 0].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DateofAcquisition), "dd/MM/yyyy");
                            // Column 1 holds the cost of the new land or building. Amounts are
                            // written as their plain string form, without the Val parsing used for
                            // the total-gain box.
                            sprCGDeduction54D_Sheet1.Cells[((int)i), 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.CostofNewLandBuilding);
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DateofPurchase))
                                sprCGDeduction54D_Sheet1.Cells[((int)i), 2].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DateofPurchase), "dd/MM/yyyy");
                            // Columns 3 and 4 hold the amount deposited and the amount deducted.
                            // This is the same column order used by the 54G and 54GA grids below.
                            sprCGDeduction54D_Sheet1.Cells[((int)i), 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.AmtDeposited);
                            sprCGDeduction54D_Sheet1.Cells[((int)i), 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.AmtDeducted);
                            // Column 5 is the deposit date, guarded by the same null check as the
                            // other date columns. The 54EC grid has no column like this.
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DepositDate))
                                sprCGDeduction54D_Sheet1.Cells[((int)i), 5].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DepositDate), "dd/MM/yyyy");
                            // The account number and IFSC are copied as they are, with no
                            // formatting. They fill the last two of the eight columns.
                            sprCGDeduction54D_Sheet1.Cells[((int)i), 6].Text = itm.AccountNo;
                            sprCGDeduction54D_Sheet1.Cells[((int)i), 7].Text = itm.IFSC;
                            // Advancing the counter after every item keeps grid rows matched
                            // one-to-one with list positions. The third item always goes to row 2.
                            i = ((int)i + 1);
                        }
                    }
                    // The 54EC grid uses a narrower layout of four columns: the transfer date, the
                    // amount invested, the investment date and the amount deducted. It has no
                    // deposit or bank columns.
                    if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC))
                    {
                        i = 0;
                        foreach (var itm in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                        {
                            // This uses the same growth rule as the 54D grid, so the bottom row of
                            // this sheet is kept blank as well.
                            if (i >= ((int)sprCGDeduction54EC_Sheet1.RowCount - 1))
                            {
                                // The local variable refers to the same sheet object, so adding
                                // one to its RowCount grows sprCGDeduction54EC_Sheet1 itself.
                                FarPoint.Win.Spread.SheetView tempVar = sprCGDeduction54EC_Sheet1;
                                tempVar.RowCount = ((int)tempVar.RowCount + 1);
                            }
                            // Column 0 of this grid is filled from DateofTransfer, not from an
                            // acquisition date. It is left as it was when the date is null.
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DateofTransfer))
                                sprCGDeduction54EC_Sheet1.Cells[((int)i), 0].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DateofTransfer), "dd/MM/yyyy");
                            // Column 1 is the amount invested. Column 3, two lines down, is the
                            // amount deducted for the same item.
                            sprCGDeduction54EC_Sheet1.Cells[((int)i), 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.AmtInvested);
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DateofInvestment))
                                sprCGDeduction54EC_Sheet1.Cells[((int)i), 2].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DateofInvestment), "dd/MM/yyyy");
                            sprCGDeduction54EC_Sheet1.Cells[((int)i), 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.AmtDeducted);
                            i = ((int)i + 1);
                        }
                    }
                    // The 54G grid has the same eight-column layout as the 54D grid. Its column 0
                    // comes from DateofTransfer and its column 1 from CostofNewAsset.
                    if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G))
                    {
                        // This reset is needed again, because at this point the counter still
                        // holds the item count of the last grid that was filled.
                        i = 0;
                        foreach (var itm in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                        {
                            // This uses the same one-row growth as the grids above, so a blank
                            // trailing row is kept.
                            if (i >= ((int)sprCGDeduction54G_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54G_Sheet1.RowCount = ((int)sprCGDeduction54G_Sheet1.RowCount + 1);
                            }
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DateofTransfer))
                                sprCGDeduction54G_Sheet1.Cells[((int)i), 0].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DateofTransfer), "dd/MM/yyyy");
                            // Column 1 is filled from CostofNewAsset. The remaining columns follow
                            // the 54D order: purchase date, amount deposited, amount deducted,
                            // deposit date, account number and IFSC.
                            sprCGDeduction54G_Sheet1.Cells[((int)i), 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.CostofNewAsset);
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DateofPurchase))
                                sprCGDeduction54G_Sheet1.Cells[((int)i), 2].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54G_Sheet1.Cells[((int)i), 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.AmtDeposited);
                            sprCGDeduction54G_Sheet1.Cells[((int)i), 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.AmtDeducted);
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DepositDate))
                                sprCGDeduction54G_Sheet1.Cells[((int)i), 5].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54G_Sheet1.Cells[((int)i), 6].Text = itm.AccountNo;
                            sprCGDeduction54G_Sheet1.Cells[((int)i), 7].Text = itm.IFSC;
                            i = ((int)i + 1);
                        }
                    }
                    // The 54GA grid repeats the 54G mapping field for field, so the two grids can
                    // be read with the same column positions.
                    if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA))
                    {
                        // The counter is reset once more so that the first 54GA item goes to row
                        // 0.
                        i = 0;
                        foreach (var itm in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                        {
                            // The 54GA sheet grows by the same one-row rule as the other deduction
                            // sheets.
                            if (i >= ((int)sprCGDeduction54GA_Sheet1.RowCount - 1))
                            {
                                sprCGDeduction54GA_Sheet1.RowCount = ((int)sprCGDeduction54GA_Sheet1.RowCount + 1);
                            }
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DateofTransfer))
                                sprCGDeduction54GA_Sheet1.Cells[((int)i), 0].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54GA_Sheet1.Cells[((int)i), 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.CostofNewAsset);
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DateofPurchase))
                                sprCGDeduction54GA_Sheet1.Cells[((int)i), 2].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54GA_Sheet1.Cells[((int)i), 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.AmtDeposited);
                            sprCGDeduction54GA_Sheet1.Cells[((int)i), 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(itm.AmtDeducted);
                            if (!Microsoft.VisualBasic.Information.IsNothing((object)itm.DepositDate))
                                sprCGDeduction54GA_Sheet1.Cells[((int)i), 5].Text = Microsoft.VisualBasic.Strings.Format((object)Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(itm.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54GA_Sheet1.Cells[((int)i), 6].Text = itm.AccountNo;
                            sprCGDeduction54GA_Sheet1.Cells[((int)i), 7].Text = itm.IFSC;
                            // After this loop the counter holds the number of 54GA items, or the
                            // count from an earlier grid if this list was null.
                            i = ((int)i + 1);
                        }
                    }
                    // The total is copied from TotDeductClaim as given. It is not recomputed from
                    // the grid rows, and it is written only when DeducClaimInfo exists, whether or
                    // not any of the four lists were present.
                    txtTotalDeductClaim.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim);
                }
                // Only CurrYrLosses itself is checked for null. Each sub-object below, such as
                // InLossSetOff or InStcg15Per, is dereferenced directly, so a missing one throws
                // NullReferenceException. That ends the method before the handler calls at its
                // end. The grid is indexed by fixed row and column numbers, so its layout must not
                // be reordered.
                if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR6.ScheduleCG.CurrYrLosses))
                {
                    // Row 0 holds the loss amounts available for set-off in columns 3 to 9. Its
                    // column order is short-term 15%, 30%, applicable rate and DTAA rate, then
                    // long-term 10%, 20% and DTAA rate. Columns 2 and 10 are not written for this
                    // row.
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                    // Rows 1 to 7 each take one income category. Column 2 is the current-year
                    // income and column 10 the gain left after set-off. Each row skips the loss
                    // column that matches its own category, so row 1 (STCG 15%) leaves column 3
                    // untouched.
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
                    // Short-term rows 1 to 4 fill only columns 3 to 6. Their long-term loss
                    // columns 7 to 9 are never written here.
                    sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);
                    // Row 2 is STCG 30%. It skips its own column 4 and fills columns 3, 5 and 6
                    // from the other short-term loss types.
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);
                    // Row 3 is STCG at the applicable rate. It skips column 5 and fills columns 3,
                    // 4 and 6.
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
                    // Row 4 is STCG at the DTAA rate. It skips column 6 and fills columns 3 to 5.
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
                    // Long-term rows 5 to 7 fill all four short-term loss columns 3 to 6 and some
                    // long-term ones. Row 5 (LTCG 10%) skips its own column 7, writes column 8,
                    // and leaves column 9 untouched.
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
                    // Row 6 (LTCG 20%) skips its own column 8. It writes column 7 and leaves
                    // column 9 untouched.
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
                    // Row 7 (LTCG DTAA rate) writes columns 7 and 8 and skips its own column 9.
                    // Among all rows, column 9 is written only for rows 0, 8 and 9.
                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                    // Row 8 holds the total loss set off for each of the seven loss columns, 3 to
                    // 9, taken as given from TotLossSetOff. Columns 2 and 10 are not written.
                    sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                    // Row 9 holds the loss still remaining after set-off, in the same columns 3 to
                    // 9. It is also copied without being computed from the rows above.
                    sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
                }
                // As with the losses section, only AccruOrRecOfCG is checked. Each category object
                // and its DateRange are dereferenced directly, and a null one throws
                // NullReferenceException. Column 0 of this grid is never written here.
                if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR6.ScheduleCG.AccruOrRecOfCG))
                {
                    // Rows 0 to 6 each take one category. Columns 1 to 5 take the five DateRange
                    // fields in the order Upto15Of6, Up16Of6To15Of9, Up16Of9To15Of12,
                    // Up16Of12To15Of3 and Up16Of3To31Of3. Row 0 is short-term at 15%.
                    sprSetOffCY_Sheet1.Cells[((int)0), (int)1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[((int)0), (int)2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[((int)0), (int)3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[((int)0), (int)4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[((int)0), (int)5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
                    // Rows 1 to 3 are the short-term categories at 30%, at the applicable rate and
                    // at the DTAA rate, in that order. Each uses the same five-column mapping.
                    sprSetOffCY_Sheet1.Cells[((int)1), (int)1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[((int)1), (int)2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[((int)1), (int)3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[((int)1), (int)4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[((int)1), (int)5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                    sprSetOffCY_Sheet1.Cells[((int)2), (int)1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[((int)2), (int)2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[((int)2), (int)3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[((int)2), (int)4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[((int)2), (int)5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                    sprSetOffCY_Sheet1.Cells[((int)3), (int)1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[((int)3), (int)2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[((int)3), (int)3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[((int)3), (int)4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[((int)3), (int)5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                    // Rows 4 to 6 are the long-term categories at 10%, at 20% and at the DTAA
                    // rate. They keep the same column order as the short-term rows.
                    sprSetOffCY_Sheet1.Cells[((int)4), (int)1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[((int)4), (int)2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[((int)4), (int)3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[((int)4), (int)4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[((int)4), (int)5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
                    sprSetOffCY_Sheet1.Cells[((int)5), (int)1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[((int)5), (int)2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[((int)5), (int)3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[((int)5), (int)4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[((int)5), (int)5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
                    sprSetOffCY_Sheet1.Cells[((int)6), (int)1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[((int)6), (int)2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[((int)6), (int)3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[((int)6), (int)4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[((int)6), (int)5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                    // VDATrnsfGainsUnder30Per is the only category in this section with its own
                    // null check. JSON without it leaves row 7 as it was, while the rows above are
                    // still filled.
                    if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
                    {
                        // When the VDA category is present, row 7 takes its five date-range values
                        // in the same column order as rows 0 to 6.
                        sprSetOffCY_Sheet1.Cells[((int)7), (int)1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[((int)7), (int)2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
                        sprSetOffCY_Sheet1.Cells[((int)7), (int)3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[((int)7), (int)4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[((int)7), (int)5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                    }
                }
            }
            // These handlers run on every call, including when ScheduleCG or DeducClaimInfo was
            // null. They receive null for both the sender and the event arguments. They run only
            // after all grids have been written, so they see the imported rows and not the partly
            // filled state.
            sprCGDeduction54EC_Change(null, null);
            sprCGDeduction54G_Change(null, null);
            sprCGDeduction54GA_Change(null, null);
            sprCGDeduction54D_Change(null, null);
        }
        #endregion
    }
}
