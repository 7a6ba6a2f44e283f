/*
 * Copies the balance-sheet part of a parsed ITR5 JSON object into column 7 of the balance-sheet
 * spreadsheet on this form, one cell per amount. Each amount goes through Val into a double and
 * then back into text before it is written. The fixed row indices tie each JSON field to one row
 * of the sheet, so the row layout of sprBalanceSheet_Sheet1 and these indices must change
 * together. The method only writes cells: it neither clears rows it does not map nor recomputes
 * any total, so each mapped row shows exactly what the JSON holds.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using BriteRex.API21;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Reads ITR5.PARTA_BS and writes it into the sheet; the ref parameter is only read here
        /// and never reassigned. Writes go from top to bottom. This matters when a nested object is
        /// null: the cells above the failing line are already filled when the exception stops the
        /// method.
        /// </summary>
        private void ImportPARTA_BS(ref ITR5Json ITR5)
        {
            // With no balance-sheet section the method returns before touching the sheet, so
            // column 7 keeps whatever figures it already holds; nothing here blanks it.
            if (Microsoft.VisualBasic.Information.IsNothing((object)ITR5.PARTA_BS)) return;

            // Every value lands in this one column index. FarPoint Spread indices are zero-based,
            // so 7 is the eighth column, and changing this value moves the whole import to another
            // column.
            short a = 7;
            // Every line below follows this pattern: Val turns the JSON value into a double, and
            // ToString turns it back into text, so 250000 is written as the text 250000. Row
            // indices 0, 1, 3, 11, 12 and several others further down are never written by this
            // method.
            sprBalanceSheet_Sheet1.Cells[2, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.PartnerOrMemberCap));
            // Rows 4 to 8 take the individual reserve lines and row 9 their total. The total comes
            // straight from TotResrNSurp and is not recomputed, so if the parts in the JSON don't
            // add up, the sheet shows the mismatch as is.
            sprBalanceSheet_Sheet1.Cells[4, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.RevResr));
            sprBalanceSheet_Sheet1.Cells[5, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CapResr));
            sprBalanceSheet_Sheet1.Cells[6, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.StatResr));
            sprBalanceSheet_Sheet1.Cells[7, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.OthResr));
            sprBalanceSheet_Sheet1.Cells[8, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CreditBalOfPLAccount));
            sprBalanceSheet_Sheet1.Cells[9, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.TotResrNSurp));
            // Row 10 takes the overall partner or member fund figure as given in the JSON, again
            // without summing rows 2 to 9.
            sprBalanceSheet_Sheet1.Cells[10, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.TotPartnerOrMemberFund));
            // Only PARTA_BS was null-checked, so FundSrc, LoanFunds, SecrLoan and RupeeLoan must
            // all be present. Otherwise this line or a later one throws a NullReferenceException.
            sprBalanceSheet_Sheet1.Cells[13, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.ForeignCurrLoan));
            // Rows 15 to 17 hold the secured rupee loan from banks, from others and their total,
            // and row 18 holds the secured total. Row 14, between the foreign-currency line and
            // these, is left untouched.
            sprBalanceSheet_Sheet1.Cells[15, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmBank));
            sprBalanceSheet_Sheet1.Cells[16, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmOthrs));
            sprBalanceSheet_Sheet1.Cells[17, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.TotRupeeLoan));
            sprBalanceSheet_Sheet1.Cells[18, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.TotSecrLoan));
            // Unsecured loans fill rows 20 to 26 and have one more rupee-loan line than the
            // secured block (FrmPersonSpcfdUs40A2b at row 23), so the two blocks are not a fixed
            // offset apart. Row 21 is skipped. The foreign-currency property here is
            // ForeignCurrencyLoans, not ForeignCurrLoan as on the secured side.
            sprBalanceSheet_Sheet1.Cells[20, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.ForeignCurrencyLoans));
            sprBalanceSheet_Sheet1.Cells[22, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmBank));
            sprBalanceSheet_Sheet1.Cells[23, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmPersonSpcfdUs40A2b));
            sprBalanceSheet_Sheet1.Cells[24, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmOthrs));
            sprBalanceSheet_Sheet1.Cells[25, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.TotRupeeLoan));
            sprBalanceSheet_Sheet1.Cells[26, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.TotUnSecrLoan));
            // Row 27 is the total of all loan funds and row 28 the deferred tax figure; both are
            // copied directly.
            sprBalanceSheet_Sheet1.Cells[27, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.LoanFunds.TotLoanFund));
            sprBalanceSheet_Sheet1.Cells[28, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.DeferredTax));
            // Advances sit at rows 30 to 32, after skipped row 29. The property on this object is
            // spelled FrmOthers, unlike FrmOthrs in the loan objects, so a line copied between
            // blocks needs its spelling adjusted.
            sprBalanceSheet_Sheet1.Cells[30, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.Advances.FrmPersonSpcfdUs40A2b));
            sprBalanceSheet_Sheet1.Cells[31, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.Advances.FrmOthers));
            sprBalanceSheet_Sheet1.Cells[32, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.Advances.TotalAdvances));
            // Row 33 closes the sources side with TotFundSrc. Rows 34 and 35 are skipped before
            // the application side begins at row 36.
            sprBalanceSheet_Sheet1.Cells[33, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundSrc.TotFundSrc));
            // Fixed assets fill rows 36 to 40. NetBlock at row 38 is the JSON's own figure, not
            // GrossBlock minus Depreciation worked out here: a return with gross 1000,
            // depreciation 150 and net block 800 shows 800 unchanged.
            sprBalanceSheet_Sheet1.Cells[36, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.FixedAsset.GrossBlock));
            sprBalanceSheet_Sheet1.Cells[37, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.FixedAsset.Depreciation));
            sprBalanceSheet_Sheet1.Cells[38, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.FixedAsset.NetBlock));
            sprBalanceSheet_Sheet1.Cells[39, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.FixedAsset.CapWrkProg));
            sprBalanceSheet_Sheet1.Cells[40, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.FixedAsset.TotFixedAsset));
            // Long-term investments begin at row 43 with property. After skipped row 44 come the
            // equity lines at 45 to 47, the other instruments at 48 to 52, and the long-term total
            // at 53.
            sprBalanceSheet_Sheet1.Cells[43, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.InvInProperty));
            sprBalanceSheet_Sheet1.Cells[45, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.ListedEquities));
            sprBalanceSheet_Sheet1.Cells[46, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.UnListedEquities));
            sprBalanceSheet_Sheet1.Cells[47, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.Total));
            sprBalanceSheet_Sheet1.Cells[48, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.PreferenceShares));
            sprBalanceSheet_Sheet1.Cells[49, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.GovtOrTrustSecurities));
            sprBalanceSheet_Sheet1.Cells[50, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.DebenturesOrBonds));
            sprBalanceSheet_Sheet1.Cells[51, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.MutualFunds));
            sprBalanceSheet_Sheet1.Cells[52, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.Others));
            sprBalanceSheet_Sheet1.Cells[53, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.LongTermInv.TotLongTermInv));
            // Short-term investments use the same instrument fields as the long-term block but
            // have no property line. Each short-term row sits 11 below its long-term counterpart:
            // MutualFunds is at 51 and 62, and the totals are at 53 and 64. Rows 54 and 55 are
            // untouched.
            sprBalanceSheet_Sheet1.Cells[56, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.ListedEquities));
            sprBalanceSheet_Sheet1.Cells[57, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.UnListedEquities));
            sprBalanceSheet_Sheet1.Cells[58, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.Total));
            sprBalanceSheet_Sheet1.Cells[59, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.PreferenceShares));
            sprBalanceSheet_Sheet1.Cells[60, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.GovtOrTrustSecurities));
            sprBalanceSheet_Sheet1.Cells[61, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.DebenturesOrBonds));
            sprBalanceSheet_Sheet1.Cells[62, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.MutualFunds));
            sprBalanceSheet_Sheet1.Cells[63, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.Others));
            sprBalanceSheet_Sheet1.Cells[64, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.TotShortTermInv));
            // Row 65 holds the combined investment total. Rows 66 to 68 are then skipped before
            // current assets.
            sprBalanceSheet_Sheet1.Cells[65, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.Investments.TotInvestments));
            // Current assets, loans and advances start here, with seven inventory lines at rows 69
            // to 75 and their total at 76. All of them are read through
            // CurrAssetLoanAdv.CurrAsset.Inventories, so each of those objects must be non-null.
            sprBalanceSheet_Sheet1.Cells[69, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.RawMatl));
            sprBalanceSheet_Sheet1.Cells[70, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.WorkInProgress));
            sprBalanceSheet_Sheet1.Cells[71, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.FinOrTradGood));
            sprBalanceSheet_Sheet1.Cells[72, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StkInTrade));
            sprBalanceSheet_Sheet1.Cells[73, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StoresConsumables));
            sprBalanceSheet_Sheet1.Cells[74, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.LooseTools));
            sprBalanceSheet_Sheet1.Cells[75, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.Others));
            sprBalanceSheet_Sheet1.Cells[76, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.TotInventries));
            // Sundry debtors fill rows 78 to 80 after skipped row 77. The property is spelled
            // OutstandindMorethanOneYr, and the creditor block below uses the same spelling.
            sprBalanceSheet_Sheet1.Cells[78, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.OutstandindMorethanOneYr));
            sprBalanceSheet_Sheet1.Cells[79, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.Others));
            sprBalanceSheet_Sheet1.Cells[80, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.TotalSundryDebtors));
            // Cash and bank balances take rows 82 to 85, with row 81 untouched. Other current
            // assets follow at 86 and the current-asset total at 87.
            sprBalanceSheet_Sheet1.Cells[82, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.BankBal));
            sprBalanceSheet_Sheet1.Cells[83, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.CashinHand));
            sprBalanceSheet_Sheet1.Cells[84, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.Others));
            sprBalanceSheet_Sheet1.Cells[85, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.TotCashOrBankBal));
            sprBalanceSheet_Sheet1.Cells[86, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.OthCurrAsset));
            sprBalanceSheet_Sheet1.Cells[87, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.TotCurrAsset));
            // Loans and advances sit at rows 89 to 92, after skipped row 88.
            sprBalanceSheet_Sheet1.Cells[89, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.AdvRecoverable));
            sprBalanceSheet_Sheet1.Cells[90, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.Deposits));
            sprBalanceSheet_Sheet1.Cells[91, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.BalWithRevAuth));
            sprBalanceSheet_Sheet1.Cells[92, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.TotLoanAdv));
            // Rows 94 and 95 split loans and advances into business and non-business purposes,
            // read from the LoanAdvIncluded child object, which must also exist. Row 93, between
            // the loan total and this split, is left as is.
            sprBalanceSheet_Sheet1.Cells[94, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.PurposeOFBusOrProf));
            sprBalanceSheet_Sheet1.Cells[95, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.NotForPurposeOFBusOrProf));
            // Row 96 is the total of current assets plus loans and advances as given in the JSON.
            sprBalanceSheet_Sheet1.Cells[96, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.TotCurrAssetLoanAdv));
            // Current liabilities are read through CurrLiabilitiesProv.CurrLiabilities, so both
            // objects must exist. Rows 97 to 99 are skipped. The creditor block at rows 100 to 102
            // mirrors the debtor block at 78 to 80, twenty-two rows lower.
            sprBalanceSheet_Sheet1.Cells[100, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.OutstandindMorethanOneYr));
            sprBalanceSheet_Sheet1.Cells[101, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.Others));
            sprBalanceSheet_Sheet1.Cells[102, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.TotalSundryCreditors));
            sprBalanceSheet_Sheet1.Cells[103, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.LiabForLeasedAsset));
            sprBalanceSheet_Sheet1.Cells[104, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntonLeasedAsset));
            sprBalanceSheet_Sheet1.Cells[105, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntNotDue));
            sprBalanceSheet_Sheet1.Cells[106, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.IncRecvdInAdv));
            sprBalanceSheet_Sheet1.Cells[107, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.OtherPayables));
            sprBalanceSheet_Sheet1.Cells[108, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.TotCurrLiabilities));
            // Provisions use row 110 and rows 112 to 114. Row 109 before them and row 111 between
            // the income-tax provision and the other provision lines stay untouched.
            sprBalanceSheet_Sheet1.Cells[110, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ITProvision));
            sprBalanceSheet_Sheet1.Cells[112, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ELSuperAnnGratProvision));
            sprBalanceSheet_Sheet1.Cells[113, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.OthProvision));
            sprBalanceSheet_Sheet1.Cells[114, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.TotProvisions));
            // Row 115 combines liabilities and provisions, and row 116 holds NetCurrAsset. This
            // method copies both rather than deriving them from the rows above, so nothing here
            // checks that row 116 equals row 96 minus row 115.
            sprBalanceSheet_Sheet1.Cells[115, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.TotCurrLiabilitiesProvision));
            sprBalanceSheet_Sheet1.Cells[116, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.NetCurrAsset));
            // Miscellaneous adjustments fill rows 117 to 120 from FundApply.MiscAdjust, directly
            // after net current assets with no gap.
            sprBalanceSheet_Sheet1.Cells[117, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.MiscAdjust.MiscExpndr));
            sprBalanceSheet_Sheet1.Cells[118, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.MiscAdjust.DefTaxAsset));
            sprBalanceSheet_Sheet1.Cells[119, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.MiscAdjust.AccumultedLosses));
            sprBalanceSheet_Sheet1.Cells[120, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.MiscAdjust.TotMiscAdjust));
            // Row 121 closes the application side with TotFundApply. It is not compared with
            // TotFundSrc at row 33, so any difference between the two in the JSON appears in the
            // sheet unchanged.
            sprBalanceSheet_Sheet1.Cells[121, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.FundApply.TotFundApply));

            // The no-books section is optional. When NoBooksOfAccBS is null, rows 124 to 127 keep
            // whatever text they already had instead of being set to zero. Rows 122 and 123 are
            // never written either way.
            if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR5.PARTA_BS.NoBooksOfAccBS))
            {
                // These four amounts go through the same Val and ToString path as above, so a zero
                // in the JSON appears as the text 0 rather than as an empty cell.
                sprBalanceSheet_Sheet1.Cells[124, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryDbtAmt));
                sprBalanceSheet_Sheet1.Cells[125, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryCrdAmt));
                sprBalanceSheet_Sheet1.Cells[126, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.NoBooksOfAccBS.TotStkInTradAmt));
                // Row 127 is the last row this method writes; rows below it are not part of the
                // import.
                sprBalanceSheet_Sheet1.Cells[127, (int)a].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val((object)ITR5.PARTA_BS.NoBooksOfAccBS.CashBalAmt));
            }
        }
    }
}
