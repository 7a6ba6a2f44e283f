/*
 * Copies the balance-sheet part of an already parsed ITR-6 JSON object onto the form. Scalar
 * amounts go into fixed rows of column 5 of sprBalanceSheet_Sheet1, and each "other reserve"
 * detail entry becomes a new row of dtBS_OthReserve. ImportPARTA_BS walks the object tree in a
 * fixed order, equity and liabilities first and assets second, so the sheet rows it writes rise
 * from 3 to 184. Totals are copied from the JSON as they stand and are never recomputed here.
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY must be set before the call, since each reserve row
 * is stamped with them.
 */
using Microsoft.VisualBasic;
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Fills the balance-sheet grid from ITR6.PARTA_BSFor6FrmAY13. Every object along each
        /// property path, apart from the final values, must be non-null, because only
        /// OtherResrvDtls is tested before use. A missing section throws NullReferenceException
        /// partway through and leaves the cells written so far in place. ITR6 is passed by
        /// reference but is not reassigned in this method. Cells that no line here names, such as
        /// rows 7, 19 and 23 to 25, keep whatever they held before.
        /// </summary>
        private void ImportPARTA_BS(ref ITR6JSon ITR6)
        {
            // One column index serves every scalar write below, so changing this value moves the
            // whole import to another column. The checked cast of the constant 5 cannot overflow.
            short Col = checked((short)5);
            // Share capital goes to rows 3 to 6. Conversion.Val turns each value into a Double,
            // and for text it reads only the leading number: "1500" gives 1500, "12abc" gives 12
            // and "abc" gives 0. A malformed amount therefore shows as 0 on the sheet instead of
            // raising an error.
            sprBalanceSheet_Sheet1.Cells[3, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.Authorised);
            sprBalanceSheet_Sheet1.Cells[4, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.IssuedSubsPaidUp);
            sprBalanceSheet_Sheet1.Cells[5, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.SubscribedNotFullyPaid);
            // TotShareCapital is copied from the JSON, not summed from rows 3 to 5. If the file's
            // total disagrees with its parts, the sheet shows the same disagreement.
            sprBalanceSheet_Sheet1.Cells[6, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.TotShareCapital);
            // Reserves and surplus fill rows 8 to 16. Row 14 is shared between the reserve detail
            // list below and its total.
            sprBalanceSheet_Sheet1.Cells[8, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapResr);
            sprBalanceSheet_Sheet1.Cells[9, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapRedempResr);
            sprBalanceSheet_Sheet1.Cells[10, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.SecurPremResr);
            sprBalanceSheet_Sheet1.Cells[11, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.DebunRedResr);
            sprBalanceSheet_Sheet1.Cells[12, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.RevResr);
            sprBalanceSheet_Sheet1.Cells[13, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.ShareOptOSAmount);
            // The detail list is optional. When it is null the loop is skipped and only the total
            // at row 14 is written; an empty list adds no rows either.
            if (!Information.IsNothing(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls))
            {
                // This explicit enumerator, disposed in finally, behaves like a foreach over the
                // list. The list must not change while it runs, or MoveNext throws
                // InvalidOperationException.
                List<ResrNSurpJSon.OtherResrvDtlsJson>.Enumerator enumerator = ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls.GetEnumerator();
                try
                {
                    while (enumerator.MoveNext())
                    {
                        ResrNSurpJSon.OtherResrvDtlsJson Json = enumerator.Current;
                        // Rows are appended to dtBS_OthReserve, and nothing here clears the table,
                        // so importing twice into the same form gives each entry twice unless the
                        // caller empties it first. Example: entries (Nature "General", Amount
                        // 5000) and (Nature "Staff", Amount 2000) add two rows. They share
                        // AssesseeNo, AY, Description and ITRType and differ only in Col1 and
                        // Col2.
                        DataRow Row = dtBS_OthReserve.NewRow();
                        Row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        Row["AY"] = TPITRMod1.strAY;
                        // Description comes from the Tag of row 14, column 3 of the sheet. That is
                        // the same row whose column 5 receives OtherResrvTotal just after the
                        // loop, which ties each detail row to that line. GetObjectValue returns a
                        // boxed value type as a copy and any other object unchanged.
                        Row["Description"] = RuntimeHelpers.GetObjectValue(sprBalanceSheet_Sheet1.Cells[14, 3].Tag);
                        Row["Col1"] = Json.Nature;
                        // Nature and Amount are stored as they come, without Conversion.Val. The
                        // DataTable's column types therefore decide whether a blank or non-numeric
                        // amount is accepted when it is assigned.
                        Row["Col2"] = Json.Amount;
                        // Every row gets the literal "ITR-6", whatever the JSON holds.
                        Row["ITRType"] = "ITR-6";
                        // NewRow only creates a detached row with the table's schema. The entry
                        // becomes part of dtBS_OthReserve only once Rows.Add runs.
                        dtBS_OthReserve.Rows.Add(Row);
                    }
                }
                finally
                {
                    // Dispose runs even when an assignment inside the loop throws, for example on
                    // a column type mismatch.
                    enumerator.Dispose();
                }
            }
            // Written after the loop, this total is the JSON's figure, not the sum of the Amount
            // values just added. For the example above it stays whatever the file says, even if
            // that is not 7000.
            sprBalanceSheet_Sheet1.Cells[14, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvTotal);
            sprBalanceSheet_Sheet1.Cells[15, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.PLAccount);
            sprBalanceSheet_Sheet1.Cells[16, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.TotResrNSurp);
            // MoneyRecvdAgainstShares goes to row 17 and the shareholders' fund total to row 18.
            sprBalanceSheet_Sheet1.Cells[17, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.MoneyRecvdAgainstShares);
            sprBalanceSheet_Sheet1.Cells[18, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.TotShareHolderFund);
            // Share application money pending allotment fills rows 20 to 22. Row 19, between the
            // two groups, is not written.
            sprBalanceSheet_Sheet1.Cells[20, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingLtOneYr);
            sprBalanceSheet_Sheet1.Cells[21, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingMtOneYr);
            sprBalanceSheet_Sheet1.Cells[22, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.Total);
            // Long-term borrowings run from row 26 to row 42, following the JSON nesting. Bonds
            // and debentures take 26 to 28 and term loans 30 to 35, with the rupee loans split at
            // 32 to 34. Single amounts follow at 36 to 41 and the borrowing total at 42.
            sprBalanceSheet_Sheet1.Cells[26, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.ForeignCurrency);
            sprBalanceSheet_Sheet1.Cells[27, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Rupee);
            sprBalanceSheet_Sheet1.Cells[28, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Total);
            sprBalanceSheet_Sheet1.Cells[30, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.ForeignCurrency);
            sprBalanceSheet_Sheet1.Cells[32, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromBanks);
            sprBalanceSheet_Sheet1.Cells[33, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromOthers);
            sprBalanceSheet_Sheet1.Cells[34, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.Total);
            // Each total level has its own row and its own JSON field: RupeeLoans.Total goes to
            // row 34 and TotalTermLoans to row 35. Neither is derived from the other here.
            sprBalanceSheet_Sheet1.Cells[35, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.TotalTermLoans);
            sprBalanceSheet_Sheet1.Cells[36, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DeferredPymtLiabilities);
            sprBalanceSheet_Sheet1.Cells[37, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DepositsFrmRelatedParties);
            sprBalanceSheet_Sheet1.Cells[38, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OtherDeposits);
            sprBalanceSheet_Sheet1.Cells[39, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[40, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OthersLoanAdv);
            sprBalanceSheet_Sheet1.Cells[41, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LongTermMaturities);
            sprBalanceSheet_Sheet1.Cells[42, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TotalLTBorrowings);
            // Net deferred tax liability sits at row 43, directly under NonCurrLiabilities rather
            // than inside the borrowings group.
            sprBalanceSheet_Sheet1.Cells[43, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.NetDefferedTaxLiability);
            // Other long-term liabilities fill rows 45 to 47, with their total at 47.
            sprBalanceSheet_Sheet1.Cells[45, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TradePayables);
            sprBalanceSheet_Sheet1.Cells[46, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.Others);
            sprBalanceSheet_Sheet1.Cells[47, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TotalOthLtLiabilities);
            // Long-term provisions use rows 49 to 51. Row 52 then takes the non-current
            // liabilities total from the file.
            sprBalanceSheet_Sheet1.Cells[49, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.ProvEmpBenefits);
            sprBalanceSheet_Sheet1.Cells[50, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Others);
            sprBalanceSheet_Sheet1.Cells[51, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Total);
            sprBalanceSheet_Sheet1.Cells[52, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.TotalNonCurrLiabilites);
            // Current liabilities start at row 56. Short-term borrowings fill 56 to 65, with loans
            // repayable on demand at 56 to 59 and their subtotal at 60.
            sprBalanceSheet_Sheet1.Cells[56, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FromBanks);
            sprBalanceSheet_Sheet1.Cells[57, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FrmNonBanking);
            sprBalanceSheet_Sheet1.Cells[58, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.OthFinanceInst);
            sprBalanceSheet_Sheet1.Cells[59, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.Others);
            sprBalanceSheet_Sheet1.Cells[60, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand);
            sprBalanceSheet_Sheet1.Cells[61, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.DepositsFrmRelatedParties);
            sprBalanceSheet_Sheet1.Cells[62, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[63, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthLoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[64, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthDeposits);
            sprBalanceSheet_Sheet1.Cells[65, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.TotShortTrmBorrowings);
            // Current trade payables fill rows 67 to 69, split into OSMoreThanOneYr and Others
            // with the total at 69.
            sprBalanceSheet_Sheet1.Cells[67, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.OSMoreThanOneYr);
            sprBalanceSheet_Sheet1.Cells[68, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.Others);
            sprBalanceSheet_Sheet1.Cells[69, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.TotalTradePayables);
            // Other current liabilities occupy rows 71 to 81: ten items, then their total at 81.
            sprBalanceSheet_Sheet1.Cells[71, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatOnLTDebt);
            sprBalanceSheet_Sheet1.Cells[72, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatFinanceOblg);
            sprBalanceSheet_Sheet1.Cells[73, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterestNotDue);
            sprBalanceSheet_Sheet1.Cells[74, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterest);
            sprBalanceSheet_Sheet1.Cells[75, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.IncRecvdAdvance);
            sprBalanceSheet_Sheet1.Cells[76, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidDividend);
            sprBalanceSheet_Sheet1.Cells[77, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AppMonyRecvdAllotSecurities);
            sprBalanceSheet_Sheet1.Cells[78, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatDeposits);
            sprBalanceSheet_Sheet1.Cells[79, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatureDebenture);
            sprBalanceSheet_Sheet1.Cells[80, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.OthPayables);
            sprBalanceSheet_Sheet1.Cells[81, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.TotOthCurrLiabilities);
            // Short-term provisions use rows 83 to 89, but row 85 is skipped: ITProvision goes to
            // 84 and ProposedDividend to 86. When adding a field here, check for this gap rather
            // than assuming consecutive rows.
            sprBalanceSheet_Sheet1.Cells[83, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.EmpBenefitProv);
            sprBalanceSheet_Sheet1.Cells[84, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ITProvision);
            sprBalanceSheet_Sheet1.Cells[86, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ProposedDividend);
            sprBalanceSheet_Sheet1.Cells[87, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TaxOnDividend);
            sprBalanceSheet_Sheet1.Cells[88, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.OthProvision);
            sprBalanceSheet_Sheet1.Cells[89, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TotShortTermProvisions);
            // Row 90 takes the current liabilities and provisions total. Row 91 takes the grand
            // total of equity and liabilities, which closes the first half of the sheet.
            sprBalanceSheet_Sheet1.Cells[90, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TotCurrLiabilitiesProvision);
            sprBalanceSheet_Sheet1.Cells[91, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.TotEquityAndLiabilities);
            // Assets start at row 96 with fixed assets. Tangible gross block, depreciation,
            // impairment and net block take rows 96 to 99. The intangible set follows at 101 to
            // 104, with Amortization in place of Depreciation.
            sprBalanceSheet_Sheet1.Cells[96, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[97, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.Depreciation);
            sprBalanceSheet_Sheet1.Cells[98, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.ImpairmentLosses);
            sprBalanceSheet_Sheet1.Cells[99, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.NetBlock);
            sprBalanceSheet_Sheet1.Cells[101, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[102, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.Amortization);
            sprBalanceSheet_Sheet1.Cells[103, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.ImpairmentLosses);
            sprBalanceSheet_Sheet1.Cells[104, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.NetBlock);
            // Capital work in progress, intangible assets under development and the fixed asset
            // total follow at rows 105 to 107.
            sprBalanceSheet_Sheet1.Cells[105, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.CapWrkProg);
            sprBalanceSheet_Sheet1.Cells[106, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.IntangibleAssetUnDev);
            sprBalanceSheet_Sheet1.Cells[107, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.TotFixedAsset);
            // Non-current investments use rows 109 to 120. Equity instruments are split into
            // listed, unlisted and total at 111 to 113.
            sprBalanceSheet_Sheet1.Cells[109, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvInProperty);
            sprBalanceSheet_Sheet1.Cells[111, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.ListedEquities);
            sprBalanceSheet_Sheet1.Cells[112, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.UnListedEquities);
            sprBalanceSheet_Sheet1.Cells[113, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.Total);
            sprBalanceSheet_Sheet1.Cells[114, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.PreferenceShares);
            sprBalanceSheet_Sheet1.Cells[115, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.GovtOrTrustSecurities);
            sprBalanceSheet_Sheet1.Cells[116, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.DebenturesOrBonds);
            sprBalanceSheet_Sheet1.Cells[117, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.MutualFunds);
            sprBalanceSheet_Sheet1.Cells[118, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvstmntInPrtnrShipFirm);
            sprBalanceSheet_Sheet1.Cells[119, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.OtherInvstmnts);
            sprBalanceSheet_Sheet1.Cells[120, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.TotNonCurrInvstmnts);
            // Net deferred tax assets sit at row 121, directly under NonCurrAssets.
            sprBalanceSheet_Sheet1.Cells[121, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NetDeferredTaxAssets);
            // Long-term loans and advances fill rows 123 to 127, with their total at 127. The
            // LTLoanAdvDtls breakdown that follows is written at rows 129 to 131, after the total
            // rather than before it.
            sprBalanceSheet_Sheet1.Cells[123, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.CapitalAdv);
            sprBalanceSheet_Sheet1.Cells[124, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.SecurityDeposits);
            sprBalanceSheet_Sheet1.Cells[125, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LoanAdvRelatedParties);
            sprBalanceSheet_Sheet1.Cells[126, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.OthLoanAdv);
            sprBalanceSheet_Sheet1.Cells[127, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.TotLTLoanAdv);
            sprBalanceSheet_Sheet1.Cells[129, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.BusOrProf);
            sprBalanceSheet_Sheet1.Cells[130, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.NotForBusOrProf);
            sprBalanceSheet_Sheet1.Cells[131, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.ShareHolderUs2_22);
            // Other non-current assets begin with long-term trade receivables at rows 134 to 137.
            // Others and Total follow at 138 and 139, and NonCurrAssetUs2_22 comes at 140, after
            // that total.
            sprBalanceSheet_Sheet1.Cells[134, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Secured);
            sprBalanceSheet_Sheet1.Cells[135, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Unsecured);
            sprBalanceSheet_Sheet1.Cells[136, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Doubtful);
            sprBalanceSheet_Sheet1.Cells[137, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.TotOthNonCurrAssets);
            sprBalanceSheet_Sheet1.Cells[138, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Others);
            sprBalanceSheet_Sheet1.Cells[139, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Total);
            sprBalanceSheet_Sheet1.Cells[140, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.NonCurrAssetUs2_22);
            // Row 141 takes the non-current assets total.
            sprBalanceSheet_Sheet1.Cells[141, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.TotNonCurrAssets);
            // Current investments reuse the field names of the non-current ones, 34 rows lower:
            // ListedEquities goes to row 111 there and to row 145 here. The group ends at row 153
            // with OtherInvstmnts, and this method writes no total for it.
            sprBalanceSheet_Sheet1.Cells[145, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.ListedEquities);
            sprBalanceSheet_Sheet1.Cells[146, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.UnListedEquities);
            sprBalanceSheet_Sheet1.Cells[147, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.Total);
            sprBalanceSheet_Sheet1.Cells[148, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.PreferenceShares);
            sprBalanceSheet_Sheet1.Cells[149, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.GovtOrTrustSecurities);
            sprBalanceSheet_Sheet1.Cells[150, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.DebenturesOrBonds);
            sprBalanceSheet_Sheet1.Cells[151, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.MutualFunds);
            sprBalanceSheet_Sheet1.Cells[152, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.InvstmntInPrtnrShipFirm);
            sprBalanceSheet_Sheet1.Cells[153, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.OtherInvstmnts);
            // Inventories fill rows 156 to 163: seven kinds, then their total at 163.
            sprBalanceSheet_Sheet1.Cells[156, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.RawMatl);
            sprBalanceSheet_Sheet1.Cells[157, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.WorkInProgress);
            sprBalanceSheet_Sheet1.Cells[158, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.FinOrTradGood);
            sprBalanceSheet_Sheet1.Cells[159, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StkInTrade);
            sprBalanceSheet_Sheet1.Cells[160, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StoresConsumables);
            sprBalanceSheet_Sheet1.Cells[161, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.LooseTools);
            sprBalanceSheet_Sheet1.Cells[162, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.Others);
            sprBalanceSheet_Sheet1.Cells[163, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.TotInventries);
            // Current trade receivables use rows 165 to 167, with the total at 167.
            sprBalanceSheet_Sheet1.Cells[165, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.OSMoreThanSixMonths);
            sprBalanceSheet_Sheet1.Cells[166, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.Others);
            sprBalanceSheet_Sheet1.Cells[167, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.TotalTradeReceivables);
            // Cash and cash equivalents fill rows 169 to 173, with the total at 173.
            sprBalanceSheet_Sheet1.Cells[169, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.BalWithBanks);
            sprBalanceSheet_Sheet1.Cells[170, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.ChequesDrafts);
            sprBalanceSheet_Sheet1.Cells[171, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.CashInHand);
            sprBalanceSheet_Sheet1.Cells[172, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.Others);
            sprBalanceSheet_Sheet1.Cells[173, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents);
            // In short-term loans and advances, LoanAdv and Others take rows 175 and 176 and the
            // total takes 177. The STLoanAdvDtls breakdown follows at 179 to 181. This mirrors the
            // long-term layout at rows 127 to 131, offset by 50.
            sprBalanceSheet_Sheet1.Cells[175, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.LoanAdv);
            sprBalanceSheet_Sheet1.Cells[176, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.Others);
            sprBalanceSheet_Sheet1.Cells[177, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.TotShrtTermLoans);
            sprBalanceSheet_Sheet1.Cells[179, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.BusOrProf);
            sprBalanceSheet_Sheet1.Cells[180, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.NotForBusOrProf);
            sprBalanceSheet_Sheet1.Cells[181, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.ShareHolderUs2_22);
            // Other current assets go to row 182 and the current assets total to row 183.
            sprBalanceSheet_Sheet1.Cells[182, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.OtherCurrAssets);
            sprBalanceSheet_Sheet1.Cells[183, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotCurrAssets);
            // The last write puts TotalAssets into row 184. It is read straight from
            // PARTA_BSFor6FrmAY13 rather than from Assets. Like the other totals it is the file's
            // own figure, and it is not compared here with the equity-and-liabilities total in row
            // 91.
            sprBalanceSheet_Sheet1.Cells[184, (int)Col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.TotalAssets);
        }
    }
}
