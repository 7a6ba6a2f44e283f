/*
 * Fills the balance-sheet grid of the ITR-6 form from a return object that has already been
 * parsed. Each figure under PARTA_BSFor6FrmAY13 is passed through Conversion.Val and written to a
 * fixed row of column 5 of sprBalanceSheet_Sheet1, first equity and liabilities and then assets.
 * The one list-valued item, the other-reserve details, goes into the form's dtBS_OthReserve table
 * instead, one new row per entry, keyed by the assessee number and year held in TPITRMod1. Totals
 * are copied from the source as given, not summed from the rows above them. The hard-coded row
 * indexes must match the sheet layout, so moving a row in the sheet means changing its index here.
 */
#pragma warning disable 1591

using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only reads from ITR6 and never reassigns it, so the caller's reference is the same after
        /// the call. Every intermediate object on each path, such as EquityAndLiablities,
        /// ShareHolderFund or LongTermBorrowings, must be non-null; otherwise that assignment
        /// throws NullReferenceException. In that case the cells written before it keep their new
        /// values and the later cells keep their old ones. Only OtherResrvDtls is tested for null.
        /// </summary>
        private void ImportPARTA_BS(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Every cell written below uses this column. Column 3 is only read, inside the reserve
            // loop, so changing this value moves the whole import without touching the labels.
            short iCol = 5;
            // Conversion.Val reads the leading numeric part of the value's text and returns a
            // double, with "." as the decimal point whatever the current culture. For example,
            // "1500000" gives 1500000, "12.5x" gives 12.5, and text with no leading number gives
            // 0. A malformed figure therefore shows up as 0 in the grid.
            sprBalanceSheet_Sheet1.Cells[3, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.Authorised);
            sprBalanceSheet_Sheet1.Cells[4, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.IssuedSubsPaidUp);
            sprBalanceSheet_Sheet1.Cells[5, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.SubscribedNotFullyPaid);
            // The total row takes TotShareCapital as stored. Rows 3 to 5 are not added up, so if
            // the source's parts and total disagree, the sheet shows the source total.
            sprBalanceSheet_Sheet1.Cells[6, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.TotShareCapital);

            // Row 7, between share capital and reserves, is not written. Rows this method skips
            // keep whatever the sheet already holds.
            sprBalanceSheet_Sheet1.Cells[8, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapResr);
            sprBalanceSheet_Sheet1.Cells[9, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapRedempResr);
            sprBalanceSheet_Sheet1.Cells[10, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.SecurPremResr);
            sprBalanceSheet_Sheet1.Cells[11, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.DebunRedResr);
            sprBalanceSheet_Sheet1.Cells[12, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.RevResr);
            sprBalanceSheet_Sheet1.Cells[13, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.ShareOptOSAmount);
            // The other-reserve details are a variable-length list, so they go to a table rather
            // than to fixed cells. A null list is skipped by this check, and an empty list adds no
            // rows. The method does not clear dtBS_OthReserve, so rows already there remain, and
            // running the import twice without clearing gives two copies of each entry.
            if (!Information.IsNothing(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls))
            {
                foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.ResrNSurpJSon.OtherResrvDtlsJson result in ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls)
                {
                    // NewRow gives a row with the table's columns, but it does not belong to the
                    // table until Rows.Add at the end of the loop body. Assigning to a column name
                    // the table lacks throws ArgumentException.
                    var dr = this.dtBS_OthReserve.NewRow();
                    // Ties each detail row to the current assessee and year through module-level
                    // values. Those values must be set before the import runs, and they are read
                    // afresh on each pass.
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    // The description is the Tag of column 3 on row 14. That is the same row whose
                    // column 5 receives OtherResrvTotal just after the loop, which links the
                    // detail rows to that line of the sheet.
                    dr["Description"] = sprBalanceSheet_Sheet1.Cells[14, 3].Tag;
                    dr["Col1"] = result.Nature;
                    // Nature and Amount are stored as they come, without Conversion.Val, unlike
                    // the grid cells. Their conversion is left to the data types of the table's
                    // columns.
                    dr["Col2"] = result.Amount;
                    // A fixed marker that sets these rows apart as ones produced by this ITR-6
                    // import.
                    dr["ITRType"] = "ITR-6";
                    dtBS_OthReserve.Rows.Add(dr);
                }
            }
            // Row 14 gets the source's OtherResrvTotal, not the sum of the Amount values added
            // above. The two can differ if the source file's figures do.
            sprBalanceSheet_Sheet1.Cells[14, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvTotal);
            sprBalanceSheet_Sheet1.Cells[15, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.PLAccount);
            sprBalanceSheet_Sheet1.Cells[16, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.TotResrNSurp);

            // Rows 17 and 18 close the shareholders' funds block. Row 18 takes TotShareHolderFund
            // from the source rather than adding rows 6, 16 and 17.
            sprBalanceSheet_Sheet1.Cells[17, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.MoneyRecvdAgainstShares);
            sprBalanceSheet_Sheet1.Cells[18, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.TotShareHolderFund);

            // Row 19 is not written. Pending share application money fills rows 20 to 22: two
            // parts, then the source's Total.
            sprBalanceSheet_Sheet1.Cells[20, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingLtOneYr);
            sprBalanceSheet_Sheet1.Cells[21, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingMtOneYr);
            sprBalanceSheet_Sheet1.Cells[22, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.Total);

            // Rows 23 to 25 are not written, and long-term borrowings begin at row 26. Each
            // sub-block lists its parts and then its total, starting with bonds and debentures in
            // rows 26 to 28.
            sprBalanceSheet_Sheet1.Cells[26, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.ForeignCurrency);
            sprBalanceSheet_Sheet1.Cells[27, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Rupee);
            sprBalanceSheet_Sheet1.Cells[28, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Total);

            // Term loans are split. The foreign-currency amount takes row 30 alone, and rupee
            // loans take rows 32 to 34 with their own total at 34. Rows 29 and 31 are not written.
            sprBalanceSheet_Sheet1.Cells[30, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.ForeignCurrency);

            sprBalanceSheet_Sheet1.Cells[32, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromBanks);
            sprBalanceSheet_Sheet1.Cells[33, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromOthers);
            sprBalanceSheet_Sheet1.Cells[34, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.Total);
            // TotalTermLoans in row 35 sits one level up from the rupee-loan total in row 34,
            // under TermLoans rather than RupeeLoans.
            sprBalanceSheet_Sheet1.Cells[35, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.TotalTermLoans);

            // Rows 36 to 41 are single items read straight from LongTermBorrowings, and row 42
            // takes its total, TotalLTBorrowings.
            sprBalanceSheet_Sheet1.Cells[36, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DeferredPymtLiabilities);
            sprBalanceSheet_Sheet1.Cells[37, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DepositsFrmRelatedParties);
            sprBalanceSheet_Sheet1.Cells[38, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OtherDeposits);

            sprBalanceSheet_Sheet1.Cells[39, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[40, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OthersLoanAdv);
            sprBalanceSheet_Sheet1.Cells[41, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LongTermMaturities);
            sprBalanceSheet_Sheet1.Cells[42, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TotalLTBorrowings);

            // A single value with no sub-block, read directly from NonCurrLiabilities.
            sprBalanceSheet_Sheet1.Cells[43, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.NetDefferedTaxLiability);

            // Other long-term liabilities fill rows 45 to 47, with row 44 left unwritten.
            // Long-term provisions follow in rows 49 to 51.
            sprBalanceSheet_Sheet1.Cells[45, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TradePayables);
            sprBalanceSheet_Sheet1.Cells[46, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.Others);
            sprBalanceSheet_Sheet1.Cells[47, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TotalOthLtLiabilities);

            sprBalanceSheet_Sheet1.Cells[49, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.ProvEmpBenefits);
            sprBalanceSheet_Sheet1.Cells[50, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Others);
            sprBalanceSheet_Sheet1.Cells[51, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Total);

            // Row 52 takes the source's total of non-current liabilities. Nothing here checks it
            // against rows 42, 43, 47 and 51.
            sprBalanceSheet_Sheet1.Cells[52, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.TotalNonCurrLiabilites);

            // Current liabilities start at row 56, and rows 53 to 55 are not written. Loans
            // repayable on demand list four sources, with the source's total in row 60.
            sprBalanceSheet_Sheet1.Cells[56, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FromBanks);
            sprBalanceSheet_Sheet1.Cells[57, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FrmNonBanking);
            sprBalanceSheet_Sheet1.Cells[58, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.OthFinanceInst);
            sprBalanceSheet_Sheet1.Cells[59, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.Others);
            sprBalanceSheet_Sheet1.Cells[60, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand);

            // Rows 61 to 64 are further short-term borrowing items read from ShortTrmBorrowings,
            // and row 65 takes their total.
            sprBalanceSheet_Sheet1.Cells[61, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.DepositsFrmRelatedParties);

            sprBalanceSheet_Sheet1.Cells[62, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[63, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthLoansAndAdv);
            sprBalanceSheet_Sheet1.Cells[64, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthDeposits);
            sprBalanceSheet_Sheet1.Cells[65, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.TotShortTrmBorrowings);

            // Trade payables fill rows 67 to 69: the amount outstanding over a year, others, and
            // the source's total.
            sprBalanceSheet_Sheet1.Cells[67, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.OSMoreThanOneYr);
            sprBalanceSheet_Sheet1.Cells[68, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.Others);
            sprBalanceSheet_Sheet1.Cells[69, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.TotalTradePayables);

            // Other current liabilities fill eleven consecutive rows, 71 to 81: ten items and then
            // TotOthCurrLiabilities as the last.
            sprBalanceSheet_Sheet1.Cells[71, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatOnLTDebt);
            sprBalanceSheet_Sheet1.Cells[72, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatFinanceOblg);
            sprBalanceSheet_Sheet1.Cells[73, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterestNotDue);
            sprBalanceSheet_Sheet1.Cells[74, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterest);
            sprBalanceSheet_Sheet1.Cells[75, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.IncRecvdAdvance);
            sprBalanceSheet_Sheet1.Cells[76, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidDividend);
            sprBalanceSheet_Sheet1.Cells[77, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AppMonyRecvdAllotSecurities);
            sprBalanceSheet_Sheet1.Cells[78, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatDeposits);
            sprBalanceSheet_Sheet1.Cells[79, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatureDebenture);
            sprBalanceSheet_Sheet1.Cells[80, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.OthPayables);
            sprBalanceSheet_Sheet1.Cells[81, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.TotOthCurrLiabilities);

            // Short-term provisions fill rows 83 and 84, then rows 86 and 87 for the dividend
            // items, leaving row 85 unwritten. The block ends with row 88 and the total in row 89.
            sprBalanceSheet_Sheet1.Cells[83, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.EmpBenefitProv);
            sprBalanceSheet_Sheet1.Cells[84, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ITProvision);

            sprBalanceSheet_Sheet1.Cells[86, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ProposedDividend);
            sprBalanceSheet_Sheet1.Cells[87, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TaxOnDividend);

            sprBalanceSheet_Sheet1.Cells[88, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.OthProvision);

            sprBalanceSheet_Sheet1.Cells[89, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TotShortTermProvisions);

            // Row 90 is the total of current liabilities and provisions, and row 91 the grand
            // total of equity and liabilities. Both come from the source as given, and neither is
            // compared with TotalAssets in row 184.
            sprBalanceSheet_Sheet1.Cells[90, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TotCurrLiabilitiesProvision);

            sprBalanceSheet_Sheet1.Cells[91, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.TotEquityAndLiabilities);

            // Assets start at row 96, and rows 92 to 95 are not written. For tangible assets, the
            // net block in row 99 is the source's NetBlock, not a computed figure. For example, a
            // gross block of 1000 with depreciation of 300 and no impairment shows 700 only if the
            // source states 700.
            sprBalanceSheet_Sheet1.Cells[96, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[97, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.Depreciation);
            sprBalanceSheet_Sheet1.Cells[98, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.ImpairmentLosses);
            sprBalanceSheet_Sheet1.Cells[99, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.NetBlock);

            // Intangible assets use the same four-row shape in rows 101 to 104, with Amortization
            // in the place that Depreciation takes for tangible assets.
            sprBalanceSheet_Sheet1.Cells[101, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[102, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.Amortization);
            sprBalanceSheet_Sheet1.Cells[103, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.ImpairmentLosses);
            sprBalanceSheet_Sheet1.Cells[104, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.NetBlock);

            // Rows 105 to 107 finish fixed assets, and row 107 takes the source's TotFixedAsset.
            sprBalanceSheet_Sheet1.Cells[105, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.CapWrkProg);
            sprBalanceSheet_Sheet1.Cells[106, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.IntangibleAssetUnDev);
            sprBalanceSheet_Sheet1.Cells[107, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.TotFixedAsset);

            // Non-current investments start at row 109. Row 110 is not written, and equity
            // instruments take rows 111 to 113 with their own total.
            sprBalanceSheet_Sheet1.Cells[109, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvInProperty);

            sprBalanceSheet_Sheet1.Cells[111, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.ListedEquities);
            sprBalanceSheet_Sheet1.Cells[112, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.UnListedEquities);
            sprBalanceSheet_Sheet1.Cells[113, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.Total);

            // The remaining non-current investment classes take rows 114 to 119, and row 120 takes
            // their total as given.
            sprBalanceSheet_Sheet1.Cells[114, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.PreferenceShares);
            sprBalanceSheet_Sheet1.Cells[115, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.GovtOrTrustSecurities);
            sprBalanceSheet_Sheet1.Cells[116, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.DebenturesOrBonds);
            sprBalanceSheet_Sheet1.Cells[117, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.MutualFunds);
            sprBalanceSheet_Sheet1.Cells[118, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvstmntInPrtnrShipFirm);
            sprBalanceSheet_Sheet1.Cells[119, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.OtherInvstmnts);
            sprBalanceSheet_Sheet1.Cells[120, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.TotNonCurrInvstmnts);

            // A single value with no sub-block, read directly from NonCurrAssets.
            sprBalanceSheet_Sheet1.Cells[121, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NetDeferredTaxAssets);

            // Long-term loans and advances fill rows 123 to 127, with TotLTLoanAdv in row 127.
            sprBalanceSheet_Sheet1.Cells[123, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.CapitalAdv);
            sprBalanceSheet_Sheet1.Cells[124, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.SecurityDeposits);
            sprBalanceSheet_Sheet1.Cells[125, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LoanAdvRelatedParties);
            sprBalanceSheet_Sheet1.Cells[126, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.OthLoanAdv);
            sprBalanceSheet_Sheet1.Cells[127, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.TotLTLoanAdv);

            // Rows 129 to 131 read the nested LTLoanAdvDtls object, so it must be non-null as
            // well. These rows are written below the total row 127.
            sprBalanceSheet_Sheet1.Cells[129, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.BusOrProf);
            sprBalanceSheet_Sheet1.Cells[130, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.NotForBusOrProf);
            sprBalanceSheet_Sheet1.Cells[131, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.ShareHolderUs2_22);

            // Long-term trade receivables fill rows 134 to 137. Row 137 is filled from the field
            // TotOthNonCurrAssets, which sits inside LTTradeReceivables.
            sprBalanceSheet_Sheet1.Cells[134, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Secured);
            sprBalanceSheet_Sheet1.Cells[135, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Unsecured);
            sprBalanceSheet_Sheet1.Cells[136, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Doubtful);
            sprBalanceSheet_Sheet1.Cells[137, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.TotOthNonCurrAssets);

            // Rows 138 to 140 read OthNonCurrAssets directly. NonCurrAssetUs2_22 goes into row
            // 140, after the Total in row 139.
            sprBalanceSheet_Sheet1.Cells[138, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Others);
            sprBalanceSheet_Sheet1.Cells[139, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Total);
            sprBalanceSheet_Sheet1.Cells[140, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.NonCurrAssetUs2_22);

            // Row 141 takes the source's total of non-current assets.
            sprBalanceSheet_Sheet1.Cells[141, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.TotNonCurrAssets);

            // Current assets start at row 145, with current investments in rows 145 to 153. Unlike
            // the non-current investments, this block copies no investment total, and rows 154 and
            // 155 are not written.
            sprBalanceSheet_Sheet1.Cells[145, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.ListedEquities);
            sprBalanceSheet_Sheet1.Cells[146, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.UnListedEquities);
            sprBalanceSheet_Sheet1.Cells[147, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.Total);

            sprBalanceSheet_Sheet1.Cells[148, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.PreferenceShares);
            sprBalanceSheet_Sheet1.Cells[149, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.GovtOrTrustSecurities);
            sprBalanceSheet_Sheet1.Cells[150, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.DebenturesOrBonds);
            sprBalanceSheet_Sheet1.Cells[151, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.MutualFunds);
            sprBalanceSheet_Sheet1.Cells[152, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.InvstmntInPrtnrShipFirm);
            sprBalanceSheet_Sheet1.Cells[153, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.OtherInvstmnts);

            // Inventories fill rows 156 to 163, with seven kinds of stock and then TotInventries
            // as given.
            sprBalanceSheet_Sheet1.Cells[156, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.RawMatl);
            sprBalanceSheet_Sheet1.Cells[157, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.WorkInProgress);
            sprBalanceSheet_Sheet1.Cells[158, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.FinOrTradGood);
            sprBalanceSheet_Sheet1.Cells[159, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StkInTrade);
            sprBalanceSheet_Sheet1.Cells[160, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StoresConsumables);
            sprBalanceSheet_Sheet1.Cells[161, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.LooseTools);
            sprBalanceSheet_Sheet1.Cells[162, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.Others);
            sprBalanceSheet_Sheet1.Cells[163, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.TotInventries);

            // Trade receivables fill rows 165 to 167: the amount outstanding over six months,
            // others, and the total.
            sprBalanceSheet_Sheet1.Cells[165, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.OSMoreThanSixMonths);
            sprBalanceSheet_Sheet1.Cells[166, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.Others);
            sprBalanceSheet_Sheet1.Cells[167, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.TotalTradeReceivables);

            // Cash and cash equivalents fill rows 169 to 173, with four parts and then the
            // source's total.
            sprBalanceSheet_Sheet1.Cells[169, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.BalWithBanks);
            sprBalanceSheet_Sheet1.Cells[170, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.ChequesDrafts);
            sprBalanceSheet_Sheet1.Cells[171, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.CashInHand);
            sprBalanceSheet_Sheet1.Cells[172, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.Others);
            sprBalanceSheet_Sheet1.Cells[173, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents);

            // Short-term loans and advances fill rows 175 to 177. Note that the parent object
            // TotShortTermLoanAdv holds the parts as well as TotShrtTermLoans.
            sprBalanceSheet_Sheet1.Cells[175, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.LoanAdv);
            sprBalanceSheet_Sheet1.Cells[176, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.Others);
            sprBalanceSheet_Sheet1.Cells[177, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.TotShrtTermLoans);

            // Uses the same three field names as the long-term details in rows 129 to 131, read
            // here from STLoanAdvDtls. That nested object must also be non-null.
            sprBalanceSheet_Sheet1.Cells[179, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.BusOrProf);
            sprBalanceSheet_Sheet1.Cells[180, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.NotForBusOrProf);
            sprBalanceSheet_Sheet1.Cells[181, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.ShareHolderUs2_22);
            // Row 182 holds other current assets as a single value, and row 183 takes the source's
            // TotCurrAssets.
            sprBalanceSheet_Sheet1.Cells[182, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.OtherCurrAssets);
            sprBalanceSheet_Sheet1.Cells[183, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotCurrAssets);

            // The last write. Row 184 takes TotalAssets from the top-level PARTA_BSFor6FrmAY13
            // object, not from Assets. Nothing here compares it with row 91's total of equity and
            // liabilities.
            sprBalanceSheet_Sheet1.Cells[184, iCol].Value = Conversion.Val(ITR6.PARTA_BSFor6FrmAY13.TotalAssets);
        }
    }
}
