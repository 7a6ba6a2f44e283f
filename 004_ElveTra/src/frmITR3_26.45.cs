/*
 * Copies the balance-sheet section of a parsed ITR-3 return into the balance-sheet spreadsheet,
 * writing each JSON amount as text into one fixed column at a hard-coded row. The mapping runs top
 * to bottom: sources of funds in rows 1–27, application of funds in rows 29–84, and the optional
 * no-books block in rows 86–89. Only the Advances group and the no-books group are checked for
 * null. Every other nested group is dereferenced directly, so the method expects them all to be
 * present in the parsed object.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    partial class frmITR3_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The parameter is only read here. Each sheet row is tied to one JSON property by its
        /// literal index, so inserting or moving a row in the sheet layout means renumbering every
        /// later assignment.
        /// </summary>
        private void ImportPartA_BS(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Every value lands in this one column, so changing it moves the whole import to
            // another column.
            int iCol = 6;

            // The sheet is fetched once into a local, and all writes below go through it.
            SheetView sheet = sprBalanceSheet_Sheet1;

            var partBS = ITR3.PARTA_BS;

            // Sources of funds
            var fundSrc = partBS.FundSrc;
            var propFund = fundSrc.PropFund;
            // Row 2 is never written by this method, so whatever the sheet already holds there is
            // left as is.
            sheet.Cells[1, iCol].Text = Conversions.ToString(propFund.PropCap);

            var resrNSurp = propFund.ResrNSurp;
            sheet.Cells[3, iCol].Text = Conversions.ToString(resrNSurp.RevResr);
            sheet.Cells[4, iCol].Text = Conversions.ToString(resrNSurp.CapResr);
            sheet.Cells[5, iCol].Text = Conversions.ToString(resrNSurp.StatResr);
            sheet.Cells[6, iCol].Text = Conversions.ToString(resrNSurp.OthResr);
            // Totals are copied from the JSON as given, not recomputed. TotResrNSurp in row 7 is
            // not the sum of rows 3–6, so a mismatched input shows up unchanged on the sheet.
            sheet.Cells[7, iCol].Text = Conversions.ToString(resrNSurp.TotResrNSurp);
            sheet.Cells[8, iCol].Text = Conversions.ToString(propFund.TotPropFund);

            var loanFunds = fundSrc.LoanFunds;
            var secrLoan = loanFunds.SecrLoan;
            // Secured loans fill rows 11 and 13–16. Rows 12 and 17 are skipped, so their contents
            // stay.
            sheet.Cells[11, iCol].Text = Conversions.ToString(secrLoan.ForeignCurrLoan);

            var rupeeLoan = secrLoan.RupeeLoan;
            sheet.Cells[13, iCol].Text = Conversions.ToString(rupeeLoan.FrmBank);
            sheet.Cells[14, iCol].Text = Conversions.ToString(rupeeLoan.FrmOthrs);
            sheet.Cells[15, iCol].Text = Conversions.ToString(rupeeLoan.TotRupeeLoan);
            sheet.Cells[16, iCol].Text = Conversions.ToString(secrLoan.TotSecrLoan);

            var unsecrLoan = loanFunds.UnsecrLoan;
            sheet.Cells[18, iCol].Text = Conversions.ToString(unsecrLoan.FrmBank);
            sheet.Cells[19, iCol].Text = Conversions.ToString(unsecrLoan.FrmOthrs);
            sheet.Cells[20, iCol].Text = Conversions.ToString(unsecrLoan.TotUnSecrLoan);
            sheet.Cells[21, iCol].Text = Conversions.ToString(loanFunds.TotLoanFund);
            // DeferredTax hangs directly off the sources of funds rather than off the loan groups.
            sheet.Cells[22, iCol].Text = Conversions.ToString(fundSrc.DeferredTax);

            // Advances may be absent. When it is null, rows 24–26 are not touched and keep any
            // text from an earlier import, since the method clears nothing.
            if (!Information.IsNothing(fundSrc.Advances))
            {
                sheet.Cells[24, iCol].Text = Conversions.ToString(fundSrc.Advances.FromPrsn);
                sheet.Cells[25, iCol].Text = Conversions.ToString(fundSrc.Advances.FromOthers);
                sheet.Cells[26, iCol].Text = Conversions.ToString(fundSrc.Advances.TotalAdvances);
            }
            // The grand total in row 27 is written whether or not Advances was present.
            sheet.Cells[27, iCol].Text = Conversions.ToString(fundSrc.TotFundSrc);

            // Application of funds
            var fundApply = partBS.FundApply;
            var fixedAsset = fundApply.FixedAsset;
            // Fixed assets use rows 29–33 contiguously, right after the row-27 total.
            sheet.Cells[29, iCol].Text = Conversions.ToString(fixedAsset.GrossBlock);
            sheet.Cells[30, iCol].Text = Conversions.ToString(fixedAsset.Depreciation);
            sheet.Cells[31, iCol].Text = Conversions.ToString(fixedAsset.NetBlock);
            sheet.Cells[32, iCol].Text = Conversions.ToString(fixedAsset.CapWrkProg);
            sheet.Cells[33, iCol].Text = Conversions.ToString(fixedAsset.TotFixedAsset);

            var investments = fundApply.Investments;
            var longTermInv = investments.LongTermInv;
            // Investments skip rows 34–35 and 39, giving long-term holdings in rows 36–38, trade
            // investments in rows 40–43 and the overall total in row 44.
            sheet.Cells[36, iCol].Text = Conversions.ToString(longTermInv.GovtOthSecQuoted);
            sheet.Cells[37, iCol].Text = Conversions.ToString(longTermInv.GovOthSecUnQoted);
            sheet.Cells[38, iCol].Text = Conversions.ToString(longTermInv.TotLongTermInv);

            var tradeInv = investments.TradeInv;
            sheet.Cells[40, iCol].Text = Conversions.ToString(tradeInv.EquityShares);
            sheet.Cells[41, iCol].Text = Conversions.ToString(tradeInv.PreferShares);
            sheet.Cells[42, iCol].Text = Conversions.ToString(tradeInv.Debenture);
            sheet.Cells[43, iCol].Text = Conversions.ToString(tradeInv.TotTradeInv);
            sheet.Cells[44, iCol].Text = Conversions.ToString(investments.TotInvestments);

            var currAssetLoanAdv = fundApply.CurrAssetLoanAdv;
            var currAsset = currAssetLoanAdv.CurrAsset;
            var inventories = currAsset.Inventories;
            // Inventories start at row 48 after rows 45–47 are skipped. Debtors, cash and other
            // current assets follow in rows 53–59, with row 54 left untouched.
            sheet.Cells[48, iCol].Text = Conversions.ToString(inventories.StoresConsumables);
            sheet.Cells[49, iCol].Text = Conversions.ToString(inventories.RawMatl);
            sheet.Cells[50, iCol].Text = Conversions.ToString(inventories.StkInProcess);
            sheet.Cells[51, iCol].Text = Conversions.ToString(inventories.FinOrTradGood);
            sheet.Cells[52, iCol].Text = Conversions.ToString(inventories.TotInventries);
            sheet.Cells[53, iCol].Text = Conversions.ToString(currAsset.SndryDebtors);

            var cashOrBankBal = currAsset.CashOrBankBal;
            sheet.Cells[55, iCol].Text = Conversions.ToString(cashOrBankBal.CashinHand);
            sheet.Cells[56, iCol].Text = Conversions.ToString(cashOrBankBal.BankBal);
            sheet.Cells[57, iCol].Text = Conversions.ToString(cashOrBankBal.TotCashOrBankBal);
            sheet.Cells[58, iCol].Text = Conversions.ToString(currAsset.OthCurrAsset);
            sheet.Cells[59, iCol].Text = Conversions.ToString(currAsset.TotCurrAsset);

            var loanAdv = currAssetLoanAdv.LoanAdv;
            sheet.Cells[61, iCol].Text = Conversions.ToString(loanAdv.AdvRecoverable);
            sheet.Cells[62, iCol].Text = Conversions.ToString(loanAdv.Deposits);
            sheet.Cells[63, iCol].Text = Conversions.ToString(loanAdv.BalWithRevAuth);
            sheet.Cells[64, iCol].Text = Conversions.ToString(loanAdv.TotLoanAdv);

            var currLiabilitiesProv = currAssetLoanAdv.CurrLiabilitiesProv;
            var currLiabilities = currLiabilitiesProv.CurrLiabilities;
            // Current liabilities and provisions sit under the same CurrAssetLoanAdv group as the
            // current assets, and they fill rows 68–79 after rows 65–67 are skipped.
            sheet.Cells[68, iCol].Text = Conversions.ToString(currLiabilities.SundryCred);
            sheet.Cells[69, iCol].Text = Conversions.ToString(currLiabilities.LiabForLeasedAsset);
            sheet.Cells[70, iCol].Text = Conversions.ToString(currLiabilities.AccrIntonLeasedAsset);
            sheet.Cells[71, iCol].Text = Conversions.ToString(currLiabilities.AccrIntNotDue);
            sheet.Cells[72, iCol].Text = Conversions.ToString(currLiabilities.TotCurrLiabilities);

            var provisions = currLiabilitiesProv.Provisions;
            sheet.Cells[74, iCol].Text = Conversions.ToString(provisions.ITProvision);
            sheet.Cells[75, iCol].Text = Conversions.ToString(provisions.ELSuperAnnGratProvision);
            sheet.Cells[76, iCol].Text = Conversions.ToString(provisions.OthProvision);
            sheet.Cells[77, iCol].Text = Conversions.ToString(provisions.TotProvisions);
            sheet.Cells[78, iCol].Text = Conversions.ToString(currLiabilitiesProv.TotCurrLiabilitiesProvision);
            // Net current assets is read from the JSON, not derived from rows 59, 64 and 78 on the
            // sheet.
            sheet.Cells[79, iCol].Text = Conversions.ToString(currAssetLoanAdv.NetCurrAsset);

            var miscAdjust = fundApply.MiscAdjust;
            // The miscellaneous adjustments in rows 80–83 and the total application of funds in
            // row 84 run contiguously with no gaps.
            sheet.Cells[80, iCol].Text = Conversions.ToString(miscAdjust.MiscExpndr);
            sheet.Cells[81, iCol].Text = Conversions.ToString(miscAdjust.DefTaxAsset);
            sheet.Cells[82, iCol].Text = Conversions.ToString(miscAdjust.AccumaltedLosses);
            sheet.Cells[83, iCol].Text = Conversions.ToString(miscAdjust.TotMiscAdjust);
            sheet.Cells[84, iCol].Text = Conversions.ToString(fundApply.TotFundApply);

            // No books of account maintained
            if (!Information.IsNothing(partBS.NoBooksOfAccBS))
            {
                // The no-books block is optional. Rows 86–89 are written only when it exists, and
                // otherwise they keep their previous contents.
                var noBooks = partBS.NoBooksOfAccBS;
                sheet.Cells[86, iCol].Text = Conversions.ToString(noBooks.TotSundryDbtAmt);
                sheet.Cells[87, iCol].Text = Conversions.ToString(noBooks.TotSundryCrdAmt);
                sheet.Cells[88, iCol].Text = Conversions.ToString(noBooks.TotStkInTradAmt);
                sheet.Cells[89, iCol].Text = Conversions.ToString(noBooks.CashBalAmt);
            }
        }
    }
}
