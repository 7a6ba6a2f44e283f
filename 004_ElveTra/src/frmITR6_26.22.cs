/*
 * Copies the balance-sheet section of a parsed ITR-6 JSON return into a FarPoint spreadsheet on
 * the form and collects the itemised other-reserve entries into the dtBS_OthReserve data table.
 * ImportPARTA_BS walks the nested PARTA_BSFor6FrmAY13 object from top to bottom, first equity and
 * liabilities and then assets. It converts each scalar with Conversion.Val and writes it to a
 * fixed row of one column. The row numbers are hard-wired to the sheet layout, so the sheet and
 * this method must change together. Totals are copied from the JSON as given, not recomputed, and
 * nothing here clears the sheet or the table first.
 */
#pragma warning disable 169

using ElvaTec;
using FarPoint.Win.Spread;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.UI;
using System.Data;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;
using Application = Microsoft.Office.Interop.Word.Application;
using Constants = Microsoft.VisualBasic.Constants;
using ControlChars = Microsoft.VisualBasic.ControlChars;
using Conversion = Microsoft.VisualBasic.Conversion;
using Cursor = System.Windows.Forms.Cursor;
using DataTable = System.Data.DataTable;
using ErrObject = Microsoft.VisualBasic.ErrObject;
using IE = SHDocVw.InternetExplorer;
using Information = Microsoft.VisualBasic.Information;

namespace ElveTra
{
    public partial class frmITR6_26
    {
#pragma warning disable

        #region "import PartA_BS"
        
        
        /// <summary>
        /// Reads ITR6 and does not reassign it, even though it is passed by ref. Every object on
        /// each property path, from PARTA_BSFor6FrmAY13 down to leaf groups such as ShareCapital or
        /// TermLoans.RupeeLoans, must be non-null. The paths are dereferenced directly, so a
        /// missing group throws NullReferenceException partway through and leaves the cells before
        /// it already written. Only OtherResrvDtls is checked for null. The form must already hold
        /// sprBalanceSheet_Sheet1 with its row layout and dtBS_OthReserve with the columns filled
        /// below.
        /// </summary>
        private void ImportPARTA_BS(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Zero-based column index for the FarPoint Cells[row, column] indexer, so every value
            // lands in the sheet's sixth column. Changing it moves the whole import to another
            // column, but the Description lookup for other reserves still reads column 3.
            short Cells = 5;

            #region "Equity and Liabilities"

            // Conversion.Val turns each value into a Double by reading its leading numeric text. A
            // value of "1500" is written as 1500 and "12abc" as 12. Text with no leading digits
            // gives 0 instead of throwing. Rows 3 to 6 take authorised, issued, partly paid and
            // total share capital in that order.
            sprBalanceSheet_Sheet1.Cells[3, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.Authorised);
            sprBalanceSheet_Sheet1.Cells[4, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.IssuedSubsPaidUp);
            sprBalanceSheet_Sheet1.Cells[5, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.SubscribedNotFullyPaid);
            // TotShareCapital is taken from the file, not summed from rows 3 to 5, so the sheet
            // shows whatever total the return carried even if the parts do not add up to it.
            sprBalanceSheet_Sheet1.Cells[6, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.TotShareCapital);

            // Row 7 is not written. Rows 8 to 13 take the individual reserve lines, and the
            // other-reserves total, profit and loss balance and reserves total follow in rows 14
            // to 16.
            sprBalanceSheet_Sheet1.Cells[8, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapResr);
            sprBalanceSheet_Sheet1.Cells[9, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapRedempResr);
            sprBalanceSheet_Sheet1.Cells[10, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.SecurPremResr);
            sprBalanceSheet_Sheet1.Cells[11, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.DebunRedResr);
            sprBalanceSheet_Sheet1.Cells[12, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.RevResr);
            sprBalanceSheet_Sheet1.Cells[13, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.ShareOptOSAmount);

            // Information.IsNothing guards only the detail list. When the return has no itemised
            // other reserves, the loop is skipped and row 14 still receives OtherResrvTotal. An
            // empty list behaves the same way, because foreach then runs zero times.
            if (!Information.IsNothing(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls))
            {
                foreach (ResrNSurpJSon.OtherResrvDtlsJson OtherResrvDtls in ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls)
                {
                    // Each detail becomes a new row in dtBS_OthReserve. Nothing here clears the
                    // table, so rows accumulate: importing the same return twice adds each detail
                    // twice unless the caller empties the table first.
                    DataRow dr = dtBS_OthReserve.NewRow();
                    // AssesseeNo and AY come from the shared TPITRMod1 state, not from the JSON.
                    // They must already point at the assessee and year being imported when this
                    // runs, or the detail rows are filed under another key.
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    // The Tag of row 14, column 3 is copied as the description that ties these
                    // detail rows to the other-reserves line of the sheet. Column 3 is fixed here
                    // and does not follow Cells.
                    dr["Description"] = sprBalanceSheet_Sheet1.Cells[14, 3].Tag;
                    // Col1 and Col2 are generic slots: Col1 holds the nature of the reserve and
                    // Col2 its amount.
                    dr["Col1"] = OtherResrvDtls.Nature;
                    // Amount is stored as given, without Conversion.Val. Its type in the table
                    // therefore depends on the JSON model and the column type, unlike the sheet
                    // cells, which always receive a Double.
                    dr["Col2"] = OtherResrvDtls.Amount;
                    dr["ITRType"] = "ITR-6";
                    dtBS_OthReserve.Rows.Add(dr);
                }
            }
            // The total is written after the details but comes from OtherResrvTotal, not from a
            // sum of the Amount values, so the two can differ. For details of 100 and 250 with a
            // stated total of 400, row 14 shows 400.
            sprBalanceSheet_Sheet1.Cells[14, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvTotal);

            sprBalanceSheet_Sheet1.Cells[15, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.PLAccount);
            sprBalanceSheet_Sheet1.Cells[16, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.TotResrNSurp);
            // Rows 17 and 18 read straight from ShareHolderFund, not from ResrNSurp. They hold
            // money received against shares and the total shareholders' fund.
            sprBalanceSheet_Sheet1.Cells[17, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.MoneyRecvdAgainstShares);
            sprBalanceSheet_Sheet1.Cells[18, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.TotShareHolderFund);

            // Row 19 is not written. Rows 20 to 22 take share application money pending allotment,
            // split by the PendingLtOneYr and PendingMtOneYr fields, then their total.
            sprBalanceSheet_Sheet1.Cells[20, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingLtOneYr);
            sprBalanceSheet_Sheet1.Cells[21, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingMtOneYr);
            sprBalanceSheet_Sheet1.Cells[22, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.Total);


            // Rows 23 to 25 are not written. Long-term borrowings run from row 26 to row 42. Bonds
            // and debentures come first in rows 26 to 28. Term loans follow, split into a
            // foreign-currency line in row 30 and rupee loans in rows 32 to 34, and each group
            // ends with its own total row.
            sprBalanceSheet_Sheet1.Cells[26, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.ForeignCurrency);
            sprBalanceSheet_Sheet1.Cells[27, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Rupee);
            sprBalanceSheet_Sheet1.Cells[28, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Total);

            sprBalanceSheet_Sheet1.Cells[30, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.ForeignCurrency);

            sprBalanceSheet_Sheet1.Cells[32, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromBanks);
            sprBalanceSheet_Sheet1.Cells[33, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromOthers);
            sprBalanceSheet_Sheet1.Cells[34, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.Total);

            // TotalTermLoans goes to row 35, directly after the rupee-loan total, so the
            // foreign-currency and rupee parts meet here as reported in the file.
            sprBalanceSheet_Sheet1.Cells[35, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.TotalTermLoans);

            sprBalanceSheet_Sheet1.Cells[36, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DeferredPymtLiabilities);
            sprBalanceSheet_Sheet1.Cells[37, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DepositsFrmRelatedParties);
            sprBalanceSheet_Sheet1.Cells[38, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OtherDeposits);
            sprBalanceSheet_Sheet1.Cells[39, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[40, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OthersLoanAdv);
            // Row 42 holds TotalLTBorrowings as stated in the return. Rows 36 to 41 are the
            // remaining long-term borrowing lines, read one level above TermLoans.
            sprBalanceSheet_Sheet1.Cells[41, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LongTermMaturities);
            sprBalanceSheet_Sheet1.Cells[42, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TotalLTBorrowings);

            // NetDefferedTaxLiability is a direct child of NonCurrLiabilities, so it gets a single
            // row with no sub-items.
            sprBalanceSheet_Sheet1.Cells[43, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.NetDefferedTaxLiability);

            // Other long-term liabilities in rows 45 to 47 and long-term provisions in rows 49 to
            // 51 each use two item rows and a total. Rows 44 and 48 are left unwritten.
            sprBalanceSheet_Sheet1.Cells[45, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TradePayables);
            sprBalanceSheet_Sheet1.Cells[46, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.Others);
            sprBalanceSheet_Sheet1.Cells[47, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TotalOthLtLiabilities);

            sprBalanceSheet_Sheet1.Cells[49, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.ProvEmpBenefits);
            sprBalanceSheet_Sheet1.Cells[50, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Others);
            sprBalanceSheet_Sheet1.Cells[51, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Total);

            // Row 52 closes the non-current liabilities block. Rows 53 to 55 are left untouched,
            // and current liabilities start at row 56.
            sprBalanceSheet_Sheet1.Cells[52, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.TotalNonCurrLiabilites);

            // Short-term borrowings fill rows 56 to 65. Loans repayable on demand come first, by
            // lender type in rows 56 to 59 with their total in row 60. Deposits, loans and
            // advances, other deposits and the overall short-term total follow.
            sprBalanceSheet_Sheet1.Cells[56, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FromBanks);
            sprBalanceSheet_Sheet1.Cells[57, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FrmNonBanking);
            sprBalanceSheet_Sheet1.Cells[58, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.OthFinanceInst);
            sprBalanceSheet_Sheet1.Cells[59, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.Others);
            sprBalanceSheet_Sheet1.Cells[60, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand);
            sprBalanceSheet_Sheet1.Cells[61, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.DepositsFrmRelatedParties);
            sprBalanceSheet_Sheet1.Cells[62, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[63, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthLoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[64, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthDeposits);
            sprBalanceSheet_Sheet1.Cells[65, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.TotShortTrmBorrowings);

            // Trade payables use three rows: outstanding more than one year, others, and total.
            // Row 70 then stays unwritten before other current liabilities begin.
            sprBalanceSheet_Sheet1.Cells[67, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.OSMoreThanOneYr);
            sprBalanceSheet_Sheet1.Cells[68, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.Others);
            sprBalanceSheet_Sheet1.Cells[69, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.TotalTradePayables);

            // Other current liabilities take ten item rows, 71 to 80, and their total in row 81.
            sprBalanceSheet_Sheet1.Cells[71, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatOnLTDebt);
            sprBalanceSheet_Sheet1.Cells[72, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatFinanceOblg);
            sprBalanceSheet_Sheet1.Cells[73, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterestNotDue);
            sprBalanceSheet_Sheet1.Cells[74, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterest);
            sprBalanceSheet_Sheet1.Cells[75, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.IncRecvdAdvance);
            sprBalanceSheet_Sheet1.Cells[76, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidDividend);
            sprBalanceSheet_Sheet1.Cells[77, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AppMonyRecvdAllotSecurities);
            sprBalanceSheet_Sheet1.Cells[78, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatDeposits);
            sprBalanceSheet_Sheet1.Cells[79, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatureDebenture);
            sprBalanceSheet_Sheet1.Cells[80, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.OthPayables);
            sprBalanceSheet_Sheet1.Cells[81, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.TotOthCurrLiabilities);

            // Short-term provisions write rows 83, 84 and 86 to 89. This method does not write row
            // 85, so whatever it holds stays as it was.
            sprBalanceSheet_Sheet1.Cells[83, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.EmpBenefitProv);
            sprBalanceSheet_Sheet1.Cells[84, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ITProvision);
            sprBalanceSheet_Sheet1.Cells[86, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ProposedDividend);
            sprBalanceSheet_Sheet1.Cells[87, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TaxOnDividend);
            sprBalanceSheet_Sheet1.Cells[88, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.OthProvision);
            sprBalanceSheet_Sheet1.Cells[89, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TotShortTermProvisions);

            // Row 90 takes the total of current liabilities and provisions and row 91 the grand
            // total of equity and liabilities, both copied from the file. Nothing here compares
            // that grand total with the assets total written in row 184.
            sprBalanceSheet_Sheet1.Cells[90, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TotCurrLiabilitiesProvision);
            sprBalanceSheet_Sheet1.Cells[91, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.TotEquityAndLiabilities);

            #endregion "Equity and Liabilities"

            #region "Assets"

            // Rows 92 to 95 are left alone. Fixed assets start at row 96 with tangible gross
            // block, depreciation, impairment losses and net block. Intangibles repeat that
            // pattern in rows 101 to 104, with amortisation in place of depreciation.
            sprBalanceSheet_Sheet1.Cells[96, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[97, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.Depreciation);
            sprBalanceSheet_Sheet1.Cells[98, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.ImpairmentLosses);
            sprBalanceSheet_Sheet1.Cells[99, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.NetBlock);

            sprBalanceSheet_Sheet1.Cells[101, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[102, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.Amortization);
            sprBalanceSheet_Sheet1.Cells[103, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.ImpairmentLosses);
            sprBalanceSheet_Sheet1.Cells[104, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.NetBlock);
            // Capital work in progress and intangibles under development take rows 105 and 106.
            // The total fixed assets follows in row 107, again taken from the file.
            sprBalanceSheet_Sheet1.Cells[105, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.CapWrkProg);
            sprBalanceSheet_Sheet1.Cells[106, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.IntangibleAssetUnDev);
            sprBalanceSheet_Sheet1.Cells[107, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.TotFixedAsset);

            // Non-current investments run from row 109 to row 120. Investment property sits alone
            // in row 109, and listed equities, unlisted equities and their total take rows 111 to
            // 113, leaving row 110 unwritten.
            sprBalanceSheet_Sheet1.Cells[109, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvInProperty);

            sprBalanceSheet_Sheet1.Cells[111, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.ListedEquities);
            sprBalanceSheet_Sheet1.Cells[112, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.UnListedEquities);
            sprBalanceSheet_Sheet1.Cells[113, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.Total);
            sprBalanceSheet_Sheet1.Cells[114, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.PreferenceShares); ;
            sprBalanceSheet_Sheet1.Cells[115, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.GovtOrTrustSecurities);
            sprBalanceSheet_Sheet1.Cells[116, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.DebenturesOrBonds);
            sprBalanceSheet_Sheet1.Cells[117, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.MutualFunds);
            sprBalanceSheet_Sheet1.Cells[118, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvstmntInPrtnrShipFirm);
            sprBalanceSheet_Sheet1.Cells[119, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.OtherInvstmnts);
            sprBalanceSheet_Sheet1.Cells[120, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.TotNonCurrInvstmnts);
            // Net deferred tax assets sit in row 121, directly after the investment total. Row 122
            // is skipped before long-term loans and advances.
            sprBalanceSheet_Sheet1.Cells[121, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NetDeferredTaxAssets);


            // Long-term loans and advances fill rows 123 to 127, with the total in row 127. Rows
            // 129 to 131 then read LTLoanAdvDtls for business use, non-business use and the
            // ShareHolderUs2_22 field. Row 128 is left unwritten.
            sprBalanceSheet_Sheet1.Cells[123, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.CapitalAdv);
            sprBalanceSheet_Sheet1.Cells[124, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.SecurityDeposits);
            sprBalanceSheet_Sheet1.Cells[125, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LoanAdvRelatedParties);
            sprBalanceSheet_Sheet1.Cells[126, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.OthLoanAdv);
            sprBalanceSheet_Sheet1.Cells[127, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.TotLTLoanAdv);
            sprBalanceSheet_Sheet1.Cells[129, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.BusOrProf);
            sprBalanceSheet_Sheet1.Cells[130, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.NotForBusOrProf);
            sprBalanceSheet_Sheet1.Cells[131, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.ShareHolderUs2_22);

            // Long-term trade receivables are split into secured, unsecured and doubtful in rows
            // 134 to 136, with their total in row 137. Others, the group total and the
            // NonCurrAssetUs2_22 field follow, and total non-current assets ends the block in row
            // 141.
            sprBalanceSheet_Sheet1.Cells[134, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Secured);
            sprBalanceSheet_Sheet1.Cells[135, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Unsecured);
            sprBalanceSheet_Sheet1.Cells[136, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Doubtful);
            sprBalanceSheet_Sheet1.Cells[137, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.TotOthNonCurrAssets);
            sprBalanceSheet_Sheet1.Cells[138, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Others);
            sprBalanceSheet_Sheet1.Cells[139, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Total);
            sprBalanceSheet_Sheet1.Cells[140, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.NonCurrAssetUs2_22);
            sprBalanceSheet_Sheet1.Cells[141, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.TotNonCurrAssets);

            // Current investments use the same field order as non-current investments, starting at
            // row 145 after rows 142 to 144 are skipped. This block ends at row 153 with other
            // investments, and rows 154 and 155 are left alone.
            sprBalanceSheet_Sheet1.Cells[145, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.ListedEquities);
            sprBalanceSheet_Sheet1.Cells[146, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.UnListedEquities);
            sprBalanceSheet_Sheet1.Cells[147, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.Total);
            sprBalanceSheet_Sheet1.Cells[148, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.PreferenceShares);
            sprBalanceSheet_Sheet1.Cells[149, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.GovtOrTrustSecurities);
            sprBalanceSheet_Sheet1.Cells[150, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.DebenturesOrBonds);
            sprBalanceSheet_Sheet1.Cells[151, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.MutualFunds);
            sprBalanceSheet_Sheet1.Cells[152, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.InvstmntInPrtnrShipFirm);
            sprBalanceSheet_Sheet1.Cells[153, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.OtherInvstmnts);

            // Inventories take seven item rows, 156 to 162, and their total in row 163.
            sprBalanceSheet_Sheet1.Cells[156, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.RawMatl);
            sprBalanceSheet_Sheet1.Cells[157, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.WorkInProgress);
            sprBalanceSheet_Sheet1.Cells[158, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.FinOrTradGood);
            sprBalanceSheet_Sheet1.Cells[159, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StkInTrade);
            sprBalanceSheet_Sheet1.Cells[160, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StoresConsumables);
            sprBalanceSheet_Sheet1.Cells[161, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.LooseTools);
            sprBalanceSheet_Sheet1.Cells[162, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.Others);
            sprBalanceSheet_Sheet1.Cells[163, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.TotInventries);

            // Trade receivables use rows 165 to 167: outstanding more than six months, others, and
            // total. Rows 164 and 168 around them are not written.
            sprBalanceSheet_Sheet1.Cells[165, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.OSMoreThanSixMonths);
            sprBalanceSheet_Sheet1.Cells[166, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.Others);
            sprBalanceSheet_Sheet1.Cells[167, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.TotalTradeReceivables);

            // Cash and cash equivalents put bank balances, cheques and drafts, cash in hand and
            // others in rows 169 to 172, with their total in row 173.
            sprBalanceSheet_Sheet1.Cells[169, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.BalWithBanks);
            sprBalanceSheet_Sheet1.Cells[170, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.ChequesDrafts);
            sprBalanceSheet_Sheet1.Cells[171, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.CashInHand);
            sprBalanceSheet_Sheet1.Cells[172, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.Others);
            sprBalanceSheet_Sheet1.Cells[173, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents);

            // Short-term loans and advances follow the long-term layout. Two items and a total
            // take rows 175 to 177, then the STLoanAdvDtls breakdown takes rows 179 to 181,
            // skipping row 178.
            sprBalanceSheet_Sheet1.Cells[175, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.LoanAdv);
            sprBalanceSheet_Sheet1.Cells[176, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.Others);
            sprBalanceSheet_Sheet1.Cells[177, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.TotShrtTermLoans);
            sprBalanceSheet_Sheet1.Cells[179, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.BusOrProf);
            sprBalanceSheet_Sheet1.Cells[180, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.NotForBusOrProf);
            sprBalanceSheet_Sheet1.Cells[181, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.ShareHolderUs2_22);

            // Other current assets in row 182 and total current assets in row 183 are both read
            // straight from CurrentAssets.
            sprBalanceSheet_Sheet1.Cells[182, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.OtherCurrAssets);
            sprBalanceSheet_Sheet1.Cells[183, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotCurrAssets);
            // TotalAssets is read from PARTA_BSFor6FrmAY13 itself, not from Assets. Row 184 is the
            // last cell this method writes.
            sprBalanceSheet_Sheet1.Cells[184, Cells].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.TotalAssets);

            #endregion "Assets"
        }
        #endregion
    }
}
