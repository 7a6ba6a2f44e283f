/*
 * Loads the capital-gains schedule of an already parsed return object into this form's text boxes
 * and FarPoint Spread sheets, so the screen shows what the JSON holds. ImportScheduleCGFor23 first
 * passes the short-term and long-term parts to ImportSTCGFor23 and ImportLTCG23, then writes three
 * totals. It then fills five deduction-claim sheets row by row from lists, calling each sheet's
 * change handler afterwards with null arguments. It ends by writing single values into fixed row
 * and column positions of a loss set-off sheet and an accrual-by-period sheet, so those sheets
 * must already have the layout their indexes assume. Every write goes through a cell's or box's
 * Text, with values turned to strings by Conversions.ToString and dates reformatted day first.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        
        /// <summary>
        /// Takes the root object by ref, but this method assigns nothing to objJSon or its members
        /// and only reads values out of it. Everything reaches the screen as text, so the boxes and
        /// sheets hold strings until other form code reads them back.
        /// </summary>
        private void ImportScheduleCGFor23(ref BriteRex.API21.ITR2U_24MainJson objJSon)
        {
            // Row cursor shared by all five deduction loops. It is set back to 0 before each loop,
            // so every list starts writing at the first row of its own sheet.
            short rwindex;
            // When the JSON has no ScheduleCGFor23 at all, the method returns without touching any
            // control, so values already on the form stay as they were.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23))
            {
                // The short-term and long-term parts are checked separately: either may be absent
                // while the other is still imported, and the totals below are written in both
                // cases.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23))
                    ImportSTCGFor23(ref objJSon);
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23))
                    ImportLTCG23(ref objJSon);
                // The three totals are copied as the JSON gives them, not recomputed from the rows
                // imported above, so whatever the file states is what the boxes show.
                txtTotalCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.SumOfCGIncm);
                // txttotVDA takes IncmFromVDATrnsf and txtCGC3 takes TotScheduleCGFor23. These
                // boxes are set before any deduction row is handled, so they are filled even when
                // every list below is empty or absent.
                txttotVDA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.IncmFromVDATrnsf);
                txtCGC3.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.TotScheduleCGFor23);
                // Cursor starts at row 0 for the first deduction sheet.
                rwindex = 0;
                // Without DeducClaimInfo, none of the five deduction sheets and not
                // txtTotalDeductClaim is written, but the set-off and accrual sheets further down
                // are still filled.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo))
                {
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54))
                    {
                        // Items go to consecutive rows in list order starting at row 0. An empty
                        // list writes nothing and leaves rwindex at 0.
                        foreach (var item in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54)
                        {
                            // Grows the sheet one row at a time so at least one row stays free
                            // below the last written one. With RowCount 1 and two items: item 0
                            // tests 0 >= 0 and RowCount becomes 2, item 1 tests 1 >= 1 and
                            // RowCount becomes 3, leaving rows 0 and 1 filled and row 2 blank.
                            // With RowCount 5 and two items neither test passes and the sheet
                            // keeps 5 rows. Rows are only ever added here, never removed.
                            if ((int)rwindex >= sprCGDeduction54_Sheet1.RowCount - 1)
                                sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1;
                            // A date is written only when Information.IsDate accepts the value;
                            // otherwise this cell is not written by this loop. The dd/MM/yyyy
                            // pattern puts the day first, so 5 March 2023 becomes 05/03/2023.
                            if (Information.IsDate(item.DateofTransfer))
                                sprCGDeduction54_Sheet1.Cells[(int)rwindex, 0].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                            // Column order for this sheet: 0 transfer date, 1 cost of the new
                            // house, 2 purchase date, 3 amount deposited, 4 amount deducted, 5
                            // deposit date, 6 account number, 7 IFSC.
                            sprCGDeduction54_Sheet1.Cells[(int)rwindex, 1].Text = Conversions.ToString(item.CostofNewResHouse);
                            if (Information.IsDate(item.DateofPurchase))
                                sprCGDeduction54_Sheet1.Cells[(int)rwindex, 2].Text = Strings.Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54_Sheet1.Cells[(int)rwindex, 3].Text = Conversions.ToString(item.AmtDeposited);
                            sprCGDeduction54_Sheet1.Cells[(int)rwindex, 4].Text = Conversions.ToString(item.AmtDeducted);
                            if (Information.IsDate(item.DepositDate))
                                sprCGDeduction54_Sheet1.Cells[(int)rwindex, 5].Text = Strings.Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
                            // Account number and IFSC are assigned as they are, with no conversion
                            // or format step.
                            sprCGDeduction54_Sheet1.Cells[(int)rwindex, 6].Text = item.AccountNo;
                            sprCGDeduction54_Sheet1.Cells[(int)rwindex, 7].Text = item.IFSC;
                            // Moves to the next row; the grow test on the next item compares this
                            // new value with RowCount - 1.
                            rwindex += 1;
                        }
                    }
                    // Calls the sheet's change handler directly with null for sender and event
                    // arguments, so that handler must not depend on either. This call and the one
                    // for 54B run whenever DeducClaimInfo exists, even when their own list is
                    // absent.
                    sprCGDeduction54_Change(null, null);
                    // Cursor set back so the 54B list writes from row 0 of its own sheet.
                    rwindex = 0;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B))
                    {
                        foreach (var item1 in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B)
                        {
                            if ((int)rwindex >= sprCGDeduction54B_Sheet1.RowCount - 1)
                                sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1;
                            // The transfer and purchase dates of this sheet are converted with no
                            // IsDate check, so both must hold values Conversions.ToDate can
                            // convert. If it cannot, it throws, and the exception leaves this
                            // method with the remaining sheets unfilled.
                            sprCGDeduction54B_Sheet1.Cells[(int)rwindex, 0].Text = Strings.Format(Conversions.ToDate(item1.DateofTransfer), "dd/MM/yyyy");
                            // Column 1 holds the cost of the new agricultural land. Columns 3 to 7
                            // follow the same order as the 54 sheet.
                            sprCGDeduction54B_Sheet1.Cells[(int)rwindex, 1].Text = Conversions.ToString(item1.CostofNewAgriLand);
                            sprCGDeduction54B_Sheet1.Cells[(int)rwindex, 2].Text = Strings.Format(Conversions.ToDate(item1.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54B_Sheet1.Cells[(int)rwindex, 3].Text = Conversions.ToString(item1.AmtDeposited);
                            sprCGDeduction54B_Sheet1.Cells[(int)rwindex, 4].Text = Conversions.ToString(item1.AmtDeducted);

                            // The deposit date is checked with IsDate before conversion, so an
                            // empty or unparsable deposit date just leaves column 5 unwritten.
                            if (Information.IsDate(item1.DepositDate))
                                sprCGDeduction54B_Sheet1.Cells[(int)rwindex, 5].Text = Strings.Format(Conversions.ToDate(item1.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54B_Sheet1.Cells[(int)rwindex, 6].Text = item1.AccountNo;
                            sprCGDeduction54B_Sheet1.Cells[(int)rwindex, 7].Text = item1.IFSC;
                            rwindex += 1;
                        }
                    }
                    // Runs after the 54B loop whether or not the 54B list was present, passing
                    // null arguments like the 54 call.
                    sprCGDeduction54B_Change(null, null);
                    rwindex = 0;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC))
                    {
                        // This sheet has four columns, 0 to 3, filled in the same row-growing
                        // pattern as the sheets above.
                        foreach (var item2 in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC)
                        {
                            if ((int)rwindex >= sprCGDeduction54EC_Sheet1.RowCount - 1)
                                sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
                            // Both dates on this sheet are checked with IsDate before they are
                            // converted and formatted.
                            if (Information.IsDate(item2.DateofTransfer))
                                sprCGDeduction54EC_Sheet1.Cells[(int)rwindex, 0].Text = Strings.Format(Conversions.ToDate(item2.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54EC_Sheet1.Cells[(int)rwindex, 1].Text = Conversions.ToString(item2.AmtDeducted);
                            if (Information.IsDate(item2.DateofInvestment))
                                sprCGDeduction54EC_Sheet1.Cells[(int)rwindex, 2].Text = Strings.Format(Conversions.ToDate(item2.DateofInvestment), "dd/MM/yyyy");
                            sprCGDeduction54EC_Sheet1.Cells[(int)rwindex, 3].Text = Conversions.ToString(item2.AmtDeducted);
                            rwindex += 1;
                        }
                        // This handler, like the 54F and 115F ones, runs only inside its presence
                        // check, so it is not called when its list is absent.
                        sprCGDeduction54EC_Change(null, null);
                    }
                    rwindex = 0;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F))
                    {
                        // Same eight-column layout and IsDate-guarded date handling as the 54
                        // sheet.
                        foreach (var item3 in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F)
                        {
                            if ((int)rwindex >= sprCGDeduction54F_Sheet1.RowCount - 1)
                                sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1;
                            if (Information.IsDate(item3.DateofTransfer))
                                sprCGDeduction54F_Sheet1.Cells[(int)rwindex, 0].Text = Strings.Format(Conversions.ToDate(item3.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction54F_Sheet1.Cells[(int)rwindex, 1].Text = Conversions.ToString(item3.CostofNewResHouse);
                            if (Information.IsDate(item3.DateofPurchase))
                                sprCGDeduction54F_Sheet1.Cells[(int)rwindex, 2].Text = Strings.Format(Conversions.ToDate(item3.DateofPurchase), "dd/MM/yyyy");
                            sprCGDeduction54F_Sheet1.Cells[(int)rwindex, 3].Text = Conversions.ToString(item3.AmtDeposited);
                            sprCGDeduction54F_Sheet1.Cells[(int)rwindex, 4].Text = Conversions.ToString(item3.AmtDeducted);
                            if (Information.IsDate(item3.DepositDate))
                                sprCGDeduction54F_Sheet1.Cells[(int)rwindex, 5].Text = Strings.Format(Conversions.ToDate(item3.DepositDate), "dd/MM/yyyy");
                            sprCGDeduction54F_Sheet1.Cells[(int)rwindex, 6].Text = item3.AccountNo;
                            sprCGDeduction54F_Sheet1.Cells[(int)rwindex, 7].Text = item3.IFSC;
                            rwindex += 1;
                        }
                        // Refreshes the 54F sheet through its change handler, again with null
                        // sender and arguments.
                        sprCGDeduction54F_Change(null, null);
                    }
                    rwindex = 0;
                    rwindex = 0;
                    // Four columns: 0 transfer date, 1 amount invested, 2 investment date, 3
                    // amount deducted.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F))
                    {
                        foreach (var item4 in objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F)
                        {
                            if ((int)rwindex >= sprCGDeduction115F_Sheet1.RowCount - 1)
                                sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1;
                            // Both dates here are guarded by IsDate, as on the 54EC sheet.
                            if (Information.IsDate(item4.DateofTransfer))
                                sprCGDeduction115F_Sheet1.Cells[(int)rwindex, 0].Text = Strings.Format(Conversions.ToDate(item4.DateofTransfer), "dd/MM/yyyy");
                            sprCGDeduction115F_Sheet1.Cells[(int)rwindex, 1].Text = Conversions.ToString(item4.AmtInvested);
                            if (Information.IsDate(item4.DateofInvestment))
                                sprCGDeduction115F_Sheet1.Cells[(int)rwindex, 2].Text = Strings.Format(Conversions.ToDate(item4.DateofInvestment), "dd/MM/yyyy");
                            sprCGDeduction115F_Sheet1.Cells[(int)rwindex, 3].Text = Conversions.ToString(item4.AmtDeducted);
                            rwindex += 1;
                        }
                        sprCGDeduction115F_Change(null, null);
                        // The overall deduction total is written only inside this branch, so
                        // txtTotalDeductClaim is set only when the 115F list is present, whatever
                        // the other lists held.
                        txtTotalDeductClaim.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim);
                    }
                }
                // The set-off sheet is filled by fixed positions. Row 0 takes the loss amounts
                // available for set-off in columns 3 to 9, rows 1 to 7 take one income category
                // each, row 8 the totals and row 9 the loss remaining. CurrYrLosses and each
                // nested object are read with no presence check, so they must exist whenever
                // ScheduleCGFor23 does.
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
                // In each income row, column 2 is CurrYearIncome, columns 3 to 9 are the amounts
                // set off from each loss category and column 10 is CurrYrCapGain. Row 1 writes
                // columns 2, 4, 5, 6 and 10: the column matching its own category, 3, is not
                // written, and short-term rows 1 to 4 leave columns 7 to 9 alone.
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[1, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain);
                // Row 2 skips column 4, row 3 column 5 and row 4 column 6, by the same rule that a
                // row's own loss column stays unwritten.
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain);
                // Row 3 reads InStcgAppRate and row 4 reads InStcgDTAARate, each with the same
                // column mapping as rows 1 and 2.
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
                // Long-term rows 5 to 7 also fill columns 3 to 6 from the short-term loss fields
                // and skip only their own column: row 5 leaves column 7, row 6 column 8 and row 7
                // column 9.
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[5, 9].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
                // Rows 8 and 9 hold one value per loss column, 3 to 9. Columns 2 and 10 of these
                // rows are not written.
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
                // Row 9 takes LossRemainSetOff with the same column mapping as row 8.
                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
                // The accrual sheet has one row per gain category, rows 0 to 3 short-term and 4 to
                // 6 long-term. Columns 1 to 5 hold the five DateRange periods in order: Upto15Of6,
                // Upto15Of9, Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3, and column 0 is
                // not written. AccruOrRecOfCG and the seven category objects with their DateRange
                // are read without a presence check and must exist.
                sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
                // Row 1 takes ShortTermUnder30Per in the same five period columns.
                sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                // Row 2 takes ShortTermUnderAppRate.
                sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                // Row 3 takes ShortTermUnderDTAARate, the last short-term row.
                sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                // Rows 4 to 6 take the three long-term categories with the same column order.
                sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
                // Row 5 takes LongTermUnder20Per.
                sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
                // Row 6 takes LongTermUnderDTAARate.
                sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
                sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                // Only the VDA row is optional here: when VDATrnsfGainsUnder30Per is absent, row 7
                // keeps whatever it held before.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
                {
                    // Row 7 uses the same five period columns as rows 0 to 6, read from the
                    // DateRange of the VDA entry.
                    sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
                    sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }
        }

    }
}
