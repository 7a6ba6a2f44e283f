/*
 * Copies the PARTA_BSIndAS balance sheet of a parsed ITR6 object into the form's spreadsheet
 * grids. ImportPARTA_IndBS writes each scalar amount into a fixed row of column 6, first on the
 * liability sheet and then on the asset sheet, and most of these pass through Conversion.Val. Each
 * itemised "others" list is appended to the shared detail sheet, with one running row cursor
 * serving every list. Each detail row carries the Tag of its parent total cell and the marker
 * "IASBS". Once all cells are filled, the asset and liability change handlers run once each, asset
 * first.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Reads only from ITR6, even though it is passed by ref; nothing here assigns to it. Only
        /// the list fields are checked with IsNothing, so every intermediate object on each path
        /// (PARTA_BSIndAS, EquityAndLiablities, Assets and their children) must be non-null. A null
        /// parent throws before any later cell is written, and the cells written before it stay
        /// filled.
        /// </summary>
        private void ImportPARTA_IndBS(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Every imported value goes into this column on both balance sheets. Column 5 of the
            // same rows is only read, for its Tag, when a detail row is created. Changing ID moves
            // every write at once but not the Tag lookups, which name column 5 directly.
            var ID = 6;
            // Starting cursor for the detail sheet. New rows go after those NonEmptyRowCount
            // reports as holding data, so existing rows are kept rather than overwritten. Nothing
            // here removes earlier rows, so each call appends. This one cursor is shared by every
            // list below, so their rows follow one another in processing order, liabilities before
            // assets.
            int RowNo = sprIASDetails_Sheet1.NonEmptyRowCount;
            #region PARTA_BSIndAS

            // Val turns each field into a Double. If a field holds text, parsing stops at the
            // first character Val cannot read, so "2500" gives 2500, "2,500" gives 2 and an empty
            // string gives 0.
            sprBSLiability_Sheet1.Cells[2, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised);
            sprBSLiability_Sheet1.Cells[3, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp);
            sprBSLiability_Sheet1.Cells[4, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid);
            sprBSLiability_Sheet1.Cells[5, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital);

            // Rows 6 and 7 are skipped here, and later gaps such as 16–20, 24 and 26 are skipped
            // too; this method never writes those rows.
            sprBSLiability_Sheet1.Cells[8, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr);
            sprBSLiability_Sheet1.Cells[9, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr);
            sprBSLiability_Sheet1.Cells[10, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount);

            // Only the list is null-checked. When it is null the loop is skipped and no detail
            // rows are added, but the OthersTotal cell below is still written, so a total can
            // stand without its breakdown. An empty list behaves the same way.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls))
            {
                // Each entry becomes one detail row. Column 0 holds the description and column 1
                // the amount. Column 2 holds the Tag of liability cell [11, 5], which ties the row
                // to the row 11 total written just after the loop. Column 3 holds "IASBS", marking
                // the row as coming from this balance sheet import.
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson localOtherResrvDtlsJson1 in ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls)
                {
                    // Grows the sheet before writing, so there is always a spare row after the one
                    // being filled. Example: with RowCount 10 and RowNo 9, 9 >= 9, so RowCount
                    // becomes 11, row 9 is written and RowNo moves to 10. On the next entry 10 >=
                    // 10 raises RowCount to 12. When RowNo is well below RowCount - 1, no row is
                    // added and existing empty rows are filled instead.
                    if(RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOtherResrvDtlsJson1.OthersDesc;
                    // The amount goes through Val and back to a string, so the stored text is
                    // Val's Double as rendered by Conversions.ToString; for example "1500.00"
                    // becomes "1500". It lands in Text, not as a numeric Value.
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOtherResrvDtlsJson1.OthersAmount));
                    // The Tag is read from column 5, not from column ID, and converted to text.
                    // This method never sets any Tag, only reads it, so the linking value depends
                    // on how the liability sheet was prepared.
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[11, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    // Advancing after each entry stops successive entries, and the next list's
                    // entries, from overwriting one another.
                    RowNo++;
                }
            }
            // Written after its detail rows. The total comes straight from OthersTotal and is not
            // computed from the list, so the two disagree whenever the JSON does.
            sprBSLiability_Sheet1.Cells[11, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal);
            // Rows 12–15 take the reserve and equity totals straight from the JSON, after the row
            // 11 others total.
            sprBSLiability_Sheet1.Cells[12, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv);
            sprBSLiability_Sheet1.Cells[13, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs);
            sprBSLiability_Sheet1.Cells[14, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar);
            sprBSLiability_Sheet1.Cells[15, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity);

            // Bonds and debentures fill rows 21–23 with the foreign-currency amount, the rupee
            // amount and their total, in that order.
            sprBSLiability_Sheet1.Cells[21, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency);
            sprBSLiability_Sheet1.Cells[22, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee);
            sprBSLiability_Sheet1.Cells[23, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total);

            sprBSLiability_Sheet1.Cells[25, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency);
            // Rupee term loans sit one level deeper (TermLoans.RupeeLoans) and fill rows 27–29
            // before the overall TotalTermLoans in row 30. Row 25 holds the foreign-currency part.
            sprBSLiability_Sheet1.Cells[27, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks);
            sprBSLiability_Sheet1.Cells[28, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers);
            sprBSLiability_Sheet1.Cells[29, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total);
            sprBSLiability_Sheet1.Cells[30, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans);

            // Rows 31–39 each take a single financial-liability field with no itemised list, so
            // none of them touch the detail sheet.
            sprBSLiability_Sheet1.Cells[31, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities);
            sprBSLiability_Sheet1.Cells[32, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits);
            sprBSLiability_Sheet1.Cells[33, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties);
            sprBSLiability_Sheet1.Cells[34, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties);
            sprBSLiability_Sheet1.Cells[35, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp);
            sprBSLiability_Sheet1.Cells[36, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans);
            sprBSLiability_Sheet1.Cells[37, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings);
            sprBSLiability_Sheet1.Cells[38, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables);
            sprBSLiability_Sheet1.Cells[39, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab);
            // Non-current provisions start at row 41 with employee benefits; row 40 is not
            // written.
            sprBSLiability_Sheet1.Cells[41, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits);
            // Second list on the shared cursor. Its rows follow directly after those from the
            // other-reserves list and are tagged from liability cell [42, 5], the row that
            // receives Provisions.OthersTotal.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson localOthersProvisionsJson in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOthersProvisionsJson.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOthersProvisionsJson.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[42, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // Row 43 takes TotalProvisions as given. The method adds nothing up itself, here or
            // anywhere else.
            sprBSLiability_Sheet1.Cells[42, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal);
            sprBSLiability_Sheet1.Cells[43, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions);
            // Deferred tax goes to row 44 and is read directly from NonCurrLiabilities, outside
            // the Provisions object.
            sprBSLiability_Sheet1.Cells[44, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites);

            // Other non-current liabilities: Advances goes in row 46, followed by the itemised
            // others, whose detail rows point at liability cell [47, 5].
            sprBSLiability_Sheet1.Cells[46, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances);
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS localOthersNonCurrLiabIAS in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOthersNonCurrLiabIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOthersNonCurrLiabIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[47, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // Row 47 receives the others total after its detail rows, and row 48 receives this
            // subgroup's total.
            sprBSLiability_Sheet1.Cells[47, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal);
            sprBSLiability_Sheet1.Cells[48, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab);

            // Row 49 closes the non-current block. The current-liability block starts at row 54,
            // leaving rows 50–53 unwritten.
            sprBSLiability_Sheet1.Cells[49, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab);
            // Loans repayable on demand fill rows 54–56 with banks, other parties and their total.
            sprBSLiability_Sheet1.Cells[54, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks);
            sprBSLiability_Sheet1.Cells[55, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties);
            sprBSLiability_Sheet1.Cells[56, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand);
            sprBSLiability_Sheet1.Cells[57, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties);
            sprBSLiability_Sheet1.Cells[58, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits);
            // Other loans under current borrowings are itemised. Their detail rows carry the Tag
            // of liability cell [59, 5], matching the OthersTotal written to row 59.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS localBrwngOtherLoansIAS in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localBrwngOtherLoansIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localBrwngOtherLoansIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[59, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // Row 60 takes TotalBorrowings, which the JSON supplies alongside the itemised others
            // total in row 59.
            sprBSLiability_Sheet1.Cells[59, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal);
            sprBSLiability_Sheet1.Cells[60, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings);
            // Trade payables in row 61 are read from FinancialLiabBorrowings, the same parent as
            // the borrowings above. Row 62 is not written.
            sprBSLiability_Sheet1.Cells[61, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables);
            // Other financial liabilities take rows 63–69, one field each, and are followed by the
            // itemised payables.
            sprBSLiability_Sheet1.Cells[63, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt);
            sprBSLiability_Sheet1.Cells[64, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg);
            sprBSLiability_Sheet1.Cells[65, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest);
            sprBSLiability_Sheet1.Cells[66, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend);
            sprBSLiability_Sheet1.Cells[67, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities);
            sprBSLiability_Sheet1.Cells[68, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits);
            sprBSLiability_Sheet1.Cells[69, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture);
            // Other payables list, tied by Tag to liability cell [70, 5]. After the loop, row 70
            // gets this list's total and row 71 the subgroup total.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS localOthPayablesIAS in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOthPayablesIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOthPayablesIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[70, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            sprBSLiability_Sheet1.Cells[70, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal);
            sprBSLiability_Sheet1.Cells[71, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab);
            // Row 72 takes TottalFinancialLiab from CurrentLiabilities itself, one level above
            // OthFinancialLiabilities.
            sprBSLiability_Sheet1.Cells[72, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab);
            // Revenue received in advance is the only scalar written before the two itemised lists
            // of other current liabilities.
            sprBSLiability_Sheet1.Cells[74, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance);
            // OtherCuurLiabilities has two separate itemised lists. OtherAdvance rows are tagged
            // from liability cell [75, 5], and its total comes from OthersAdvTotal rather than
            // OthersTotal.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS localOtherAdvanceIAS in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOtherAdvanceIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOtherAdvanceIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[75, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            sprBSLiability_Sheet1.Cells[75, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal);
            // The second list, Others, is tagged from cell [76, 5] and totalled by OthersTotal in
            // row 76. Only column 2 tells its detail rows apart from the OtherAdvance rows just
            // before them.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS localOthersIAS in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOthersIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOthersIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[76, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // Row 77 receives the total of other current liabilities as supplied.
            sprBSLiability_Sheet1.Cells[76, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal);
            sprBSLiability_Sheet1.Cells[77, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab);

            // Current provisions come from the Provosions object: employee benefits in row 79,
            // then itemised others tied to cell [80, 5].
            sprBSLiability_Sheet1.Cells[79, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft);
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS localOthersProvisionsIAS in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOthersProvisionsIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOthersProvisionsIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[80, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // Rows 80–81 take the provision totals after the detail rows. Row 82 holds current tax
            // liabilities, read directly from CurrentLiabilities.
            sprBSLiability_Sheet1.Cells[80, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal);
            sprBSLiability_Sheet1.Cells[81, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions);
            sprBSLiability_Sheet1.Cells[82, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities);

            // Rows 83 and 84 close the liability sheet. TotalEquityLiab is read from
            // CurrentLiabilities, not from a higher-level object.
            sprBSLiability_Sheet1.Cells[83, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab);
            sprBSLiability_Sheet1.Cells[84, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab);

            //#Asset

            sprBSAsset_Sheet1.Cells[2, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock);
            // The asset sheet is filled the same way, again in column ID. This write and the
            // GrossBlock write just above make up the property, plant and equipment rows 2–6.
            sprBSAsset_Sheet1.Cells[3, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation);
            sprBSAsset_Sheet1.Cells[4, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses);
            sprBSAsset_Sheet1.Cells[5, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock);
            sprBSAsset_Sheet1.Cells[6, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg);

            // Investment property, goodwill, other intangibles and biological assets follow as
            // separate blocks in rows 8–11, 13–15, 17–21 and 23–25. Each is read from
            // PropertyPlantEquip using a prefixed field name.
            sprBSAsset_Sheet1.Cells[8, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock);
            sprBSAsset_Sheet1.Cells[9, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation);
            sprBSAsset_Sheet1.Cells[10, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses);
            sprBSAsset_Sheet1.Cells[11, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock);

            sprBSAsset_Sheet1.Cells[13, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock);
            sprBSAsset_Sheet1.Cells[14, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses);
            sprBSAsset_Sheet1.Cells[15, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock);

            sprBSAsset_Sheet1.Cells[17, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock);
            sprBSAsset_Sheet1.Cells[18, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation);
            sprBSAsset_Sheet1.Cells[19, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses);
            sprBSAsset_Sheet1.Cells[20, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock);
            sprBSAsset_Sheet1.Cells[21, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt);

            sprBSAsset_Sheet1.Cells[23, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock);
            sprBSAsset_Sheet1.Cells[24, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses);
            sprBSAsset_Sheet1.Cells[25, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock);

            // Non-current financial assets are read through PropertyPlantEquip.FinancialAssets. If
            // FinancialAssets is null, the import stops here with the liability sheet already
            // filled.
            sprBSAsset_Sheet1.Cells[29, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities);
            sprBSAsset_Sheet1.Cells[30, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities);
            sprBSAsset_Sheet1.Cells[31, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total);
            sprBSAsset_Sheet1.Cells[32, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares);
            sprBSAsset_Sheet1.Cells[33, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust);
            sprBSAsset_Sheet1.Cells[34, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture);
            sprBSAsset_Sheet1.Cells[35, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds);
            sprBSAsset_Sheet1.Cells[36, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm);
            // Other non-current investments are itemised. Their detail rows link to asset cell
            // [37, 5] and continue the same cursor the liability lists used, so asset detail rows
            // come after every liability detail row.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS localOtherInvestmentIAS in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOtherInvestmentIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOtherInvestmentIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[37, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // Row 38 is the non-current investment total as supplied; it is not checked against
            // rows 29–37.
            sprBSAsset_Sheet1.Cells[37, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal);
            sprBSAsset_Sheet1.Cells[38, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst);
            // Non-current trade receivables fill rows 40–43; row 39 is not written.
            sprBSAsset_Sheet1.Cells[40, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods);
            sprBSAsset_Sheet1.Cells[41, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods);
            sprBSAsset_Sheet1.Cells[42, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful);
            sprBSAsset_Sheet1.Cells[43, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls);

            sprBSAsset_Sheet1.Cells[45, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts);
            sprBSAsset_Sheet1.Cells[46, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties);
            // Other loans under non-current loans, tied to asset cell [47, 5]. The element type is
            // the non-current OtherLoansIAS, which is a different type from the current-asset
            // loans list further down.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS localOtherLoansIAS in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOtherLoansIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOtherLoansIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[47, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // Rows 47–48 receive the others total and the overall loans total after the detail
            // rows.
            sprBSAsset_Sheet1.Cells[47, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal);
            sprBSAsset_Sheet1.Cells[48, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans);
            // Rows 50–52 split loans by purpose and by shareholders. These come from the same
            // Loans object but are not part of the list above.
            sprBSAsset_Sheet1.Cells[50, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose);
            sprBSAsset_Sheet1.Cells[51, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose);
            sprBSAsset_Sheet1.Cells[52, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders);

            // Other financial assets fill rows 54–57, and DefrdTaxAsst is read from
            // OtherFinacialAssets.
            sprBSAsset_Sheet1.Cells[54, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits);
            sprBSAsset_Sheet1.Cells[55, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits);
            sprBSAsset_Sheet1.Cells[56, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst);
            sprBSAsset_Sheet1.Cells[57, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst);

            // Other non-current assets begin with capital advances in rows 59–60.
            sprBSAsset_Sheet1.Cells[59, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc);
            sprBSAsset_Sheet1.Cells[60, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital);
            // Itemised other non-current assets, linked to asset cell [61, 5] and totalled by
            // OthersTotal in row 61.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS localOtherNonCurrAsstIAS in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOtherNonCurrAsstIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOtherNonCurrAsstIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[61, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            sprBSAsset_Sheet1.Cells[61, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal);
            sprBSAsset_Sheet1.Cells[62, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst);

            sprBSAsset_Sheet1.Cells[63, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr);
            sprBSAsset_Sheet1.Cells[64, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst);

            // Current assets start at row 67 with inventories. Each field is read from
            // CurrentAssets.Inventories, and the total goes in row 74.
            sprBSAsset_Sheet1.Cells[67, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials);
            sprBSAsset_Sheet1.Cells[68, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress);
            sprBSAsset_Sheet1.Cells[69, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods);
            sprBSAsset_Sheet1.Cells[70, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade);
            sprBSAsset_Sheet1.Cells[71, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares);
            sprBSAsset_Sheet1.Cells[72, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools);
            sprBSAsset_Sheet1.Cells[73, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others);
            sprBSAsset_Sheet1.Cells[74, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories);

            // Current investments mirror the non-current ones in rows 78–87 but come from
            // CurrentAssets.FinancialAssets.
            sprBSAsset_Sheet1.Cells[78, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities);
            sprBSAsset_Sheet1.Cells[79, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities);
            sprBSAsset_Sheet1.Cells[80, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total);
            sprBSAsset_Sheet1.Cells[81, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares);
            sprBSAsset_Sheet1.Cells[82, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust);
            sprBSAsset_Sheet1.Cells[83, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture);
            sprBSAsset_Sheet1.Cells[84, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds);
            sprBSAsset_Sheet1.Cells[85, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm);
            // On the current side OtherInvestment is a single value passed through Val into row
            // 86, so current investments produce no detail rows.
            sprBSAsset_Sheet1.Cells[86, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment);
            sprBSAsset_Sheet1.Cells[87, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst);

            sprBSAsset_Sheet1.Cells[89, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods);
            sprBSAsset_Sheet1.Cells[90, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods);
            sprBSAsset_Sheet1.Cells[91, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful);
            sprBSAsset_Sheet1.Cells[92, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls);

            // Cash and equivalents fill rows 94–99. The itemised list between them is tagged from
            // asset cell [97, 5].
            sprBSAsset_Sheet1.Cells[94, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks);
            sprBSAsset_Sheet1.Cells[95, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand);
            sprBSAsset_Sheet1.Cells[96, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand);
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS localOtherCashDtlsIAS in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOtherCashDtlsIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOtherCashDtlsIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[97, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // From here to row 108 the fields are assigned without Val. Each cell therefore
            // receives the field's own value and type instead of a Double, and a null field leaves
            // the cell's Value null rather than 0.
            sprBSAsset_Sheet1.Cells[97, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal;
            sprBSAsset_Sheet1.Cells[98, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents;
            sprBSAsset_Sheet1.Cells[99, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther;

            sprBSAsset_Sheet1.Cells[101, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts;
            sprBSAsset_Sheet1.Cells[102, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties;
            // Current-asset other loans link their detail rows to asset cell [103, 5] and share
            // the running cursor with every earlier list.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS localOtherLoansIAS1 in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOtherLoansIAS1.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOtherLoansIAS1.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[103, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // Rows 103–104 take the loan totals directly, after the current-asset loan detail
            // rows.
            sprBSAsset_Sheet1.Cells[103, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal;
            sprBSAsset_Sheet1.Cells[104, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans;

            // Purpose and shareholder loan splits for current assets, rows 106–108, again assigned
            // directly.
            sprBSAsset_Sheet1.Cells[106, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose;
            sprBSAsset_Sheet1.Cells[107, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose;
            sprBSAsset_Sheet1.Cells[108, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders;

            // Val is used again from row 109 for the remaining financial-asset fields.
            sprBSAsset_Sheet1.Cells[109, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst);
            sprBSAsset_Sheet1.Cells[110, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst);
            sprBSAsset_Sheet1.Cells[111, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst);

            sprBSAsset_Sheet1.Cells[113, ID].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital);
            // Last itemised list: other current assets, tagged from asset cell [114, 5]. RowNo is
            // not used after this loop, so these rows are the last this method adds to the detail
            // sheet.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS localOthersCurrentAsstsIAS in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts)
                {
                    if (RowNo >= sprIASDetails_Sheet1.RowCount - 1)
                    {
                        sprIASDetails_Sheet1.RowCount += 1;
                    }
                    sprIASDetails_Sheet1.Cells[RowNo, 0].Text = localOthersCurrentAsstsIAS.OthersDesc;
                    sprIASDetails_Sheet1.Cells[RowNo, 1].Text = Conversions.ToString(Conversion.Val(localOthersCurrentAsstsIAS.OthersAmount));
                    sprIASDetails_Sheet1.Cells[RowNo, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[114, 5].Tag);
                    sprIASDetails_Sheet1.Cells[RowNo, 3].Text = "IASBS";
                    RowNo++;
                }
            }
            // Rows 114–116 are again assigned without Val, ending the asset sheet at
            // TotalCurrAsst.
            sprBSAsset_Sheet1.Cells[114, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal;
            sprBSAsset_Sheet1.Cells[115, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst;
            sprBSAsset_Sheet1.Cells[116, ID].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst;

            // Runs the asset sheet's change handler once, after every cell is filled, so whatever
            // it reads sees the imported values. It is called with null sender and event
            // arguments, so it cannot rely on either.
            sprBSAsset_Change(null, null);
            // The liability handler runs second, once the asset handler has returned, again with
            // null arguments.
            sprBSLiability_Change(null, null);

            #endregion
        }
    }
}
