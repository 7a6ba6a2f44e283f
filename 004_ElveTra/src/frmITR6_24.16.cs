/*
 * Reads the PARTA_BSIndAS part of an ITR6 model and writes its figures into column 6 of two
 * FarPoint sheets at fixed row indexes: sprBSLiability_Sheet1 for equity and liabilities, and
 * sprBSAsset_Sheet1 for assets. Most amounts pass through Conversion.Val first, so those cells
 * receive Double values. Where the model carries a list of itemised entries, each entry becomes
 * its own row on sprIASDetails_Sheet1. That row holds the description, the amount, the Tag of the
 * summary row the entry belongs to, and the marker "IASBS". The list's total then goes into that
 * summary row. One row counter runs through the whole method, so detail rows from every section
 * land one after another, and the asset and liability Change handlers are called only once every
 * cell is filled.
 */
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using System.Collections.Generic;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR6_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only reads from ITR6 and never assigns it, so the ref has no effect on the caller here.
        /// Every nested object on each path down from PARTA_BSIndAS is dereferenced without a
        /// check. Only the itemised lists are tested for null before use.
        /// </summary>
        private void ImportPARTA_IndBS(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Column 6 receives every imported amount on both balance-sheet sheets. Column 5 on
            // the same rows is read only for its Tag, which labels detail rows.
            int iCol = 6;
            // Detail rows are appended after the rows that already hold data, and nothing here
            // clears them. Running the import twice on the same form therefore adds a second set
            // of detail rows below the first.
            int iRow = sprIASDetails_Sheet1.NonEmptyRowCount;

            // List of Equitry And Liabilities

            sprBSLiability_Sheet1.Cells[2, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised);
            // Conversion.Val takes the leading numeric part of the value's text and returns a
            // Double. For example, "2500" gives 2500, "12.5 lakh" gives 12.5, and text that starts
            // with no digits gives 0.
            sprBSLiability_Sheet1.Cells[3, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp);
            sprBSLiability_Sheet1.Cells[4, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid);
            sprBSLiability_Sheet1.Cells[5, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital);
            // Rows 6 and 7 are skipped on this sheet, and so are the other row gaps further down
            // such as 16 to 20, 24 and 26. Whatever those cells already held stays unchanged.
            sprBSLiability_Sheet1.Cells[8, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr);
            sprBSLiability_Sheet1.Cells[9, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr);
            sprBSLiability_Sheet1.Cells[10, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount);
            // Information.IsNothing guards the loop, so a missing list adds no detail rows and the
            // code goes straight on to the total. An empty list passes the guard and also adds
            // nothing.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls))
            {
                // Each entry is read only through OthersDesc and OthersAmount. This is the same
                // shape that every other itemised list in this method uses.
                foreach (var item in ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls)
                {
                    // This keeps one spare empty row below the row about to be written. For
                    // example, with RowCount 10 and iRow 9, the test 9 >= 9 grows the sheet to 11
                    // before writing row 9. The next entry at iRow 10 then grows it to 12. With
                    // iRow 5 and RowCount 10, nothing changes.
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    // Column 0 takes the description text as it stands, without any conversion or
                    // trimming.
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    // The amount goes through Val and back to a string, so the details sheet
                    // stores it as text. For example, an OthersAmount of "1,500" becomes "1",
                    // because Val stops at the comma.
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // The Tag on column 5 of row 11 links this detail row to the "others" summary
                    // row, which receives OthersTotal just after the loop. Changing the sheet
                    // layout means the row index here and the row written below must move
                    // together.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[11, 5].Tag);
                    // The fixed marker "IASBS" goes in column 3 of every detail row this method
                    // writes, whichever sheet or section the entry came from.
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    // iRow is never reset between sections. Rows for later lists follow directly
                    // after the rows for earlier ones.
                    iRow += 1;
                }
            }
            // The total comes from the model's own OthersTotal field and is not summed from the
            // entries written above. The two can therefore differ if the source data disagrees.
            sprBSLiability_Sheet1.Cells[11, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal);
            sprBSLiability_Sheet1.Cells[12, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv);
            sprBSLiability_Sheet1.Cells[13, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs);
            sprBSLiability_Sheet1.Cells[14, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar);
            sprBSLiability_Sheet1.Cells[15, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity);
            // Non-current financial liabilities start here at row 21. Rows 16 to 20 between equity
            // and this block are left untouched.
            sprBSLiability_Sheet1.Cells[21, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency);
            sprBSLiability_Sheet1.Cells[22, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee);
            sprBSLiability_Sheet1.Cells[23, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total);
            // Row 24 sits between the bond total and this row, and row 26 between this row and the
            // rupee loans. Neither is written.
            sprBSLiability_Sheet1.Cells[25, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency);
            sprBSLiability_Sheet1.Cells[27, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks);
            sprBSLiability_Sheet1.Cells[28, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers);
            sprBSLiability_Sheet1.Cells[29, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total);
            sprBSLiability_Sheet1.Cells[30, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans);
            sprBSLiability_Sheet1.Cells[31, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities);
            sprBSLiability_Sheet1.Cells[32, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits);
            sprBSLiability_Sheet1.Cells[33, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties);
            sprBSLiability_Sheet1.Cells[34, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties);
            sprBSLiability_Sheet1.Cells[35, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp);
            sprBSLiability_Sheet1.Cells[36, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans);
            // This value is placed as given from the model and is not computed from rows 32 to 36
            // above.
            sprBSLiability_Sheet1.Cells[37, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings);
            sprBSLiability_Sheet1.Cells[38, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables);
            sprBSLiability_Sheet1.Cells[39, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab);
            // Non-current provisions begin at row 41. Row 40 before it is not written.
            sprBSLiability_Sheet1.Cells[41, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits);
            // These itemised non-current provisions are labelled with the Tag from row 42, where
            // their total is written after the loop.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 42 column 5 carries the Tag that ties these detail rows to the
                    // provisions "others" total.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[42, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // This fills the same row 42 whose Tag labelled the detail rows just written.
            sprBSLiability_Sheet1.Cells[42, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal);
            sprBSLiability_Sheet1.Cells[43, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions);
            // This property comes from the NonCurrLiabilities node, not from its Provisions child.
            sprBSLiability_Sheet1.Cells[44, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites);
            // Row 45 is skipped. The other non-current liabilities group starts at row 46 with
            // advances.
            sprBSLiability_Sheet1.Cells[46, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances);
            // Detail rows for other non-current liabilities use the Tag from row 47, where
            // OthersTotal lands.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Same linking pattern as before, with row 47 column 5 as the source of the
                    // Tag.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[47, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // This is written after its detail rows, like every other "others" total in this
            // method.
            sprBSLiability_Sheet1.Cells[47, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal);
            sprBSLiability_Sheet1.Cells[48, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab);
            // This is the last non-current liability row. Rows 50 to 53 are not written before
            // current liabilities begin at 54.
            sprBSLiability_Sheet1.Cells[49, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab);
            // Current liabilities are read from the CurrentLiabilities branch, which is a separate
            // object from NonCurrLiabilities. A null there stops the import at this line with the
            // earlier rows already filled.
            sprBSLiability_Sheet1.Cells[54, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks);
            sprBSLiability_Sheet1.Cells[55, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties);
            sprBSLiability_Sheet1.Cells[56, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand);
            sprBSLiability_Sheet1.Cells[57, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties);
            sprBSLiability_Sheet1.Cells[58, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits);
            // Itemised other borrowings are listed under the Tag of row 59, the row that takes
            // this group's OthersTotal.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 59 supplies the label linking these borrowing entries to their summary
                    // row.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[59, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // This is the borrowings "others" total, written from the model after its entries.
            sprBSLiability_Sheet1.Cells[59, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal);
            sprBSLiability_Sheet1.Cells[60, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings);
            sprBSLiability_Sheet1.Cells[61, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables);
            // Row 62 is skipped, and the other financial liabilities run from row 63 to row 71.
            sprBSLiability_Sheet1.Cells[63, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt);
            sprBSLiability_Sheet1.Cells[64, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg);
            sprBSLiability_Sheet1.Cells[65, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest);
            sprBSLiability_Sheet1.Cells[66, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend);
            sprBSLiability_Sheet1.Cells[67, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities);
            sprBSLiability_Sheet1.Cells[68, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits);
            sprBSLiability_Sheet1.Cells[69, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture);
            // Each itemised other payable becomes a detail row tagged from row 70.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 70 column 5 provides the Tag shared by every other-payable detail row.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[70, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // Row 70 receives this group's total from the model.
            sprBSLiability_Sheet1.Cells[70, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal);
            sprBSLiability_Sheet1.Cells[71, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab);
            sprBSLiability_Sheet1.Cells[72, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab);
            // Row 73 is skipped. Other current liabilities start at row 74.
            sprBSLiability_Sheet1.Cells[74, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance);
            // This group has two itemised lists, OtherAdvance and Others, and each is tagged with
            // its own summary row: 75 and 76 respectively.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Advance entries take the Tag from row 75, not the Tag of row 76 used by the
                    // next list.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[75, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // The advances total goes in row 75 before the second list is processed, so the two
            // totals stay on separate rows.
            sprBSLiability_Sheet1.Cells[75, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal);
            // The second list in this group is handled exactly like the first, but it is linked to
            // row 76.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 76 column 5 labels these entries and separates them from the advance
                    // entries above.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[76, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // This second total, for the Others list, lands in row 76.
            sprBSLiability_Sheet1.Cells[76, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal);
            sprBSLiability_Sheet1.Cells[77, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab);
            // Row 78 is skipped, and current provisions start at row 79.
            sprBSLiability_Sheet1.Cells[79, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft);
            // Itemised current provisions become detail rows tagged from row 80.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 80 supplies the Tag for current-provision detail rows.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSLiability_Sheet1.Cells[80, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // The current-provisions "others" total goes in row 80.
            sprBSLiability_Sheet1.Cells[80, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal);
            sprBSLiability_Sheet1.Cells[81, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions);
            // This tax liability value comes straight from CurrentLiabilities, outside the
            // provisions group.
            sprBSLiability_Sheet1.Cells[82, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities);
            // The model supplies the total directly. It is not summed from the cells written
            // above.
            sprBSLiability_Sheet1.Cells[83, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab);
            // This is the last liability cell, at row 84. The model reads this value from the
            // CurrentLiabilities node.
            sprBSLiability_Sheet1.Cells[84, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab);
            // List of Assets
            sprBSAsset_Sheet1.Cells[2, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock);
            // The asset sheet uses the same column 6 as the liability sheet and its own fixed row
            // indexes, starting at row 2.
            sprBSAsset_Sheet1.Cells[3, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation);
            sprBSAsset_Sheet1.Cells[4, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses);
            // Row 5 takes the net value supplied by the model. Nothing here derives it from rows 2
            // to 4.
            sprBSAsset_Sheet1.Cells[5, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock);
            sprBSAsset_Sheet1.Cells[6, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg);
            // Rows 8 to 11 hold the InvstProp figures. Row 7 is not written.
            sprBSAsset_Sheet1.Cells[8, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock);
            sprBSAsset_Sheet1.Cells[9, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation);
            sprBSAsset_Sheet1.Cells[10, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses);
            sprBSAsset_Sheet1.Cells[11, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock);
            // Rows 13 to 15 take the GoodWl figures. Row 12 is skipped.
            sprBSAsset_Sheet1.Cells[13, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock);
            sprBSAsset_Sheet1.Cells[14, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses);
            sprBSAsset_Sheet1.Cells[15, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock);
            sprBSAsset_Sheet1.Cells[17, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock);
            sprBSAsset_Sheet1.Cells[18, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation);
            sprBSAsset_Sheet1.Cells[19, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses);
            sprBSAsset_Sheet1.Cells[20, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock);
            sprBSAsset_Sheet1.Cells[21, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt);
            // Rows 23 to 25 take the BioAst figures. Row 22 is skipped, and rows 26 to 28 are
            // skipped before investments.
            sprBSAsset_Sheet1.Cells[23, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock);
            sprBSAsset_Sheet1.Cells[24, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses);
            sprBSAsset_Sheet1.Cells[25, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock);
            // From here on, the non-current asset paths run through
            // PropertyPlantEquip.FinancialAssets, so a null at any level there stops the import at
            // this line.
            sprBSAsset_Sheet1.Cells[29, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities);
            sprBSAsset_Sheet1.Cells[30, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities);
            sprBSAsset_Sheet1.Cells[31, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total);
            sprBSAsset_Sheet1.Cells[32, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares);
            sprBSAsset_Sheet1.Cells[33, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust);
            sprBSAsset_Sheet1.Cells[34, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture);
            sprBSAsset_Sheet1.Cells[35, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds);
            sprBSAsset_Sheet1.Cells[36, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm);
            // On the non-current side, OtherInvestment is a list. Its entries become detail rows
            // tagged from row 37.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // The Tag now comes from the asset sheet, row 37. Detail rows from both
                    // balance-sheet sheets share the same details sheet and counter.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[37, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // Row 37 receives the non-current investments "others" total after its entries.
            sprBSAsset_Sheet1.Cells[37, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal);
            sprBSAsset_Sheet1.Cells[38, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst);
            // Row 39 is skipped, and trade receivables fill rows 40 to 43.
            sprBSAsset_Sheet1.Cells[40, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods);
            sprBSAsset_Sheet1.Cells[41, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods);
            sprBSAsset_Sheet1.Cells[42, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful);
            sprBSAsset_Sheet1.Cells[43, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls);
            // Loans start at row 45. Row 44 is skipped.
            sprBSAsset_Sheet1.Cells[45, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts);
            sprBSAsset_Sheet1.Cells[46, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties);
            // Itemised non-current loans are listed under the Tag of row 47.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 47 on the asset sheet provides the Tag for these loan entries.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[47, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // Row 47 gets the loans "others" total, and row 48 gets the overall loans total next.
            sprBSAsset_Sheet1.Cells[47, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal);
            sprBSAsset_Sheet1.Cells[48, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans);
            // Rows 50 to 52 are filled after a gap at row 49.
            sprBSAsset_Sheet1.Cells[50, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose);
            sprBSAsset_Sheet1.Cells[51, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose);
            sprBSAsset_Sheet1.Cells[52, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders);
            // Other financial assets start at row 54, after a gap at row 53.
            sprBSAsset_Sheet1.Cells[54, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits);
            sprBSAsset_Sheet1.Cells[55, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits);
            sprBSAsset_Sheet1.Cells[56, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst);
            sprBSAsset_Sheet1.Cells[57, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst);
            // Other non-current assets start at row 59, after a gap at row 58.
            sprBSAsset_Sheet1.Cells[59, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc);
            sprBSAsset_Sheet1.Cells[60, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital);
            // Itemised other non-current assets take the Tag from row 61.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 61 column 5 labels these entries.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[61, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // Row 61 receives the "others" total for the group whose entries were just listed.
            sprBSAsset_Sheet1.Cells[61, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal);
            sprBSAsset_Sheet1.Cells[62, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst);
            sprBSAsset_Sheet1.Cells[63, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr);
            sprBSAsset_Sheet1.Cells[64, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst);
            // Current assets start at row 67, after the gap at rows 65 and 66. The Inventories
            // figures fill rows 67 to 74.
            sprBSAsset_Sheet1.Cells[67, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials);
            sprBSAsset_Sheet1.Cells[68, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress);
            sprBSAsset_Sheet1.Cells[69, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods);
            sprBSAsset_Sheet1.Cells[70, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade);
            sprBSAsset_Sheet1.Cells[71, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares);
            sprBSAsset_Sheet1.Cells[72, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools);
            sprBSAsset_Sheet1.Cells[73, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others);
            sprBSAsset_Sheet1.Cells[74, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories);
            // Current investments use the CurrentAssets branch and fill rows 78 to 87. Rows 75 to
            // 77 are skipped.
            sprBSAsset_Sheet1.Cells[78, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities);
            sprBSAsset_Sheet1.Cells[79, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities);
            sprBSAsset_Sheet1.Cells[80, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total);
            sprBSAsset_Sheet1.Cells[81, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares);
            sprBSAsset_Sheet1.Cells[82, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust);
            sprBSAsset_Sheet1.Cells[83, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture);
            sprBSAsset_Sheet1.Cells[84, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds);
            sprBSAsset_Sheet1.Cells[85, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm);
            // On the current side, OtherInvestment is read as a single amount into row 86, so no
            // detail rows are created for it.
            sprBSAsset_Sheet1.Cells[86, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment);
            sprBSAsset_Sheet1.Cells[87, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst);
            // Current trade receivables fill rows 89 to 92, in the same order as the non-current
            // ones at rows 40 to 43.
            sprBSAsset_Sheet1.Cells[89, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods);
            sprBSAsset_Sheet1.Cells[90, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods);
            sprBSAsset_Sheet1.Cells[91, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful);
            sprBSAsset_Sheet1.Cells[92, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls);
            // Cash and equivalents start at row 94.
            sprBSAsset_Sheet1.Cells[94, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks);
            sprBSAsset_Sheet1.Cells[95, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand);
            sprBSAsset_Sheet1.Cells[96, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand);
            // Itemised cash entries are listed on the details sheet under the Tag of row 97.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 97 column 5 supplies the Tag for the cash entries.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[97, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // From here to row 108, and again at rows 114 to 116, the model's values go into the
            // cells as they are, with no Conversion.Val. Those cells hold whatever type the model
            // property has, not a Double.
            sprBSAsset_Sheet1.Cells[97, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal;
            sprBSAsset_Sheet1.Cells[98, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents;
            sprBSAsset_Sheet1.Cells[99, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther;
            // Current loans start at row 101, after a gap at row 100.
            sprBSAsset_Sheet1.Cells[101, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts;
            sprBSAsset_Sheet1.Cells[102, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties;
            // Itemised current loans become detail rows tagged from row 103.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 103 column 5 provides the label for these loan entries.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[103, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // Row 103 receives the current loans "others" total, assigned without conversion like
            // its neighbours.
            sprBSAsset_Sheet1.Cells[103, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal;
            sprBSAsset_Sheet1.Cells[104, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans;
            // Rows 106 to 108 are filled after a gap at row 105.
            sprBSAsset_Sheet1.Cells[106, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose;
            sprBSAsset_Sheet1.Cells[107, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose;
            sprBSAsset_Sheet1.Cells[108, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders;
            // Conversion.Val is used again from this row through row 113.
            sprBSAsset_Sheet1.Cells[109, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst);
            sprBSAsset_Sheet1.Cells[110, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst);
            sprBSAsset_Sheet1.Cells[111, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst);
            // Other current assets start at row 113, after a gap at row 112.
            sprBSAsset_Sheet1.Cells[113, iCol].Value = Conversion.Val(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital);
            // This is the last itemised list. Its entries are tagged from row 114 and go after
            // every detail row written above.
            if (!Information.IsNothing(ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts))
            {
                foreach (var item in ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts)
                {
                    if (iRow >= sprIASDetails_Sheet1.RowCount - 1)
                        sprIASDetails_Sheet1.RowCount += 1;
                    sprIASDetails_Sheet1.Cells[iRow, 0].Text = item.OthersDesc;
                    sprIASDetails_Sheet1.Cells[iRow, 1].Text = Conversions.ToString(Conversion.Val(item.OthersAmount));
                    // Row 114 column 5 labels the final group of detail rows.
                    sprIASDetails_Sheet1.Cells[iRow, 2].Text = Conversions.ToString(sprBSAsset_Sheet1.Cells[114, 5].Tag);
                    sprIASDetails_Sheet1.Cells[iRow, 3].Text = "IASBS";
                    iRow += 1;
                }
            }
            // The last three asset cells, rows 114 to 116, take the model's values without
            // conversion.
            sprBSAsset_Sheet1.Cells[114, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal;
            sprBSAsset_Sheet1.Cells[115, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst;
            sprBSAsset_Sheet1.Cells[116, iCol].Value = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst;

            // The Change handlers are called directly, with null sender and event arguments, once
            // both sheets are completely filled. Whatever they work out from the sheet therefore
            // sees the whole imported column. Because the arguments are null, they carry no cell
            // position.
            sprBSAsset_Change(null, null);
            // The liability handler runs after the asset handler. Both run only after all detail
            // rows have been appended.
            sprBSLiability_Change(null, null);
        }
    }
}
