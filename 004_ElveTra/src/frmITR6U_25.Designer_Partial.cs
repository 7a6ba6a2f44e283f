/*
 * Copies the Part A balance sheet of an ITR-6 return from the ITR6 object it is given into the
 * balance-sheet spreadsheet, placing each field in column 5 of a fixed row. ImportPARTA_BS fills
 * the equity-and-liabilities side first (rows 3 to 91) and then the assets side (rows 96 to 184).
 * Each value is passed through Conversion.Val before it is written. The other-reserve details are
 * a list that one cell cannot hold, so each entry becomes a row of the form's dtBS_OthReserve
 * table. Totals are copied from the return and are never recomputed.
 */
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// Fills column 5 of sprBalanceSheet_Sheet1 from ITR6.PARTA_BSFor6FrmAY13 and appends
        /// other-reserve detail rows to dtBS_OthReserve. Precondition: every nested group read
        /// below must be non-null, such as EquityAndLiablities, ShareHolderFund, NonCurrLiabilities
        /// and Assets, because only OtherResrvDtls is tested. A null group throws
        /// NullReferenceException at its first line. Cells written before that point keep their new
        /// values, since nothing here is rolled back.
        /// </summary>
        private void ImportPARTA_BS(ref ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Every value goes into this one column index, and only the row changes per field.
            // Changing the target column means changing only this value.
            sbyte col = 5;

            // Share capital fills rows 3 to 6. Conversion.Val turns each field into a number
            // before it is stored, so the cell gets a numeric value. For a text field such as
            // "2500000", the cell receives 2500000.
            sprBalanceSheet_Sheet1.Cells[3, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.Authorised);
            sprBalanceSheet_Sheet1.Cells[4, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.IssuedSubsPaidUp);
            sprBalanceSheet_Sheet1.Cells[5, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.SubscribedNotFullyPaid);
            // TotShareCapital is copied from the return, not summed from rows 3 to 5. The sheet
            // shows the total the return carries even if its parts differ.
            sprBalanceSheet_Sheet1.Cells[6, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.TotShareCapital);
            // Reserves and surplus start at row 8. Row 7 is left untouched, as is every row this
            // method skips between groups.
            sprBalanceSheet_Sheet1.Cells[8, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapResr);
            sprBalanceSheet_Sheet1.Cells[9, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapRedempResr);
            sprBalanceSheet_Sheet1.Cells[10, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.SecurPremResr);
            sprBalanceSheet_Sheet1.Cells[11, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.DebunRedResr);
            sprBalanceSheet_Sheet1.Cells[12, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.RevResr);
            sprBalanceSheet_Sheet1.Cells[13, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.ShareOptOSAmount);
            // Other reserves can have several entries, so they go to dtBS_OthReserve instead of
            // the sheet. When the list is null the loop is skipped, and an empty list adds no
            // rows.
            if (!Information.IsNothing(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls))
            {
                // Each entry adds one new row. The table is not cleared in this method, so
                // importing the same return twice appends the same details a second time.
                foreach (var item in ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls)
                {
                    // NewRow returns a detached row with the table's schema. Each column name set
                    // below must exist in dtBS_OthReserve, or the indexer throws
                    // ArgumentException.
                    DataRow dtRow = dtBS_OthReserve.NewRow();
                    // AssesseeNo and AY are read from shared state in TPITRMod1. They must already
                    // hold the current return's values, otherwise the detail rows carry whatever
                    // those fields held before.
                    dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtRow["AY"] = TPITRMod1.strAY;
                    // Description is the Tag of row 14, column 3. Row 14 is the same row that
                    // receives OtherResrvTotal below, which ties each detail row to that sheet
                    // line.
                    dtRow["Description"] = sprBalanceSheet_Sheet1.Cells[14, 3].Tag;
                    dtRow["Col1"] = item.Nature;
                    // Amount is stored as the item holds it, without Conversion.Val, unlike the
                    // values written to sheet cells.
                    dtRow["Col2"] = item.Amount;
                    // ITRType is fixed to "ITR-6" for every row added here.
                    dtRow["ITRType"] = "ITR-6";
                    // The row becomes part of dtBS_OthReserve only at this call. A row that is
                    // never added is not visible in the table.
                    dtBS_OthReserve.Rows.Add(dtRow);                    
                }
            }
            // Row 14 gets the reported total of other reserves, not a sum of the detail rows added
            // above. With two entries of 100 and 50 and a reported total of 200, the cell shows
            // 200.
            sprBalanceSheet_Sheet1.Cells[14, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvTotal);
            sprBalanceSheet_Sheet1.Cells[15, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.PLAccount);
            sprBalanceSheet_Sheet1.Cells[16, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.TotResrNSurp);
            // Rows 17 and 18 close the shareholders' fund group. Row 18 is the group total as
            // stated in the return.
            sprBalanceSheet_Sheet1.Cells[17, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.MoneyRecvdAgainstShares);
            sprBalanceSheet_Sheet1.Cells[18, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.TotShareHolderFund);
            // Share application money pending allotment fills rows 20 to 22: PendingLtOneYr,
            // PendingMtOneYr, then Total.
            sprBalanceSheet_Sheet1.Cells[20, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingLtOneYr);
            sprBalanceSheet_Sheet1.Cells[21, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingMtOneYr);
            sprBalanceSheet_Sheet1.Cells[22, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.Total);
            // Long-term borrowings begin at row 26, and rows 23 to 25 are not written. Bonds and
            // debentures take rows 26 to 28: ForeignCurrency, Rupee, then Total.
            sprBalanceSheet_Sheet1.Cells[26, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.ForeignCurrency);
            sprBalanceSheet_Sheet1.Cells[27, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Rupee);
            sprBalanceSheet_Sheet1.Cells[28, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Total);
            // For term loans, the foreign-currency amount goes in row 30. The rupee loans'
            // FromBanks, FromOthers and Total go in rows 32 to 34, and row 31 is skipped.
            sprBalanceSheet_Sheet1.Cells[30, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.ForeignCurrency);
            sprBalanceSheet_Sheet1.Cells[32, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromBanks);
            sprBalanceSheet_Sheet1.Cells[33, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromOthers);
            sprBalanceSheet_Sheet1.Cells[34, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.Total);
            // Row 35 takes TotalTermLoans from the return, independent of rows 30 and 34.
            sprBalanceSheet_Sheet1.Cells[35, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.TotalTermLoans);
            // Rows 36 to 41 hold the remaining long-term borrowing lines, and row 42 their
            // reported total.
            sprBalanceSheet_Sheet1.Cells[36, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DeferredPymtLiabilities);
            sprBalanceSheet_Sheet1.Cells[37, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DepositsFrmRelatedParties);
            sprBalanceSheet_Sheet1.Cells[38, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OtherDeposits);
            sprBalanceSheet_Sheet1.Cells[39, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[40, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OthersLoanAdv);
            sprBalanceSheet_Sheet1.Cells[41, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LongTermMaturities);
            sprBalanceSheet_Sheet1.Cells[42, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TotalLTBorrowings);
            // Net deferred tax liability sits alone in row 43, between the borrowings total and
            // the other long-term liabilities at rows 45 to 47.
            sprBalanceSheet_Sheet1.Cells[43, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.NetDefferedTaxLiability);
            sprBalanceSheet_Sheet1.Cells[45, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TradePayables);
            sprBalanceSheet_Sheet1.Cells[46, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.Others);
            sprBalanceSheet_Sheet1.Cells[47, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TotalOthLtLiabilities);
            // Long-term provisions occupy rows 49 to 51. Row 52 then takes TotalNonCurrLiabilites,
            // the total for the whole non-current block.
            sprBalanceSheet_Sheet1.Cells[49, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.ProvEmpBenefits);
            sprBalanceSheet_Sheet1.Cells[50, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Others);
            sprBalanceSheet_Sheet1.Cells[51, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Total);
            sprBalanceSheet_Sheet1.Cells[52, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.TotalNonCurrLiabilites);
            // Current liabilities start at row 56. Loans repayable on demand fill rows 56 to 60:
            // four lender lines, then their total.
            sprBalanceSheet_Sheet1.Cells[56, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FromBanks);
            sprBalanceSheet_Sheet1.Cells[57, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FrmNonBanking);
            sprBalanceSheet_Sheet1.Cells[58, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.OthFinanceInst);
            sprBalanceSheet_Sheet1.Cells[59, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.Others);
            sprBalanceSheet_Sheet1.Cells[60, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand);
            // Rows 61 to 64 hold the remaining short-term borrowing lines, and row 65 their
            // reported total.
            sprBalanceSheet_Sheet1.Cells[61, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.DepositsFrmRelatedParties);
            sprBalanceSheet_Sheet1.Cells[62, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[63, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthLoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[64, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthDeposits);
            sprBalanceSheet_Sheet1.Cells[65, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.TotShortTrmBorrowings);
            // Trade payables use rows 67 to 69: OSMoreThanOneYr, Others, then TotalTradePayables.
            sprBalanceSheet_Sheet1.Cells[67, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.OSMoreThanOneYr);
            sprBalanceSheet_Sheet1.Cells[68, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.Others);
            sprBalanceSheet_Sheet1.Cells[69, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.TotalTradePayables);
            // Other current liabilities run from row 71 to row 81: ten itemised lines in rows 71
            // to 80, then the total in row 81.
            sprBalanceSheet_Sheet1.Cells[71, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatOnLTDebt);
            sprBalanceSheet_Sheet1.Cells[72, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatFinanceOblg);
            sprBalanceSheet_Sheet1.Cells[73, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterestNotDue);
            sprBalanceSheet_Sheet1.Cells[74, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterest);
            sprBalanceSheet_Sheet1.Cells[75, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.IncRecvdAdvance);
            sprBalanceSheet_Sheet1.Cells[76, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidDividend);
            sprBalanceSheet_Sheet1.Cells[77, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AppMonyRecvdAllotSecurities);
            sprBalanceSheet_Sheet1.Cells[78, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatDeposits);
            sprBalanceSheet_Sheet1.Cells[79, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatureDebenture);
            sprBalanceSheet_Sheet1.Cells[80, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.OthPayables);
            sprBalanceSheet_Sheet1.Cells[81, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.TotOthCurrLiabilities);
            // Short-term provisions go in rows 83 and 84, then in rows 86 to 88, and row 85 is not
            // written by this method. Row 89 holds their total.
            sprBalanceSheet_Sheet1.Cells[83, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.EmpBenefitProv);
            sprBalanceSheet_Sheet1.Cells[84, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ITProvision);
            sprBalanceSheet_Sheet1.Cells[86, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ProposedDividend);
            sprBalanceSheet_Sheet1.Cells[87, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TaxOnDividend);
            sprBalanceSheet_Sheet1.Cells[88, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.OthProvision);
            sprBalanceSheet_Sheet1.Cells[89, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TotShortTermProvisions);
            // Row 90 is the total of current liabilities and provisions. Row 91 is the total of
            // equity and liabilities. Both are copied, not computed, so the sheet can differ from
            // the assets total written to row 184.
            sprBalanceSheet_Sheet1.Cells[90, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TotCurrLiabilitiesProvision);
            sprBalanceSheet_Sheet1.Cells[91, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.TotEquityAndLiabilities);
            // The assets side begins at row 96. Tangible fixed assets use rows 96 to 99:
            // GrossBlock, Depreciation, ImpairmentLosses, NetBlock.
            sprBalanceSheet_Sheet1.Cells[96, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[97, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.Depreciation);
            sprBalanceSheet_Sheet1.Cells[98, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.ImpairmentLosses);
            sprBalanceSheet_Sheet1.Cells[99, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.NetBlock);
            // Intangible fixed assets use rows 101 to 104, with Amortization where the tangible
            // rows have Depreciation. Row 100 is skipped.
            sprBalanceSheet_Sheet1.Cells[101, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[102, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.Amortization);
            sprBalanceSheet_Sheet1.Cells[103, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.ImpairmentLosses);
            sprBalanceSheet_Sheet1.Cells[104, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.NetBlock);
            // CapWrkProg, IntangibleAssetUnDev and TotFixedAsset take rows 105 to 107.
            sprBalanceSheet_Sheet1.Cells[105, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.CapWrkProg);
            sprBalanceSheet_Sheet1.Cells[106, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.IntangibleAssetUnDev);
            sprBalanceSheet_Sheet1.Cells[107, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.TotFixedAsset);
            // Non-current investments begin with InvInProperty in row 109 and equity instruments
            // in rows 111 to 113. The other investment classes follow in rows 114 to 119, and the
            // reported total goes in row 120.
            sprBalanceSheet_Sheet1.Cells[109, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvInProperty);
            sprBalanceSheet_Sheet1.Cells[111, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.ListedEquities);
            sprBalanceSheet_Sheet1.Cells[112, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.UnListedEquities);
            sprBalanceSheet_Sheet1.Cells[113, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.Total);
            sprBalanceSheet_Sheet1.Cells[114, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.PreferenceShares);
            sprBalanceSheet_Sheet1.Cells[115, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.GovtOrTrustSecurities);
            sprBalanceSheet_Sheet1.Cells[116, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.DebenturesOrBonds);
            sprBalanceSheet_Sheet1.Cells[117, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.MutualFunds);
            sprBalanceSheet_Sheet1.Cells[118, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvstmntInPrtnrShipFirm);
            sprBalanceSheet_Sheet1.Cells[119, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.OtherInvstmnts);
            sprBalanceSheet_Sheet1.Cells[120, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.TotNonCurrInvstmnts);
            // Row 121 holds net deferred tax assets, the asset-side counterpart of row 43.
            sprBalanceSheet_Sheet1.Cells[121, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NetDeferredTaxAssets);
            // Long-term loans and advances fill rows 123 to 127. Their LTLoanAdvDtls breakdown
            // follows in rows 129 to 131, and row 128 is skipped.
            sprBalanceSheet_Sheet1.Cells[123, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.CapitalAdv);
            sprBalanceSheet_Sheet1.Cells[124, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.SecurityDeposits);
            sprBalanceSheet_Sheet1.Cells[125, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LoanAdvRelatedParties);
            sprBalanceSheet_Sheet1.Cells[126, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.OthLoanAdv);
            sprBalanceSheet_Sheet1.Cells[127, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.TotLTLoanAdv);
            sprBalanceSheet_Sheet1.Cells[129, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.BusOrProf);
            sprBalanceSheet_Sheet1.Cells[130, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.NotForBusOrProf);
            sprBalanceSheet_Sheet1.Cells[131, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.ShareHolderUs2_22);
            // Other non-current assets start with the long-term trade receivables in rows 134 to
            // 137. Others, Total and NonCurrAssetUs2_22 follow in rows 138 to 140.
            sprBalanceSheet_Sheet1.Cells[134, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Secured);
            sprBalanceSheet_Sheet1.Cells[135, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Unsecured);
            sprBalanceSheet_Sheet1.Cells[136, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Doubtful);
            sprBalanceSheet_Sheet1.Cells[137, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.TotOthNonCurrAssets);
            sprBalanceSheet_Sheet1.Cells[138, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Others);
            sprBalanceSheet_Sheet1.Cells[139, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Total);
            sprBalanceSheet_Sheet1.Cells[140, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.NonCurrAssetUs2_22);
            // Row 141 takes TotNonCurrAssets for the whole non-current assets block.
            sprBalanceSheet_Sheet1.Cells[141, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.TotNonCurrAssets);
            // Current investments fill rows 145 to 153, in the same order as the non-current
            // investments at rows 111 to 119. There is no InvInProperty line before them.
            sprBalanceSheet_Sheet1.Cells[145, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.ListedEquities);
            sprBalanceSheet_Sheet1.Cells[146, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.UnListedEquities);
            sprBalanceSheet_Sheet1.Cells[147, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.Total);
            sprBalanceSheet_Sheet1.Cells[148, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.PreferenceShares);
            sprBalanceSheet_Sheet1.Cells[149, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.GovtOrTrustSecurities);
            sprBalanceSheet_Sheet1.Cells[150, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.DebenturesOrBonds);
            sprBalanceSheet_Sheet1.Cells[151, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.MutualFunds);
            sprBalanceSheet_Sheet1.Cells[152, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.InvstmntInPrtnrShipFirm);
            sprBalanceSheet_Sheet1.Cells[153, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.OtherInvstmnts);
            // Inventories use rows 156 to 163: seven categories, then TotInventries.
            sprBalanceSheet_Sheet1.Cells[156, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.RawMatl);
            sprBalanceSheet_Sheet1.Cells[157, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.WorkInProgress);
            sprBalanceSheet_Sheet1.Cells[158, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.FinOrTradGood);
            sprBalanceSheet_Sheet1.Cells[159, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StkInTrade);
            sprBalanceSheet_Sheet1.Cells[160, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StoresConsumables);
            sprBalanceSheet_Sheet1.Cells[161, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.LooseTools);
            sprBalanceSheet_Sheet1.Cells[162, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.Others);
            sprBalanceSheet_Sheet1.Cells[163, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.TotInventries);
            // Trade receivables take rows 165 to 167. Cash and cash equivalents follow in rows 169
            // to 173, with their total last.
            sprBalanceSheet_Sheet1.Cells[165, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.OSMoreThanSixMonths);
            sprBalanceSheet_Sheet1.Cells[166, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.Others);
            sprBalanceSheet_Sheet1.Cells[167, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.TotalTradeReceivables);
            sprBalanceSheet_Sheet1.Cells[169, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.BalWithBanks);
            sprBalanceSheet_Sheet1.Cells[170, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.ChequesDrafts);
            sprBalanceSheet_Sheet1.Cells[171, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.CashInHand);
            sprBalanceSheet_Sheet1.Cells[172, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.Others);
            sprBalanceSheet_Sheet1.Cells[173, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents);
            // Short-term loans and advances fill rows 175 to 177. Their STLoanAdvDtls breakdown,
            // in the same three fields as LTLoanAdvDtls, fills rows 179 to 181.
            sprBalanceSheet_Sheet1.Cells[175, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.LoanAdv);
            sprBalanceSheet_Sheet1.Cells[176, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.Others);
            sprBalanceSheet_Sheet1.Cells[177, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.TotShrtTermLoans);
            sprBalanceSheet_Sheet1.Cells[179, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.BusOrProf);
            sprBalanceSheet_Sheet1.Cells[180, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.NotForBusOrProf);
            sprBalanceSheet_Sheet1.Cells[181, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.ShareHolderUs2_22);
            // Row 182 holds other current assets, and row 183 the current-assets total.
            sprBalanceSheet_Sheet1.Cells[182, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.OtherCurrAssets);
            sprBalanceSheet_Sheet1.Cells[183, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotCurrAssets);
            // Row 184, the last row written, receives TotalAssets straight from the return. It is
            // not checked against row 91 or recomputed from the rows above.
            sprBalanceSheet_Sheet1.Cells[184, col].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.TotalAssets);
        }
    }
}
