/*
 * Copies the capital-gains schedule of a deserialized ITR7 return object into this form's
 * controls: the chargeable total text box and several FarPoint Spread sheets for deduction claims,
 * loss set-off and date-range accruals. The short-term and long-term parts are passed on to
 * ImportSTCG and ImportLTCG, and only when their sections are present. Each deduction list is
 * written row by row, and most of those loops grow their sheet while they run. After the deduction
 * sheets are filled, their change handlers are called directly. The set-off and accrual grids are
 * then filled at fixed cell positions, and CalculateTotalCG runs last, once every sheet holds the
 * imported values.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Reads the return by reference but never reassigns it here. Each optional section is
        /// tested with Information.IsNothing before it is used, so a missing section leaves its
        /// sheet untouched. Some nested sections are read without such a test, as noted below.
        /// Control always ends with CalculateTotalCG unless an exception escapes first.
        /// </summary>
        private void ImportScheduleCG(ref ITR7U_25MainJson.ITR7Json ITR7)
            {
                // The short-term and long-term sections go to their own import routines, each
                // getting the same return object by reference. Both are skipped when the section
                // is null, so a return with neither still fills the deduction, set-off and accrual
                // sheets.
                if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain))
                {
                    ImportSTCG(ref ITR7);
                }

                if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain))
                {
                    ImportLTCG(ref ITR7);
                }

                // The chargeable capital-gains figure is taken directly from the return instead of
                // being summed from the sheets. Conversions.ToString gives the text form that the
                // box displays.
                txtTotalCG.Text = Conversions.ToString(ITR7.ScheduleCG.IncChargeableHeadCapGain);
                // One short row counter is shared by all four deduction loops. It must be reset
                // before each list, because every loop starts writing at row 0 of its own sheet.
                short i = default;
                // Every deduction sheet is filled inside this block. When DeducClaimInfo is null,
                // all four sheets are left as they were, and control goes straight to the change
                // handlers.
                if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo))
                {
                    if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D))
                    {
                        i = 0;
                        // Each entry of the 54D list fills one sheet row, in list order, starting
                        // at row 0. Cell i, column c receives the c-th field shown below.
                        foreach (var item in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                        {
                            // The sheet grows by one row on every pass where the list count is at
                            // least RowCount minus one. Example: with 3 entries and RowCount 2,
                            // the passes see 3>=1, 3>=2 and 3>=3, so RowCount ends at 5 and rows 0
                            // to 2 hold data. Once RowCount exceeds count plus one, no more rows
                            // are added.
                            if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.Count >= sprCGDeduction54D_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54D_Sheet1.RowCount += 1;
                            }

                            // A date is written only when IsDate accepts the value, and it is
                            // reformatted as day/month/year. When the value is not a date, the
                            // cell keeps whatever text it had, so stale content from an earlier
                            // import can remain.
                            if (Information.IsDate(item.DateofAcquisition))
                            {
                                sprCGDeduction54D_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DateofAcquisition), "dd/MM/yyyy");
                            }

                            // Amounts go into the sheet as text through Conversions.ToString.
                            // Columns 1, 3 and 4 therefore take the same text route as the dates,
                            // not a typed Value.
                            sprCGDeduction54D_Sheet1.Cells[i, 1].Text = Conversions.ToString(item.CostofNewLandBuilding);
                            if (Information.IsDate(item.DateofPurchase))
                            {
                                sprCGDeduction54D_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
                            }

                            sprCGDeduction54D_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.AmtDeposited);
                            sprCGDeduction54D_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.AmtDeducted);
                            if (Information.IsDate(item.DepositDate))
                            {
                                sprCGDeduction54D_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
                            }

                            // The account number and IFSC are plain strings, assigned without
                            // conversion or validation. They fill the last two columns, 6 and 7.
                            sprCGDeduction54D_Sheet1.Cells[i, 6].Text = item.AccountNo;
                            sprCGDeduction54D_Sheet1.Cells[i, 7].Text = item.IFSC;
                            // The counter moves to the next row only after all eight columns are
                            // written. The next list can then reuse the counter once it is reset.
                            i = (short)(i + 1);
                        }
                    }

                    // This reset runs whether or not the 54D list existed, because a 54D loop
                    // would have left i equal to its entry count.
                    i = 0;
                    if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC))
                    {
                        foreach (var item1 in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                        {
                            // The 54EC sheet uses the same count-based growth as 54D, followed by
                            // a second check on the current row. Together they keep at least one
                            // spare row after row i.
                            if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.Count >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54EC_Sheet1.RowCount += 1;
                            }

                            // This check adds a row when the current index reaches the last row.
                            // Example: with RowCount 4 and i equal to 3, 3>=3 holds, RowCount
                            // becomes 5, and row 3 is written with row 4 left free.
                            if (i >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54EC_Sheet1.RowCount += 1;
                            }

                            // The 54EC sheet uses four columns: transfer date, an amount,
                            // investment date and an amount. Both dates follow the same IsDate
                            // rule as 54D.
                            if (Information.IsDate(item1.DateofTransfer))
                            {
                                sprCGDeduction54EC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item1.DateofTransfer), "dd/MM/yyyy");
                            }

                            sprCGDeduction54EC_Sheet1.Cells[i, 1].Text = Conversions.ToString(item1.AmtDeducted);
                            if (Information.IsDate(item1.DateofInvestment))
                            {
                                sprCGDeduction54EC_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item1.DateofInvestment), "dd/MM/yyyy");
                            }

                            sprCGDeduction54EC_Sheet1.Cells[i, 3].Text = Conversions.ToString(item1.AmtDeducted);
                            i = (short)(i + 1);
                        }
                    }

                    // Reset for the 54G list, which fills the same eight-column layout as 54D,
                    // with new-asset cost in place of land-or-building cost.
                    i = 0;
                    if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G))
                    {
                        foreach (var item in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                        {
                            // Same pair of growth checks as the 54EC sheet. The first grows the
                            // sheet by entry count, and the second makes sure row i and one row
                            // after it exist before anything is written.
                            if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.Count >= sprCGDeduction54G_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54G_Sheet1.RowCount += 1;
                            }

                            if (i >= sprCGDeduction54G_Sheet1.RowCount - 1)
                            {
                                sprCGDeduction54G_Sheet1.RowCount += 1;
                            }

                            if (Information.IsDate(item.DateofTransfer))
                            {
                                sprCGDeduction54G_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                            }

                            // Column 1 holds the cost of the new asset. The dates in columns 0, 2
                            // and 5 are written only when they parse.
                            sprCGDeduction54G_Sheet1.Cells[i, 1].Text = Conversions.ToString(item.CostofNewAsset);
                            if (Information.IsDate(item.DateofPurchase))
                            {
                                sprCGDeduction54G_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
                            }

                            sprCGDeduction54G_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.AmtDeposited);
                            sprCGDeduction54G_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.AmtDeducted);
                            if (Information.IsDate(item.DepositDate))
                            {
                                sprCGDeduction54G_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
                            }

                            sprCGDeduction54G_Sheet1.Cells[i, 6].Text = item.AccountNo;
                            sprCGDeduction54G_Sheet1.Cells[i, 7].Text = item.IFSC;
                            i = (short)(i + 1);
                        }
                    }

                    // Reset for the 54GA list. This loop contains no RowCount changes, so it
                    // writes only into the rows the sheet already has when the import starts.
                    i = 0;
                    if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA))
                    {
                        foreach (var item2 in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                        {
                            if (Information.IsDate(item2.DateofTransfer))
                            {
                                sprCGDeduction54GA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item2.DateofTransfer), "dd/MM/yyyy");
                            }

                            // Unlike the other deduction sheets, 54GA amounts go in through Value,
                            // not Text. The cells receive the numbers themselves, with no
                            // conversion to strings.
                            sprCGDeduction54GA_Sheet1.Cells[i, 1].Value = item2.CostofNewAsset;
                            if (Information.IsDate(item2.DateofPurchase))
                            {
                                sprCGDeduction54GA_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item2.DateofPurchase), "dd/MM/yyyy");
                            }

                            sprCGDeduction54GA_Sheet1.Cells[i, 3].Value = item2.AmtDeposited;
                            sprCGDeduction54GA_Sheet1.Cells[i, 4].Value = item2.AmtDeducted;
                            if (Information.IsDate(item2.DepositDate))
                            {
                                sprCGDeduction54GA_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(item2.DepositDate), "dd/MM/yyyy");
                            }

                            sprCGDeduction54GA_Sheet1.Cells[i, 6].Text = item2.AccountNo;
                            sprCGDeduction54GA_Sheet1.Cells[i, 7].Text = item2.IFSC;
                            i = (short)(i + 1);
                        }
                    }
                }

                // Both change handlers are called directly with null sender and null arguments,
                // after the deduction sheets are filled, so they run against the imported rows.
                // Any use of either parameter inside them would fail. No such call is made for the
                // 54G or 54GA sheets.
                sprCGDeduction54D_Change(null, null);
                sprCGDeduction54EC_Change(null, null);
                // The set-off grid is filled only when CurrYrLosses exists. Inside the block,
                // InLossSetOff, InStcg15Per, the other category rows and the two total rows are
                // read without their own null tests. Only InStcg20Per and InLtcg12_5Per are
                // tested.
                if (!Information.IsNothing(ITR7.ScheduleCG.CurrYrLosses))
                {
                    {
                        // Row 0 holds the losses available for set-off. Columns 3 to 7 are the
                        // five short-term loss kinds and columns 8 to 11 the four long-term kinds,
                        // and columns 0 to 2 and 12 are not written in this row.
                        sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                        // Rows 1 to 9 are the gain categories. Column 2 is that category's
                        // current-year income, columns 3 to 11 the loss set against it, and column
                        // 12 the gain left over. Each row skips the loss column that matches its
                        // own category, which here is column 3.
                        sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[1, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);
                        // The 20 percent short-term row is written only when present, and it skips
                        // column 4. When it is absent, row 2 keeps its previous contents.
                        if (!Information.IsNothing(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome);
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff15Per);
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per);
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
                            sprCGSetOffLOsses_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
                            sprCGSetOffLOsses_Sheet1.Cells[2, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain);
                        }

                        // Row 3 is the 30 percent short-term category and skips column 5. Like the
                        // rows after it, it has no presence test of its own.
                        sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[3, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);
                        // Row 4 is the applicable-rate short-term category, so its matching column
                        // 6 is skipped.
                        sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[4, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
                        // Row 5 is the DTAA-rate short-term category, and its own column 7 is
                        // skipped.
                        sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[5, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
                        // Row 6 is the 10 percent long-term category. It takes all five short-term
                        // set-off columns and the long-term columns 9 to 11, but skips its own
                        // column 8.
                        sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[6, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
                        // The 12.5 percent long-term row is optional like the 20 percent
                        // short-term row. It fills row 7 and skips column 9.
                        if (!Information.IsNothing(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per);
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
                            sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per);
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per);
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
                            sprCGSetOffLOsses_Sheet1.Cells[7, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);
                        }

                        // Row 8 is the 20 percent long-term category and skips column 10.
                        sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[8, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
                        // Row 9 is the DTAA-rate long-term category and skips column 11. It is the
                        // last category row.
                        sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[9, 12].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                        // Row 10 holds the total loss set off in each loss column, from 3 to 11.
                        // No income or remaining-gain columns are written for it.
                        sprCGSetOffLOsses_Sheet1.Cells[10, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                        sprCGSetOffLOsses_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[10, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[10, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[10, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[10, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                        sprCGSetOffLOsses_Sheet1.Cells[10, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[10, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[10, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                        // Row 11 holds the loss still left after set-off, for the same columns 3
                        // to 11 as the totals row.
                        sprCGSetOffLOsses_Sheet1.Cells[11, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                        sprCGSetOffLOsses_Sheet1.Cells[11, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[11, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                        sprCGSetOffLOsses_Sheet1.Cells[11, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                        sprCGSetOffLOsses_Sheet1.Cells[11, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                        sprCGSetOffLOsses_Sheet1.Cells[11, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                        sprCGSetOffLOsses_Sheet1.Cells[11, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
                        sprCGSetOffLOsses_Sheet1.Cells[11, 10].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                        sprCGSetOffLOsses_Sheet1.Cells[11, 11].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
                    }
                }

                // The accrual grid is filled only when AccruOrRecOfCG exists. Each gain category
                // maps to a fixed row, and its DateRange fields fill columns 1 to 5 in period
                // order.
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG))
                {
                    if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per))
                    {
                        {
                            // Row 0 is the 15 percent short-term category. The five DateRange
                            // values run from the first period up to the one ending on the 31st of
                            // month 3. Column 0 is never written by this method.
                            sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                            sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9);
                            sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                            sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                            sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
                        }
                    }

                    // Row 1 is the 30 percent short-term category. It is skipped when null, which
                    // leaves that row's earlier contents in place.
                    if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per))
                    {
                        {
                            sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                            sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
                            sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                            sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                            sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                        }
                    }

                    // Row 2 is the applicable-rate short-term category, written only when present.
                    if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate))
                    {
                        {
                            sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                            sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
                            sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                            sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                            sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                        }
                    }

                    // Row 3 is the DTAA-rate short-term category.
                    if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate))
                    {
                        {
                            sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                            sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                            sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                            sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                            sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                        }
                    }

                    // Row 4 is the 10 percent long-term category.
                    if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per))
                    {
                        {
                            sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                            sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9);
                            sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                            sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                            sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
                        }
                    }

                    // Row 5 is the 20 percent long-term category.
                    if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per))
                    {
                        {
                            sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                            sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9);
                            sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                            sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                            sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
                        }
                    }

                    // Row 6 is the DTAA-rate long-term category.
                    if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate))
                    {
                        {
                            sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                            sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                            sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                            sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                            sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                        }
                    }

                    // Row 7 holds gains from transfers under the VDA section at 30 percent, filled
                    // in the same five columns.
                    if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
                    {
                        {
                            sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                            sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
                            sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                            sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                            sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                        }
                    }

                    {
                        // Rows 8 and 9 take the 20 percent short-term and 12.5 percent long-term
                        // categories. Unlike rows 0 to 7, they are written without a null test. If
                        // either entry or its DateRange is missing, the import stops with a
                        // null-reference exception before the total is recalculated.
                        sprSetOffCY_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of6To15Of9);
                        sprSetOffCY_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);
                        sprSetOffCY_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
                        sprSetOffCY_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of6To15Of9);
                        sprSetOffCY_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
                        sprSetOffCY_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
                        sprSetOffCY_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);
                    }
                }

                // The total is recalculated only after every grid and the text box hold the
                // imported values, so that whatever it reads from them reflects this return.
                CalculateTotalCG();
            }
    }
}
