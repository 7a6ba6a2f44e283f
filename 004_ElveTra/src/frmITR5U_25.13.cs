/*
 * Copies the balance-sheet section of a parsed return object into a grid on the form, one numeric
 * field per row. ImportPARTA_BS walks the nested PARTA_BS groups in a fixed order: sources of
 * funds first, then application of funds, then the optional NoBooksOfAccBS group. It writes each
 * value as text into a single column of sprBalanceSheet_Sheet1. Every value passes through
 * Conversion.Val and is rendered with ToString, so the grid receives number text rather than the
 * raw field. The method computes nothing: the totals that appear in the grid are the totals
 * carried in the object itself.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using BriteRex.API21;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes the return object by ref but never reassigns it or any of its members, so the
        /// caller's object comes back unchanged. The method's only effect is on cell text in
        /// sprBalanceSheet_Sheet1. Rows it does not name, such as 3, 11, 12 and 14, are never
        /// written here and keep whatever the sheet already holds.
        /// </summary>
        private void ImportPARTA_BS(ref ITR5Json ITR5)
        {
            // The is object pattern is a non-null test. When PARTA_BS is absent the method does
            // nothing, so values already in the column from an earlier load stay on screen rather
            // than being cleared. Below this check, nested groups such as FundSrc and FundApply
            // are dereferenced with no further tests. If one of them is missing, a
            // NullReferenceException is thrown at that line, and the cells written before it keep
            // their new values.
            if ((ITR5.PARTA_BS is object))
            {
                // Balance Sheet
                short csIndx = 7;
                // Every write uses csIndx as the column, so moving the import to another column
                // means changing only that value; the row numbers are fixed positions in the sheet
                // layout. Conversion.Val yields a double and ToString formats it. For a text
                // value, "250000" becomes "250000", "12abc" gives "12" because Val reads only the
                // leading number, and "abc" gives "0". Formatting follows the current culture, and
                // magnitudes of 1E+15 or more come out in exponent form.
                this.sprBalanceSheet_Sheet1.Cells[2, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.PartnerOrMemberCap).ToString();
                this.sprBalanceSheet_Sheet1.Cells[4, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.RevResr).ToString();
                this.sprBalanceSheet_Sheet1.Cells[5, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CapResr).ToString();
                this.sprBalanceSheet_Sheet1.Cells[6, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.StatResr).ToString();
                this.sprBalanceSheet_Sheet1.Cells[7, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.OthResr).ToString();
                this.sprBalanceSheet_Sheet1.Cells[8, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CreditBalOfPLAccount).ToString();
                // TotResrNSurp is copied as given rather than summed from rows 4 to 8. If the
                // source total disagrees with its parts, the grid shows that disagreement
                // unchanged.
                this.sprBalanceSheet_Sheet1.Cells[9, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.TotResrNSurp).ToString();
                // Row 10 closes the partner or member fund block. Rows 11 and 12 are skipped, and
                // the secured-loan lines begin at 13.
                this.sprBalanceSheet_Sheet1.Cells[10, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.TotPartnerOrMemberFund).ToString();
                // Row 14 is skipped between the foreign-currency line and the rupee-loan lines,
                // which occupy rows 15 to 17. Row 18 then takes the secured-loan total.
                this.sprBalanceSheet_Sheet1.Cells[13, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.ForeignCurrLoan).ToString();
                this.sprBalanceSheet_Sheet1.Cells[15, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmBank).ToString();
                this.sprBalanceSheet_Sheet1.Cells[16, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmOthrs).ToString();
                this.sprBalanceSheet_Sheet1.Cells[17, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.TotRupeeLoan).ToString();
                this.sprBalanceSheet_Sheet1.Cells[18, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.TotSecrLoan).ToString();
                // Unsecured loans follow the same shape as secured loans: foreign currency at 20,
                // a skipped row 21, and rupee loans at 22 to 25. This group adds an extra
                // FrmPersonSpcfdUs40A2b line, so its rows run one further. The field here is named
                // ForeignCurrencyLoans, while the secured group uses ForeignCurrLoan.
                this.sprBalanceSheet_Sheet1.Cells[20, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.ForeignCurrencyLoans).ToString();
                this.sprBalanceSheet_Sheet1.Cells[22, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmBank).ToString();
                this.sprBalanceSheet_Sheet1.Cells[23, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmPersonSpcfdUs40A2b).ToString();
                this.sprBalanceSheet_Sheet1.Cells[24, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmOthrs).ToString();
                this.sprBalanceSheet_Sheet1.Cells[25, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.TotRupeeLoan).ToString();
                this.sprBalanceSheet_Sheet1.Cells[26, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.TotUnSecrLoan).ToString();
                // TotLoanFund at row 27 comes after both loan subtotals and is read directly, not
                // added from rows 18 and 26.
                this.sprBalanceSheet_Sheet1.Cells[27, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.TotLoanFund).ToString();
                // DeferredTax sits directly on FundSrc rather than inside a subgroup, so it has no
                // enclosing null-tested object of its own.
                this.sprBalanceSheet_Sheet1.Cells[28, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.DeferredTax).ToString();
                // Advances fill rows 30 to 32 after a skipped row 29. Row 33 then carries
                // TotFundSrc, the last line of the sources side.
                this.sprBalanceSheet_Sheet1.Cells[30, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.FrmPersonSpcfdUs40A2b).ToString();
                this.sprBalanceSheet_Sheet1.Cells[31, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.FrmOthers).ToString();
                this.sprBalanceSheet_Sheet1.Cells[32, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.TotalAdvances).ToString();
                this.sprBalanceSheet_Sheet1.Cells[33, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundSrc.TotFundSrc).ToString();
                // The application side starts at row 36, after rows 34 and 35, which are left
                // untouched. Fixed assets run from 36 to 40, and NetBlock is copied as given, not
                // derived from GrossBlock minus Depreciation.
                this.sprBalanceSheet_Sheet1.Cells[36, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.GrossBlock).ToString();
                this.sprBalanceSheet_Sheet1.Cells[37, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.Depreciation).ToString();
                this.sprBalanceSheet_Sheet1.Cells[38, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.NetBlock).ToString();
                this.sprBalanceSheet_Sheet1.Cells[39, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.CapWrkProg).ToString();
                this.sprBalanceSheet_Sheet1.Cells[40, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.TotFixedAsset).ToString();
                // Long-term investments use rows 43 to 53, with row 44 skipped before the equity
                // lines. The equity total at row 47 is taken from the object rather than from rows
                // 45 and 46.
                this.sprBalanceSheet_Sheet1.Cells[43, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.InvInProperty).ToString();  // 1 Investments in Property
                this.sprBalanceSheet_Sheet1.Cells[45, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.ListedEquities).ToString();  // Listed Equities
                this.sprBalanceSheet_Sheet1.Cells[46, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.UnListedEquities).ToString();  // Unlisted Equities
                this.sprBalanceSheet_Sheet1.Cells[47, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.Total).ToString();  // Listed Equities Total
                this.sprBalanceSheet_Sheet1.Cells[48, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.PreferenceShares).ToString();  // Preference Shares
                this.sprBalanceSheet_Sheet1.Cells[49, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.GovtOrTrustSecurities).ToString();  // Govt or Trust Securities
                this.sprBalanceSheet_Sheet1.Cells[50, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.DebenturesOrBonds).ToString();  // Debentures or Bonds
                this.sprBalanceSheet_Sheet1.Cells[51, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.MutualFunds).ToString();  // Mutual Funds
                this.sprBalanceSheet_Sheet1.Cells[52, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.Others).ToString();  // Others
                this.sprBalanceSheet_Sheet1.Cells[53, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.TotLongTermInv).ToString();  // Total of Long term Inv
                // The short-term group has no property line, so its equity lines start at row 56,
                // and its total lands at 64. Row 65 then holds TotInvestments, read directly from
                // the Investments group.
                this.sprBalanceSheet_Sheet1.Cells[56, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.ListedEquities).ToString();   // Short Listed Equities
                this.sprBalanceSheet_Sheet1.Cells[57, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.UnListedEquities).ToString();   // Short Unlisted Equities
                this.sprBalanceSheet_Sheet1.Cells[58, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.Total).ToString();   // Total Short Listed Equities
                this.sprBalanceSheet_Sheet1.Cells[59, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.PreferenceShares).ToString();  // Preference Shares
                this.sprBalanceSheet_Sheet1.Cells[60, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.GovtOrTrustSecurities).ToString();  // Govt or Trust Securities
                this.sprBalanceSheet_Sheet1.Cells[61, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.DebenturesOrBonds).ToString();  // Debentures or Bonds
                this.sprBalanceSheet_Sheet1.Cells[62, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.MutualFunds).ToString();  // Mutual Funds
                this.sprBalanceSheet_Sheet1.Cells[63, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.Others).ToString();  // Others
                this.sprBalanceSheet_Sheet1.Cells[64, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.TotShortTermInv).ToString();   // Total of Short term Inv
                this.sprBalanceSheet_Sheet1.Cells[65, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.TotInvestments).ToString();    // Total Investments
                // Current assets are read through CurrAssetLoanAdv.CurrAsset and written in
                // blocks: inventories at 69 to 76, debtors at 78 to 80, and cash or bank at 82 to
                // 85. Rows 77 and 81 separate the blocks and are not written.
                this.sprBalanceSheet_Sheet1.Cells[69, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.RawMatl).ToString();  // Current Asset Inventories Raw Material
                this.sprBalanceSheet_Sheet1.Cells[70, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.WorkInProgress).ToString();  // Current Asset Inventories WIP
                this.sprBalanceSheet_Sheet1.Cells[71, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.FinOrTradGood).ToString();  // Current Asset Inventories Fin 
                this.sprBalanceSheet_Sheet1.Cells[72, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StkInTrade).ToString();  // Current Asset Inventories Stock in Trade
                this.sprBalanceSheet_Sheet1.Cells[73, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StoresConsumables).ToString();  // Current Asset Inventories Stores and Consumables
                this.sprBalanceSheet_Sheet1.Cells[74, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.LooseTools).ToString();  // Current Asset Inventories Loose Tools
                this.sprBalanceSheet_Sheet1.Cells[75, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.Others).ToString();  // Current Asset Inventories Others
                this.sprBalanceSheet_Sheet1.Cells[76, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.TotInventries).ToString();  // Current Asset Total Inventories
                this.sprBalanceSheet_Sheet1.Cells[78, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.OutstandindMorethanOneYr).ToString();  // Sundry Debtors outstanding more than one year
                this.sprBalanceSheet_Sheet1.Cells[79, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.Others).ToString();  // SundryDebtorDtls others
                this.sprBalanceSheet_Sheet1.Cells[80, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.TotalSundryDebtors).ToString();  // SundryDebtorDtls Total
                this.sprBalanceSheet_Sheet1.Cells[82, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.BankBal).ToString();  // Bank Balance
                this.sprBalanceSheet_Sheet1.Cells[83, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.CashinHand).ToString();  // Cash in Hand
                this.sprBalanceSheet_Sheet1.Cells[84, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.Others).ToString();  // Cash or Bank Balance Others
                this.sprBalanceSheet_Sheet1.Cells[85, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.TotCashOrBankBal).ToString();  // Cash or Bank Balance Total
                // OthCurrAsset and TotCurrAsset sit directly on CurrAsset and follow the cash
                // block without a gap, at rows 86 and 87.
                this.sprBalanceSheet_Sheet1.Cells[86, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.OthCurrAsset).ToString();  // Other Current Assets
                this.sprBalanceSheet_Sheet1.Cells[87, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.TotCurrAsset).ToString();  // Total Current Assets
                // Loans and advances take rows 89 to 92 after a skipped row 88.
                this.sprBalanceSheet_Sheet1.Cells[89, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.AdvRecoverable).ToString();  // Advances Recoverable
                this.sprBalanceSheet_Sheet1.Cells[90, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.Deposits).ToString();  // Deposits
                this.sprBalanceSheet_Sheet1.Cells[91, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.BalWithRevAuth).ToString();  // Balance With Revenue Authority
                this.sprBalanceSheet_Sheet1.Cells[92, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.TotLoanAdv).ToString();  // TotalLoanAdv
                // The two LoanAdvIncluded lines are placed after TotLoanAdv, at rows 94 and 95,
                // with row 93 left untouched between them.
                this.sprBalanceSheet_Sheet1.Cells[94, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.PurposeOFBusOrProf).ToString();  // LoanAdv PurposeOFBusOrPro
                this.sprBalanceSheet_Sheet1.Cells[95, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.NotForPurposeOFBusOrProf).ToString();  // LoanAdv NotForPurposeOFBusOrProf
                // TotCurrAssetLoanAdv at row 96 is copied from the object and is not recomputed
                // from rows 87 and 92.
                this.sprBalanceSheet_Sheet1.Cells[96, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.TotCurrAssetLoanAdv).ToString();  // TotCurrAssetLoanAdv
                // Current liabilities are reached through CurrLiabilitiesProv, which is nested
                // under CurrAssetLoanAdv rather than standing on its own. Their rows start at 100,
                // after 97 to 99, which are not written.
                this.sprBalanceSheet_Sheet1.Cells[100, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.OutstandindMorethanOneYr).ToString();  // SundryCreditorDtls outstanding more than one year
                this.sprBalanceSheet_Sheet1.Cells[101, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.Others).ToString();  // SundryCreditorDtls others
                this.sprBalanceSheet_Sheet1.Cells[102, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.TotalSundryCreditors).ToString();  // SundryCreditorDtls Total
                this.sprBalanceSheet_Sheet1.Cells[103, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.LiabForLeasedAsset).ToString();  // LiabForLeasedAsset
                this.sprBalanceSheet_Sheet1.Cells[104, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntonLeasedAsset).ToString();  // AccrIntonLeasedAsset
                this.sprBalanceSheet_Sheet1.Cells[105, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntNotDue).ToString();  // AccrIntNotDue
                this.sprBalanceSheet_Sheet1.Cells[106, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.IncRecvdInAdv).ToString();  // IncRecvdInAdv
                this.sprBalanceSheet_Sheet1.Cells[107, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.OtherPayables).ToString();  // Other Payables
                this.sprBalanceSheet_Sheet1.Cells[108, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.TotCurrLiabilities).ToString();  // TotCurrLiabilities
                // Provisions place ITProvision at row 110, skip row 111, and continue at 112 to
                // 114. Row 115 then holds the combined liabilities-and-provisions total.
                this.sprBalanceSheet_Sheet1.Cells[110, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ITProvision).ToString();  // IT Provision
                this.sprBalanceSheet_Sheet1.Cells[112, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ELSuperAnnGratProvision).ToString();  // ELSuperAnnGratProvision
                this.sprBalanceSheet_Sheet1.Cells[113, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.OthProvision).ToString();  // OthProvision
                this.sprBalanceSheet_Sheet1.Cells[114, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.TotProvisions).ToString();  // TotProvisions
                this.sprBalanceSheet_Sheet1.Cells[115, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.TotCurrLiabilitiesProvision).ToString();  // TotCurrLiabilitiesProvision
                // NetCurrAsset at row 116 is read as given, not worked out as row 96 minus row
                // 115.
                this.sprBalanceSheet_Sheet1.Cells[116, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.NetCurrAsset).ToString();  // NetCurrAsset
                // Miscellaneous adjustments fill rows 117 to 120 with no gaps, directly after the
                // net current asset line.
                this.sprBalanceSheet_Sheet1.Cells[117, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.MiscExpndr).ToString();  // Misc Expndr
                this.sprBalanceSheet_Sheet1.Cells[118, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.DefTaxAsset).ToString();  // Misc Def Tax Asset
                this.sprBalanceSheet_Sheet1.Cells[119, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.AccumultedLosses).ToString();  // Misc Accumulated Losses
                this.sprBalanceSheet_Sheet1.Cells[120, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.TotMiscAdjust).ToString();  // Misc Total Misc Adjust
                // TotFundApply at row 121 is the final line of the main block. Its agreement with
                // TotFundSrc at row 33 is not checked here.
                this.sprBalanceSheet_Sheet1.Cells[121, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.FundApply.TotFundApply).ToString();  // Total Fund Apply
                // NoBooksOfAccBS is the only nested group with its own null check. When it is
                // absent, the method still completes, and rows 124 to 127 keep whatever text they
                // already held.
                if ((ITR5.PARTA_BS.NoBooksOfAccBS is object))
                {
                    // These four values occupy consecutive rows 124 to 127, after rows 122 and
                    // 123, which this method never writes.
                    this.sprBalanceSheet_Sheet1.Cells[124, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryDbtAmt).ToString();  // TotSundryDbtAmt 
                    this.sprBalanceSheet_Sheet1.Cells[125, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryCrdAmt).ToString();                                                                                        // TotSundryCrdAmt 
                    this.sprBalanceSheet_Sheet1.Cells[126, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotStkInTradAmt).ToString();      // TotStkInTradAmt
                    this.sprBalanceSheet_Sheet1.Cells[127, csIndx].Text = Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.CashBalAmt).ToString();  // CashBalAmt
                }
            }
        }
    }
}
