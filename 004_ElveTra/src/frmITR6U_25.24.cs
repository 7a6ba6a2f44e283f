/*
 * Fills the Ind AS balance-sheet grids of the form from an ITR6 JSON object that has already been
 * parsed. Single amounts are written into column 6 of either the liability sheet or the asset
 * sheet, each at a fixed row position. Each itemized list of "other" entries goes to a separate
 * details sheet instead, one row per entry, and each row is tagged with the summary row it belongs
 * to. All the lists share one running row counter, so detail rows land in the order the sections
 * are read here. The change handlers of both balance-sheet grids are called once at the very end,
 * after the last cell has been written.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads only from ITR6.PARTA_BSIndAS and does not reassign the reference parameter. The
        /// itemized lists are the only values checked with IsNothing before use. If any
        /// intermediate object on one of the long property paths is null, the member access throws
        /// a NullReferenceException partway through, and the cells already written stay filled. A
        /// caller therefore has to supply a fully built balance-sheet section.
        /// </summary>
        private void ImportPARTA_IndBS(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // colnum is the one target column for every imported amount on both balance-sheet
            // sheets. Column 5 of the same rows is only read, for its Tag, when detail rows are
            // built. Changing colnum moves all imported values together, but the tag lookups stay
            // hard-coded at column 5.
            int colnum = 6;
            // gridrow starts at the details sheet's NonEmptyRowCount rather than at zero, so the
            // sheet is not cleared before the import. Each of the fourteen itemized loops below
            // advances this same counter. As a result, their rows follow one another without gaps,
            // in the order the sections appear in this method.
            int gridrow = sprIASDetails_Sheet1.NonEmptyRowCount;

            // Issued Capital
            sprBSLiability_Sheet1.Cells[2, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised);
            // Conversion.Val parses the leading numeric part of its argument and returns a double,
            // so text with no leading number gives 0 and anything after the number is dropped. For
            // example, "2500abc" becomes 2500, and "1,500" becomes 1 because the comma stops the
            // parse.
            sprBSLiability_Sheet1.Cells[3, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp);
            sprBSLiability_Sheet1.Cells[4, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid);
            sprBSLiability_Sheet1.Cells[5, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital);

            // Rows 6 and 7 are skipped, and there are other gaps in the row numbers further down.
            // Every row index is a fixed position in the sheet layout, so a change to that layout
            // needs matching changes to these indexes.
            sprBSLiability_Sheet1.Cells[8, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr);
            sprBSLiability_Sheet1.Cells[9, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr);
            sprBSLiability_Sheet1.Cells[10, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount);


            // Information.IsNothing skips the list when the JSON leaves it null, and then no
            // detail rows are added. The OthersTotal cell below is written either way, and its
            // value comes straight from the JSON rather than being summed from the entries.
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls) == false)
            {
                foreach (OtherResrvDtlsJson OtherResrv in ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls)
                {
                    // Grows the details sheet one row at a time so that a spare row always stays
                    // after the one being written. Example: with RowCount 10 and gridrow 9, the
                    // test 9 >= 9 holds, so RowCount becomes 11, row 9 is written and row 10 stays
                    // empty. With gridrow 5, the sheet is left at 10 rows.
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    // Column 0 receives the description text unchanged.
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherResrv.OthersDesc;
                    // The amount goes through Val and back to text, so "1500.50" is stored as
                    // "1500.5", and an empty or non-numeric amount is stored as "0".
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherResrv.OthersAmount));
                    // Column 2 takes the Tag of column 5 on the summary row this list belongs to,
                    // here row 11, whose column 6 receives OthersTotal just after the loop. This
                    // tag is what links each detail row back to its balance-sheet line.
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[11, 5].Tag);
                    // Every detail row added by this method carries the same marker "IASBS" in
                    // column 3, whatever section it came from. Only the tag in column 2 tells the
                    // sections apart.
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    // The shared counter moves on only after all four columns are written, so the
                    // next entry, even one from a later section, continues on the following row.
                    gridrow = gridrow + 1;
                }
            }
            // The loop above reads only the Tag in column 5, not this column-6 value, so writing
            // the total after the loop has no effect on the detail rows.
            sprBSLiability_Sheet1.Cells[11, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal);
            sprBSLiability_Sheet1.Cells[12, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv);
            // Like every total in this method, these figures are copied from the JSON rather than
            // added up from the rows above them. A file whose totals disagree with its parts is
            // shown exactly as it is.
            sprBSLiability_Sheet1.Cells[13, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs);
            sprBSLiability_Sheet1.Cells[14, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar);
            sprBSLiability_Sheet1.Cells[15, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity);

            // Non Current Liabilities

            //Foreign Currency Convertible Bonds
            sprBSLiability_Sheet1.Cells[21, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency);
            // Row 21 just above takes the foreign-currency bonds, this row the rupee bonds, and
            // row 23 the JSON total for the two.
            sprBSLiability_Sheet1.Cells[22, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee);
            sprBSLiability_Sheet1.Cells[23, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total);

            // Term Loans
            sprBSLiability_Sheet1.Cells[25, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency);
            // Row 26 is left untouched. Rows 27 and 28 take bank and other rupee term loans, row
            // 29 their JSON sub-total, and row 30 the overall term-loan total.
            sprBSLiability_Sheet1.Cells[27, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks);
            sprBSLiability_Sheet1.Cells[28, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers);
            sprBSLiability_Sheet1.Cells[29, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total);
            sprBSLiability_Sheet1.Cells[30, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans);


            // Rows 31 to 37 take the remaining long-term borrowing fields in order, ending with
            // TotalLTBorrowings in row 37.
            sprBSLiability_Sheet1.Cells[31, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities);
            sprBSLiability_Sheet1.Cells[32, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits);
            sprBSLiability_Sheet1.Cells[33, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties);
            sprBSLiability_Sheet1.Cells[34, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties);
            sprBSLiability_Sheet1.Cells[35, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp);
            sprBSLiability_Sheet1.Cells[36, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans);
            sprBSLiability_Sheet1.Cells[37, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings);

            // Trade payables and other financial liabilities of the non-current section take rows
            // 38 and 39, directly after the long-term borrowings total.
            sprBSLiability_Sheet1.Cells[38, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables);
            sprBSLiability_Sheet1.Cells[39, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab);

            // Among the non-current provisions, employee benefits go straight to row 41. The
            // itemized other provisions below are listed on the details sheet against the Tag of
            // row 42.
            sprBSLiability_Sheet1.Cells[41, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits);

            if (Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions) == false)
            {
                // This loop and the reserves loop earlier follow the same four-column pattern and
                // grow the sheet the same way. Only the list being read and the tag row differ.
                foreach (OthersProvisionsJson OthProv in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OthProv.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OthProv.OthersAmount));
                    // The tag comes from row 42 of the liability sheet, the row whose column 6
                    // receives this list's OthersTotal just after the loop.
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[42, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            // Row 42 holds the JSON OthersTotal for the entries just listed and row 43 the
            // provisions total. Neither value is compared with the detail rows.
            sprBSLiability_Sheet1.Cells[42, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal);
            sprBSLiability_Sheet1.Cells[43, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions);
            sprBSLiability_Sheet1.Cells[44, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites);

            //Other Non Current Liabilities
            sprBSLiability_Sheet1.Cells[46, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances);
            // Advances has already gone to row 46 above. This itemized list is tagged with row 47.
            // Rows 47 to 49 then take the JSON totals for the list, for the section and for all
            // non-current liabilities.
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab) == false)
            {
                foreach (OthersNonCurrLiabIAS OtherNonCurr in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherNonCurr.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherNonCurr.OthersAmount));
                    // Row 47's Tag in column 5 links these entries to the other non-current
                    // liabilities line.
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[47, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSLiability_Sheet1.Cells[47, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal);
            sprBSLiability_Sheet1.Cells[48, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab);
            sprBSLiability_Sheet1.Cells[49, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab);

            //Current Liabilities
            // Financial Liabilities
            // Borrowings
            // Loans Repayable on Demand
            sprBSLiability_Sheet1.Cells[54, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks);
            // Loans repayable on demand fill rows 54 to 56: bank loans, loans from other parties
            // and their JSON total. Rows 50 to 53 are not written by this import.
            sprBSLiability_Sheet1.Cells[55, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties);
            sprBSLiability_Sheet1.Cells[56, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand);

            sprBSLiability_Sheet1.Cells[57, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties);
            sprBSLiability_Sheet1.Cells[58, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits);
            // Other current borrowings are listed against the Tag of row 59. The overall
            // borrowings total follows in row 60, after the list's own total.
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans) == false)
            {
                foreach (BrwngOtherLoansIAS BrwngOtherLoan in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = BrwngOtherLoan.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(BrwngOtherLoan.OthersAmount));
                    // A new itemized list added to this method needs its own tag row and this same
                    // four-column layout, so that its rows line up with the others on the details
                    // sheet.
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[59, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSLiability_Sheet1.Cells[59, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal);
            sprBSLiability_Sheet1.Cells[60, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings);

            // Current trade payables sit in row 61, between the borrowings total and the other
            // financial liabilities block.
            sprBSLiability_Sheet1.Cells[61, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables);

            //Other Financial Liabilities

            sprBSLiability_Sheet1.Cells[63, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt);
            // The other current financial liabilities run from row 63 to row 69 in the order of
            // the JSON properties. The itemized other payables follow, tagged with row 70.
            sprBSLiability_Sheet1.Cells[64, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg);
            sprBSLiability_Sheet1.Cells[65, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest);
            sprBSLiability_Sheet1.Cells[66, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend);
            sprBSLiability_Sheet1.Cells[67, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities);
            sprBSLiability_Sheet1.Cells[68, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits);
            sprBSLiability_Sheet1.Cells[69, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture);
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables) == false)
            {
                foreach (OthPayablesIAS OtherPay in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherPay.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherPay.OthersAmount));
                    // The tag comes from row 70, whose column 6 receives the OthersTotal of these
                    // payables after the loop.
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[70, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSLiability_Sheet1.Cells[70, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal);
            sprBSLiability_Sheet1.Cells[71, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab);
            // Row 72 takes the JSON total of current financial liabilities after the sub-section
            // totals above it.
            sprBSLiability_Sheet1.Cells[72, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab);
            // Other Current Liabilities
            sprBSLiability_Sheet1.Cells[74, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance);
            // Two separate itemized lists belong to this section. OtherAdvance entries are tagged
            // with row 75 and Others entries with row 76, and each list is followed by its own
            // JSON total.
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance) == false)
            {
                foreach (OtherAdvanceIAS OtherAdvance in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherAdvance.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherAdvance.OthersAmount));
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[75, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSLiability_Sheet1.Cells[75, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal);
            // This list is handled independently of the previous one. If OtherAdvance was null and
            // Others is not, these rows still start at the current gridrow, so the details sheet
            // has no gap.
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others) == false)
            {
                foreach (OthersIAS Others in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = Others.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(Others.OthersAmount));
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[76, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSLiability_Sheet1.Cells[76, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal);
            sprBSLiability_Sheet1.Cells[77, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab);
            // Provisions
            sprBSLiability_Sheet1.Cells[79, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft);
            // Current provisions follow the same layout as the non-current ones: employee benefits
            // in row 79, the itemized list tagged with row 80, then totals in rows 80 and 81.
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions) == false)
            {
                foreach (OthersProvisionsIAS Prov in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = Prov.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(Prov.OthersAmount));
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[80, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSLiability_Sheet1.Cells[80, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal);
            sprBSLiability_Sheet1.Cells[81, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions);
            // Current tax liabilities go to row 82, outside the provisions block.
            sprBSLiability_Sheet1.Cells[82, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities);

            // Rows 83 and 84 close the liability sheet with the current-liabilities total and the
            // combined equity-and-liabilities total, both taken from the JSON.
            sprBSLiability_Sheet1.Cells[83, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab);
            sprBSLiability_Sheet1.Cells[84, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab);

            //Non Current Assets
            //Property Plant Equipment
            sprBSAsset_Sheet1.Cells[2, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock);
            // Assets go to sprBSAsset_Sheet1 in the same column 6. In each block the gross,
            // depreciation or amortisation, impairment and net values are copied as given; the net
            // block is not derived from the others.
            sprBSAsset_Sheet1.Cells[3, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation);
            sprBSAsset_Sheet1.Cells[4, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses);
            sprBSAsset_Sheet1.Cells[5, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock);
            sprBSAsset_Sheet1.Cells[6, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg);

            // Investment property, goodwill, other intangibles and biological assets follow in
            // blocks separated by one untouched row each: rows 8 to 11, 13 to 15, 17 to 21 and 23
            // to 25.
            sprBSAsset_Sheet1.Cells[8, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock);
            sprBSAsset_Sheet1.Cells[9, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation);
            sprBSAsset_Sheet1.Cells[10, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses);
            sprBSAsset_Sheet1.Cells[11, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock);

            sprBSAsset_Sheet1.Cells[13, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock);
            sprBSAsset_Sheet1.Cells[14, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses);
            sprBSAsset_Sheet1.Cells[15, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock);

            sprBSAsset_Sheet1.Cells[17, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock);
            sprBSAsset_Sheet1.Cells[18, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation);
            sprBSAsset_Sheet1.Cells[19, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses);
            sprBSAsset_Sheet1.Cells[20, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock);
            sprBSAsset_Sheet1.Cells[21, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt);

            sprBSAsset_Sheet1.Cells[23, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock);
            sprBSAsset_Sheet1.Cells[24, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses);
            sprBSAsset_Sheet1.Cells[25, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock);

            // Non Current Finanacail Assets
            // Non Current Investment
            sprBSAsset_Sheet1.Cells[29, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities);
            // Non-current investments are read from the FinancialAssets node nested under
            // PropertyPlantEquip and fill rows 29 to 36. The itemized other investments are tagged
            // with row 37.
            sprBSAsset_Sheet1.Cells[30, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities);
            sprBSAsset_Sheet1.Cells[31, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total);
            sprBSAsset_Sheet1.Cells[32, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares);
            sprBSAsset_Sheet1.Cells[33, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust);
            sprBSAsset_Sheet1.Cells[34, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture);
            sprBSAsset_Sheet1.Cells[35, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds);
            sprBSAsset_Sheet1.Cells[36, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm);
            // From here on, detail rows take their Tag from the asset sheet instead of the
            // liability sheet. They are still appended to the same details sheet, using the same
            // gridrow.
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment) == false)
            {
                foreach (OtherInvestmentIAS OtherInvestment in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherInvestment.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherInvestment.OthersAmount));
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[37, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSAsset_Sheet1.Cells[37, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal);
            sprBSAsset_Sheet1.Cells[38, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst);

            // Trade Receivables
            sprBSAsset_Sheet1.Cells[40, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods);
            // Non-current trade receivables take rows 40 to 43: secured, unsecured, doubtful and
            // the JSON total.
            sprBSAsset_Sheet1.Cells[41, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods);
            sprBSAsset_Sheet1.Cells[42, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful);
            sprBSAsset_Sheet1.Cells[43, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls);
            // Loans
            sprBSAsset_Sheet1.Cells[45, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts);
            // Non-current loans use row 45 for security deposits and row 46 for related-party
            // loans. The itemized other loans are tagged with row 47, and OthersTotal and
            // TotalLoans follow in rows 47 and 48.
            sprBSAsset_Sheet1.Cells[46, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties);
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans) == false)
            {
                // The loop variable's type is written out in full because the current-assets loans
                // further down use another type with the same short name, OtherLoansIAS. The
                // static usings at the top import neither LoansIAS parent.
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS OtherLoan in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherLoan.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherLoan.OthersAmount));
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[47, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSAsset_Sheet1.Cells[47, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal);
            sprBSAsset_Sheet1.Cells[48, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans);

            // Rows 50 to 52 take three further loan fields after the loans total, leaving row 49
            // untouched.
            sprBSAsset_Sheet1.Cells[50, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose);
            sprBSAsset_Sheet1.Cells[51, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose);
            sprBSAsset_Sheet1.Cells[52, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders);
            // Other Financial Assets

            sprBSAsset_Sheet1.Cells[54, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits);
            // Other non-current financial assets take rows 54 to 57, with the deferred tax asset
            // placed directly after their JSON total.
            sprBSAsset_Sheet1.Cells[55, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits);
            sprBSAsset_Sheet1.Cells[56, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst);
            sprBSAsset_Sheet1.Cells[57, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst);

            // Other NonCurrent Assets
            sprBSAsset_Sheet1.Cells[59, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc);
            // Capital advances and other advances fill rows 59 and 60. The itemized other
            // non-current assets are tagged with row 61, and their totals follow in rows 61
            // onward.
            sprBSAsset_Sheet1.Cells[60, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital);
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst) == false)
            {
                foreach (OtherNonCurrAsstIAS OtherNonCurrAsst in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherNonCurrAsst.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherNonCurrAsst.OthersAmount));
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[61, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSAsset_Sheet1.Cells[61, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal);
            sprBSAsset_Sheet1.Cells[62, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst);
            sprBSAsset_Sheet1.Cells[63, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr);

            sprBSAsset_Sheet1.Cells[64, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst);


            //Current Assets
            //Inventories

            sprBSAsset_Sheet1.Cells[67, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials);
            // Inventories fill rows 67 to 74, one field per row, ending with the JSON
            // TotalInventories.
            sprBSAsset_Sheet1.Cells[68, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress);
            sprBSAsset_Sheet1.Cells[69, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods);
            sprBSAsset_Sheet1.Cells[70, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade);
            sprBSAsset_Sheet1.Cells[71, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares);
            sprBSAsset_Sheet1.Cells[72, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools);
            sprBSAsset_Sheet1.Cells[73, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others);
            sprBSAsset_Sheet1.Cells[74, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories);

            // Current Financial Assets
            // Current Investment 
            sprBSAsset_Sheet1.Cells[78, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities);
            // Current investments repeat the non-current layout 49 rows further down: listed
            // equities move from row 29 to row 78, and the investments total from row 38 to row
            // 87.
            sprBSAsset_Sheet1.Cells[79, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities);
            sprBSAsset_Sheet1.Cells[80, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total);

            sprBSAsset_Sheet1.Cells[81, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares);
            sprBSAsset_Sheet1.Cells[82, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust);
            sprBSAsset_Sheet1.Cells[83, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture);
            sprBSAsset_Sheet1.Cells[84, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds);
            sprBSAsset_Sheet1.Cells[85, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm);
            // Here OtherInvestment is read as a single value through Val. Unlike its non-current
            // counterpart it is not iterated, so this section adds no detail rows.
            sprBSAsset_Sheet1.Cells[86, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment);
            sprBSAsset_Sheet1.Cells[87, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst);
            // Trade Receivables
            sprBSAsset_Sheet1.Cells[89, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods);
            // Current trade receivables also sit 49 rows below their non-current counterparts, in
            // rows 89 to 92.
            sprBSAsset_Sheet1.Cells[90, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods);
            sprBSAsset_Sheet1.Cells[91, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful);
            sprBSAsset_Sheet1.Cells[92, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls);
            // Cash and Cash Equivalents
            sprBSAsset_Sheet1.Cells[94, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks);
            // Cash and cash equivalents fill rows 94 to 96. The itemized other cash details that
            // follow are tagged with row 97.
            sprBSAsset_Sheet1.Cells[95, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand);
            sprBSAsset_Sheet1.Cells[96, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand);

            if (Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls) == false)
            {
                foreach (OtherCashDtlsIAS OtherCash in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherCash.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherCash.OthersAmount));
                    // Row 97 of the asset sheet supplies the tag, and its column 6 receives
                    // OthersTotal right after the loop.
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[97, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }

            // From this cell through row 108, values are assigned directly from the JSON object
            // without Conversion.Val, so each cell receives the property's own value and type
            // rather than a parsed double. Rows 109 to 111 go back to Val.
            sprBSAsset_Sheet1.Cells[97, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal;
            sprBSAsset_Sheet1.Cells[98, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents;

            // Bank Balance other than Cash and Cash equivalents
            sprBSAsset_Sheet1.Cells[99, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther;

           
            // Current Loans
            sprBSAsset_Sheet1.Cells[101, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts;
            // Current loans take rows 101 and 102, then the itemized other loans tagged with row
            // 103, then the two totals in rows 103 and 104.
            sprBSAsset_Sheet1.Cells[102, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties;
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans) == false)
            {
                // The full name picks the OtherLoansIAS type nested under the current-assets
                // loans. The non-current loop above uses the one nested under PropertyPlantEquip.
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS OtherLoan in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherLoan.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherLoan.OthersAmount));
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[103, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            sprBSAsset_Sheet1.Cells[103, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal;
            sprBSAsset_Sheet1.Cells[104, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans;

            // Rows 106 to 108 take three further loan fields after the current loans total,
            // leaving row 105 untouched.
            sprBSAsset_Sheet1.Cells[106, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose;
            sprBSAsset_Sheet1.Cells[107, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose;
            sprBSAsset_Sheet1.Cells[108, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders;
            // Other financial Assets
            sprBSAsset_Sheet1.Cells[109, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst);
            // Rows 109 to 111 take other financial assets, total financial assets and the current
            // tax asset, each passed through Val again.
            sprBSAsset_Sheet1.Cells[110, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst);
            //Current Tax Asset
            sprBSAsset_Sheet1.Cells[111, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst);
            //Other Current Assets
            sprBSAsset_Sheet1.Cells[113, colnum].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital);
            // Other current assets put one advance field in row 113 and tag the itemized list with
            // row 114. The list's total and the section totals follow without Val.
            if (Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts) == false)
            {
                foreach (OthersCurrentAsstsIAS OtherCurrent in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts)
                {
                    if (gridrow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[gridrow, 0].Text = OtherCurrent.OthersDesc;
                    sprIASDetails_Sheet1.Cells[gridrow, 1].Text = Conversions.ToString(Conversion.Val(OtherCurrent.OthersAmount));
                    sprIASDetails_Sheet1.Cells[gridrow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[114, 5].Tag);
                    sprIASDetails_Sheet1.Cells[gridrow, 3].Text = "IASBS";
                    gridrow = gridrow + 1;
                }
            }
            // Rows 114 to 116 are assigned directly from the JSON without Val. Row 116,
            // TotalCurrAsst, is the last balance-sheet cell written by this method.
            sprBSAsset_Sheet1.Cells[114, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal;
            sprBSAsset_Sheet1.Cells[115, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst;

            sprBSAsset_Sheet1.Cells[116, colnum].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst;

            // Both change handlers run only after every imported value is in place, the asset
            // sheet's first. They are passed null for both sender and event arguments, so they
            // must not depend on either when called from here.
            sprBSAsset_Change(null, null);
            sprBSLiability_Change(null, null);
        }
    }
}
