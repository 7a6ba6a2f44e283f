/*
 * Copies the Part A balance sheet figures of an ITR5 object, read from JSON, into one column of
 * the FarPoint Spread sheet sprBalanceSheet_Sheet1. Each figure goes through Conversion.Val and
 * then Conversions.ToString, so a cell gets the numeric form of the value rather than its raw
 * text. Each field has its own hard-coded row, so the sheet's layout and these indices must change
 * together: inserting a row in the sheet shifts every figure below it. Subtotals and totals are
 * copied as given and are not recomputed here.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using BriteRex.API21;

namespace ElveTra;

public partial class frmITR5_24
{
    /// <summary>
    /// Takes the ITR5 object by ref but only reads from it, so the caller's reference stays as it
    /// was. When PARTA_BS is null nothing is written and every cell keeps its text. Inside the
    /// block, each nested object on a path such as FundSrc.PartnerOrMemberFund.ResrNSurp is
    /// dereferenced without a check. Every one of them must therefore be non-null, or a
    /// NullReferenceException stops the import partway, with cells above the failing line already
    /// overwritten and those below untouched.
    /// </summary>
    private void ImportPARTA_BS(ref ITR5_24MainJson.ITRJson.ITR5Json ITR5)
    {
        // Import Part A Balance Sheet from JSON structure
        if (ITR5.PARTA_BS != null)
        {
            // Column index for every cell written below. The Spread Cells indexer takes the row
            // first and the column second, so only the row varies, and changing this one constant
            // moves the whole import to another column.
            const short PARTNERNR = 7;

            // Partner Capital
            sprBalanceSheet_Sheet1.Cells[2, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.PartnerOrMemberCap));
            // Row 3 is not written. Conversion.Val reads the leading number of a text value, so a
            // field holding "1500" becomes 1500 and is written back as "1500", while empty text
            // becomes 0 and shows as "0" instead of a blank cell.
            sprBalanceSheet_Sheet1.Cells[4, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.RevResr));
            sprBalanceSheet_Sheet1.Cells[5, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CapResr));
            sprBalanceSheet_Sheet1.Cells[6, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.StatResr));
            sprBalanceSheet_Sheet1.Cells[7, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.OthResr));
            sprBalanceSheet_Sheet1.Cells[8, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CreditBalOfPLAccount));
            // The reserves total in row 9 is the JSON's own figure, not the sum of rows 4 to 8.
            // With reserves of 100, 200, 0, 0 and 50 and a JSON total of 400, the sheet shows 400
            // and the parts will not add up.
            sprBalanceSheet_Sheet1.Cells[9, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.TotResrNSurp));
            sprBalanceSheet_Sheet1.Cells[10, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.TotPartnerOrMemberFund));

            // Secured Loans
            sprBalanceSheet_Sheet1.Cells[13, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.ForeignCurrLoan));
            // Row 14 is skipped; the rupee loans from banks and from others go in rows 15 and 16,
            // with their JSON total in row 17.
            sprBalanceSheet_Sheet1.Cells[15, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmBank));
            sprBalanceSheet_Sheet1.Cells[16, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmOthrs));
            sprBalanceSheet_Sheet1.Cells[17, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.TotRupeeLoan));
            sprBalanceSheet_Sheet1.Cells[18, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.TotSecrLoan));

            // Unsecured Loans
            sprBalanceSheet_Sheet1.Cells[20, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.ForeignCurrencyLoans));
            // Unsecured loans follow the secured pattern one row lower: foreign currency in row
            // 20, row 21 skipped, then three rupee sources in rows 22 to 24 instead of two.
            sprBalanceSheet_Sheet1.Cells[22, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmBank));
            sprBalanceSheet_Sheet1.Cells[23, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmPersonSpcfdUs40A2b));
            sprBalanceSheet_Sheet1.Cells[24, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmOthrs));
            sprBalanceSheet_Sheet1.Cells[25, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.TotRupeeLoan));
            // Row 26 holds the unsecured total, and the next line puts the JSON's total of loan
            // funds in row 27, so rows 18, 26 and 27 need not agree.
            sprBalanceSheet_Sheet1.Cells[26, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.TotUnSecrLoan));

            // Total Loan and Deferred Tax
            sprBalanceSheet_Sheet1.Cells[27, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.TotLoanFund));
            // DeferredTax is read directly from FundSrc, not from LoanFunds, and goes in row 28
            // right after the loan total.
            sprBalanceSheet_Sheet1.Cells[28, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.DeferredTax));

            // Advances
            sprBalanceSheet_Sheet1.Cells[30, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.FrmPersonSpcfdUs40A2b));
            sprBalanceSheet_Sheet1.Cells[31, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.FrmOthers));
            // Row 32 ends the advances. Row 33, next, gets the JSON's total of fund sources, which
            // is copied rather than summed from rows 10, 27, 28 and 32.
            sprBalanceSheet_Sheet1.Cells[32, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.TotalAdvances));

            // Total Fund Sources
            sprBalanceSheet_Sheet1.Cells[33, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.TotFundSrc));

            // Fixed Assets
            sprBalanceSheet_Sheet1.Cells[36, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.GrossBlock));
            // Net block in row 38 is the JSON value, not gross block minus depreciation: a gross
            // block of 1000 with depreciation of 300 shows 700 only if the JSON itself says 700.
            sprBalanceSheet_Sheet1.Cells[37, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.Depreciation));
            sprBalanceSheet_Sheet1.Cells[38, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.NetBlock));
            sprBalanceSheet_Sheet1.Cells[39, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.CapWrkProg));
            sprBalanceSheet_Sheet1.Cells[40, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.TotFixedAsset));

            // Long Term Investments
            sprBalanceSheet_Sheet1.Cells[43, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.InvInProperty));
            // Row 44 is skipped between investment in property in row 43 and the listed equities
            // here in row 45.
            sprBalanceSheet_Sheet1.Cells[45, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.ListedEquities));
            sprBalanceSheet_Sheet1.Cells[46, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.UnListedEquities));
            sprBalanceSheet_Sheet1.Cells[47, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.Total));
            sprBalanceSheet_Sheet1.Cells[48, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.PreferenceShares));
            sprBalanceSheet_Sheet1.Cells[49, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.GovtOrTrustSecurities));
            sprBalanceSheet_Sheet1.Cells[50, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.DebenturesOrBonds));
            sprBalanceSheet_Sheet1.Cells[51, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.MutualFunds));
            sprBalanceSheet_Sheet1.Cells[52, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.Others));
            sprBalanceSheet_Sheet1.Cells[53, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.TotLongTermInv));

            // Short Term Investments
            sprBalanceSheet_Sheet1.Cells[56, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.ListedEquities));
            // Short-term investments have no property line, so they start at row 56 and leave rows
            // 54 and 55 unwritten. Their remaining items match the long-term block field for
            // field, rows 56 to 64 against 45 to 53.
            sprBalanceSheet_Sheet1.Cells[57, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.UnListedEquities));
            sprBalanceSheet_Sheet1.Cells[58, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.Total));
            sprBalanceSheet_Sheet1.Cells[59, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.PreferenceShares));
            sprBalanceSheet_Sheet1.Cells[60, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.GovtOrTrustSecurities));
            sprBalanceSheet_Sheet1.Cells[61, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.DebenturesOrBonds));
            sprBalanceSheet_Sheet1.Cells[62, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.MutualFunds));
            sprBalanceSheet_Sheet1.Cells[63, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.Others));
            // Row 64 is the short-term total and row 65 the total of investments. Rows 66 to 68
            // are left alone before the inventories begin at row 69.
            sprBalanceSheet_Sheet1.Cells[64, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.TotShortTermInv));

            // Total Investments
            sprBalanceSheet_Sheet1.Cells[65, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.TotInvestments));

            // Current Assets
            sprBalanceSheet_Sheet1.Cells[69, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.RawMatl));
            sprBalanceSheet_Sheet1.Cells[70, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.WorkInProgress));
            sprBalanceSheet_Sheet1.Cells[71, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.FinOrTradGood));
            sprBalanceSheet_Sheet1.Cells[72, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StkInTrade));
            sprBalanceSheet_Sheet1.Cells[73, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StoresConsumables));
            sprBalanceSheet_Sheet1.Cells[74, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.LooseTools));
            sprBalanceSheet_Sheet1.Cells[75, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.Others));
            sprBalanceSheet_Sheet1.Cells[76, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.TotInventries));

            // Sundry Debtors
            sprBalanceSheet_Sheet1.Cells[78, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.OutstandindMorethanOneYr));
            sprBalanceSheet_Sheet1.Cells[79, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.Others));
            // Rows 78 to 80 take the debtors outstanding over one year, the rest, and their total;
            // rows 77 and 81 around them are not written.
            sprBalanceSheet_Sheet1.Cells[80, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.TotalSundryDebtors));

            // Cash or Bank Balance
            sprBalanceSheet_Sheet1.Cells[82, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.BankBal));
            sprBalanceSheet_Sheet1.Cells[83, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.CashinHand));
            sprBalanceSheet_Sheet1.Cells[84, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.Others));
            // Row 85 is the cash and bank total. The next lines put other current assets in row 86
            // and the total of current assets in row 87.
            sprBalanceSheet_Sheet1.Cells[85, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.TotCashOrBankBal));

            // Other Current Assets
            sprBalanceSheet_Sheet1.Cells[86, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.OthCurrAsset));
            // Row 88 is skipped before the loans and advances start at row 89.
            sprBalanceSheet_Sheet1.Cells[87, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.TotCurrAsset));

            // Loans and Advances
            sprBalanceSheet_Sheet1.Cells[89, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.AdvRecoverable));
            sprBalanceSheet_Sheet1.Cells[90, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.Deposits));
            sprBalanceSheet_Sheet1.Cells[91, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.BalWithRevAuth));
            sprBalanceSheet_Sheet1.Cells[92, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.TotLoanAdv));

            // Loan Advances Classification
            sprBalanceSheet_Sheet1.Cells[94, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.PurposeOFBusOrProf));
            // Rows 94 and 95 split the loans and advances into those for business or profession
            // and those not; row 93 between the total and this split is left unwritten.
            sprBalanceSheet_Sheet1.Cells[95, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.NotForPurposeOFBusOrProf));
            // Row 96 reads TotCurrAssetLoanAdv one level up, from CurrAssetLoanAdv rather than
            // LoanAdv. Rows 97 to 99 are then left unwritten before the creditors.
            sprBalanceSheet_Sheet1.Cells[96, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.TotCurrAssetLoanAdv));

            // Current Liabilities
            sprBalanceSheet_Sheet1.Cells[100, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.OutstandindMorethanOneYr));
            // Rows 100 to 102 follow the debtor rows 78 to 80: creditors outstanding over one
            // year, the rest, and their total.
            sprBalanceSheet_Sheet1.Cells[101, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.Others));
            sprBalanceSheet_Sheet1.Cells[102, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.TotalSundryCreditors));
            sprBalanceSheet_Sheet1.Cells[103, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.LiabForLeasedAsset));
            sprBalanceSheet_Sheet1.Cells[104, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntonLeasedAsset));
            sprBalanceSheet_Sheet1.Cells[105, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntNotDue));
            sprBalanceSheet_Sheet1.Cells[106, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.IncRecvdInAdv));
            sprBalanceSheet_Sheet1.Cells[107, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.OtherPayables));
            // Row 108 is the total of current liabilities; row 109 is skipped before the
            // provisions.
            sprBalanceSheet_Sheet1.Cells[108, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.TotCurrLiabilities));

            // Provisions
            sprBalanceSheet_Sheet1.Cells[110, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ITProvision));
            // Row 111 is skipped between the income-tax provision in row 110 and this provision in
            // row 112.
            sprBalanceSheet_Sheet1.Cells[112, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ELSuperAnnGratProvision));
            sprBalanceSheet_Sheet1.Cells[113, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.OthProvision));
            sprBalanceSheet_Sheet1.Cells[114, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.TotProvisions));
            // Row 115 takes the combined total of liabilities and provisions, and row 116 the net
            // current assets. Both come as the JSON gives them, not as current assets minus
            // liabilities.
            sprBalanceSheet_Sheet1.Cells[115, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.TotCurrLiabilitiesProvision));

            // Net Current Assets
            sprBalanceSheet_Sheet1.Cells[116, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.NetCurrAsset));

            // Miscellaneous Adjustments
            sprBalanceSheet_Sheet1.Cells[117, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.MiscExpndr));
            sprBalanceSheet_Sheet1.Cells[118, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.DefTaxAsset));
            sprBalanceSheet_Sheet1.Cells[119, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.AccumultedLosses));
            // Row 120 is the total of miscellaneous adjustments. Row 121, after it, gets the
            // JSON's total of funds applied, which is not compared here with the fund sources
            // total in row 33.
            sprBalanceSheet_Sheet1.Cells[120, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.TotMiscAdjust));

            // Total Fund Applied
            sprBalanceSheet_Sheet1.Cells[121, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.TotFundApply));

            // No books of account figures
            if (ITR5.PARTA_BS.NoBooksOfAccBS != null)
            {
                // The figures for a filer without books have their own optional object with a
                // separate null check, so a return without them still fills every row above. When
                // the object is null, rows 124 to 127 keep whatever text they had before the call;
                // rows 122 and 123 are not written in either case.
                sprBalanceSheet_Sheet1.Cells[124, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryDbtAmt));
                sprBalanceSheet_Sheet1.Cells[125, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryCrdAmt));
                sprBalanceSheet_Sheet1.Cells[126, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotStkInTradAmt));
                sprBalanceSheet_Sheet1.Cells[127, PARTNERNR].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.CashBalAmt));
            }
        }
    }
}
