/*
 * Copies the balance-sheet section of a parsed ITR5 return object into the balance-sheet
 * spreadsheet grid, writing every value as numeric text into one fixed column. ImportPARTA_BS only
 * reads the return object and writes cell by cell into sprBalanceSheet_Sheet1, so the grid is the
 * only state it changes. Each JSON field has a hard-coded row, and some rows inside the block are
 * never written. Totals are copied exactly as stored in the return and are not recomputed here, so
 * the grid shows whatever sums the source file carried.
 */
using System.Data.SqlClient;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Edge;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.IE;
using SHDocVw;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using BriteRex.API21;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;
using Application = Microsoft.Office.Interop.Word.Application;

namespace ElveTra;

public partial class frmITR5_25 : Form
{

    /// <summary>
    /// Takes the return object by ref but never reassigns it, so the caller's reference comes back
    /// unchanged. Only PARTA_BS and NoBooksOfAccBS are tested for null. The groups between them,
    /// such as FundSrc, FundApply and their children, are dereferenced directly. Each row index
    /// below is tied to one field, so inserting or removing a grid row means shifting every later
    /// index by hand.
    /// </summary>
    private void ImportPARTA_BS(ref ITR5Json ITR5)
    {
        // When the return has no balance-sheet section, nothing is written. Existing cell text
        // stays as it was and is not cleared, so values from an earlier import remain visible.
        if (!Information.IsNothing(ITR5.PARTA_BS))
        {
            // Every value in this method goes into column 7. Changing this single variable moves
            // the whole import to another column of the same rows.
            short col = 7;
            // Conversion.Val turns the field into a double, and Conversions.ToString turns that
            // back into text for the cell. For example, a capital of 250000 appears as the text
            // "250000". If the field holds text, Val reads only its leading number, so "12abc"
            // gives 12. Row 3 is not written, which leaves the reserve rows starting at 4.
            sprBalanceSheet_Sheet1.Cells[2, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.PartnerOrMemberCap));
            sprBalanceSheet_Sheet1.Cells[4, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.RevResr));
            sprBalanceSheet_Sheet1.Cells[5, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CapResr));
            sprBalanceSheet_Sheet1.Cells[6, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.StatResr));
            sprBalanceSheet_Sheet1.Cells[7, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.OthResr));
            sprBalanceSheet_Sheet1.Cells[8, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CreditBalOfPLAccount));
            // TotResrNSurp goes to row 9 as stored. It is not summed from rows 4 to 8, so a return
            // whose parts don't add up shows that mismatch in the grid unchanged.
            sprBalanceSheet_Sheet1.Cells[9, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.TotResrNSurp));
            sprBalanceSheet_Sheet1.Cells[10, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.TotPartnerOrMemberFund));
            // The loan-fund block covers rows 13 to 27, and rows 11, 12 and 14 are not written.
            // Foreign-currency secured loans go to row 13, and the secured rupee-loan split fills
            // rows 15 to 17.
            sprBalanceSheet_Sheet1.Cells[13, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.ForeignCurrLoan));
            sprBalanceSheet_Sheet1.Cells[15, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmBank));
            sprBalanceSheet_Sheet1.Cells[16, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmOthrs));
            sprBalanceSheet_Sheet1.Cells[17, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.TotRupeeLoan));
            sprBalanceSheet_Sheet1.Cells[18, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.TotSecrLoan));
            // The unsecured loans repeat the secured layout one block lower, with row 21 skipped.
            // They carry one extra rupee-loan row, 23, for FrmPersonSpcfdUs40A2b, so the unsecured
            // rupee total lands at 25 rather than at the position matching row 17.
            sprBalanceSheet_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.ForeignCurrencyLoans));
            sprBalanceSheet_Sheet1.Cells[22, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmBank));
            sprBalanceSheet_Sheet1.Cells[23, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmPersonSpcfdUs40A2b));
            sprBalanceSheet_Sheet1.Cells[24, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmOthrs));
            sprBalanceSheet_Sheet1.Cells[25, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.TotRupeeLoan));
            sprBalanceSheet_Sheet1.Cells[26, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.TotUnSecrLoan));
            // TotLoanFund at row 27 and TotFundSrc at row 33 are both taken from the return. They
            // are not derived from the rows written just before them.
            sprBalanceSheet_Sheet1.Cells[27, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.TotLoanFund));
            sprBalanceSheet_Sheet1.Cells[28, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.DeferredTax));
            // Advances fill rows 30 to 32 after row 29 is skipped. Row 33 then closes the
            // sources-of-funds half of the sheet.
            sprBalanceSheet_Sheet1.Cells[30, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.FrmPersonSpcfdUs40A2b));
            sprBalanceSheet_Sheet1.Cells[31, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.FrmOthers));
            sprBalanceSheet_Sheet1.Cells[32, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.TotalAdvances));
            sprBalanceSheet_Sheet1.Cells[33, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundSrc.TotFundSrc));
            // The application-of-funds half starts at row 36, after rows 34 and 35 are left alone.
            // The fixed-asset figures gross block, depreciation, net block, capital work in
            // progress and their total fill rows 36 to 40 in that order.
            sprBalanceSheet_Sheet1.Cells[36, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.GrossBlock));
            sprBalanceSheet_Sheet1.Cells[37, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.Depreciation));
            sprBalanceSheet_Sheet1.Cells[38, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.NetBlock));
            sprBalanceSheet_Sheet1.Cells[39, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.CapWrkProg));
            sprBalanceSheet_Sheet1.Cells[40, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.TotFixedAsset));
            // Long-term investments occupy rows 43 to 53. Property investment sits at row 43, and
            // the listed, unlisted and total equity rows at 45 to 47 come from the nested
            // EquityInstruments object.
            sprBalanceSheet_Sheet1.Cells[43, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.InvInProperty));
            sprBalanceSheet_Sheet1.Cells[45, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.ListedEquities));
            sprBalanceSheet_Sheet1.Cells[46, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.UnListedEquities));
            sprBalanceSheet_Sheet1.Cells[47, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.Total));
            sprBalanceSheet_Sheet1.Cells[48, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.PreferenceShares));
            sprBalanceSheet_Sheet1.Cells[49, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.GovtOrTrustSecurities));
            sprBalanceSheet_Sheet1.Cells[50, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.DebenturesOrBonds));
            sprBalanceSheet_Sheet1.Cells[51, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.MutualFunds));
            sprBalanceSheet_Sheet1.Cells[52, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.Others));
            sprBalanceSheet_Sheet1.Cells[53, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.TotLongTermInv));
            // Short-term investments have no property row, so their first write is listed equities
            // at row 56. The rest mirrors the long-term order through the total at row 64.
            // TotInvestments at row 65 is the combined figure read from the return.
            sprBalanceSheet_Sheet1.Cells[56, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.ListedEquities));
            sprBalanceSheet_Sheet1.Cells[57, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.UnListedEquities));
            sprBalanceSheet_Sheet1.Cells[58, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.Total));
            sprBalanceSheet_Sheet1.Cells[59, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.PreferenceShares));
            sprBalanceSheet_Sheet1.Cells[60, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.GovtOrTrustSecurities));
            sprBalanceSheet_Sheet1.Cells[61, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.DebenturesOrBonds));
            sprBalanceSheet_Sheet1.Cells[62, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.MutualFunds));
            sprBalanceSheet_Sheet1.Cells[63, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.Others));
            sprBalanceSheet_Sheet1.Cells[64, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.TotShortTermInv));
            sprBalanceSheet_Sheet1.Cells[65, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.TotInvestments));
            // Current assets begin at row 69 after rows 66 to 68 are skipped. The seven inventory
            // categories fill rows 69 to 75, and their stored total goes to row 76.
            sprBalanceSheet_Sheet1.Cells[69, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.RawMatl));
            sprBalanceSheet_Sheet1.Cells[70, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.WorkInProgress));
            sprBalanceSheet_Sheet1.Cells[71, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.FinOrTradGood));
            sprBalanceSheet_Sheet1.Cells[72, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StkInTrade));
            sprBalanceSheet_Sheet1.Cells[73, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StoresConsumables));
            sprBalanceSheet_Sheet1.Cells[74, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.LooseTools));
            sprBalanceSheet_Sheet1.Cells[75, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.Others));
            sprBalanceSheet_Sheet1.Cells[76, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.TotInventries));
            // The sundry-debtor split fills rows 78 to 80 and the cash and bank balances fill rows
            // 82 to 85. The one-row gaps at 77 and 81 are not touched.
            sprBalanceSheet_Sheet1.Cells[78, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.OutstandindMorethanOneYr));
            sprBalanceSheet_Sheet1.Cells[79, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.Others));
            sprBalanceSheet_Sheet1.Cells[80, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.TotalSundryDebtors));
            sprBalanceSheet_Sheet1.Cells[82, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.BankBal));
            sprBalanceSheet_Sheet1.Cells[83, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.CashinHand));
            sprBalanceSheet_Sheet1.Cells[84, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.Others));
            sprBalanceSheet_Sheet1.Cells[85, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.TotCashOrBankBal));
            sprBalanceSheet_Sheet1.Cells[86, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.OthCurrAsset));
            sprBalanceSheet_Sheet1.Cells[87, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.TotCurrAsset));
            // Loans and advances fill rows 89 to 92. Rows 94 and 95 then hold the business and
            // non-business breakdown read from LoanAdvIncluded. Row 96 takes TotCurrAssetLoanAdv,
            // the stored combined total of current assets and loans.
            sprBalanceSheet_Sheet1.Cells[89, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.AdvRecoverable));
            sprBalanceSheet_Sheet1.Cells[90, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.Deposits));
            sprBalanceSheet_Sheet1.Cells[91, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.BalWithRevAuth));
            sprBalanceSheet_Sheet1.Cells[92, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.TotLoanAdv));
            sprBalanceSheet_Sheet1.Cells[94, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.PurposeOFBusOrProf));
            sprBalanceSheet_Sheet1.Cells[95, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.NotForPurposeOFBusOrProf));
            sprBalanceSheet_Sheet1.Cells[96, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.TotCurrAssetLoanAdv));
            // Current liabilities are read from CurrLiabilitiesProv, which sits under
            // CurrAssetLoanAdv in this object tree. They fill rows 100 to 108, starting with the
            // sundry-creditor split at 100 to 102.
            sprBalanceSheet_Sheet1.Cells[100, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.OutstandindMorethanOneYr));
            sprBalanceSheet_Sheet1.Cells[101, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.Others));
            sprBalanceSheet_Sheet1.Cells[102, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.TotalSundryCreditors));
            sprBalanceSheet_Sheet1.Cells[103, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.LiabForLeasedAsset));
            sprBalanceSheet_Sheet1.Cells[104, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntonLeasedAsset));
            sprBalanceSheet_Sheet1.Cells[105, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntNotDue));
            sprBalanceSheet_Sheet1.Cells[106, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.IncRecvdInAdv));
            sprBalanceSheet_Sheet1.Cells[107, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.OtherPayables));
            sprBalanceSheet_Sheet1.Cells[108, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.TotCurrLiabilities));
            // Provisions use row 110 for the income-tax provision and rows 112 to 114 for the
            // rest. Row 111 is not written.
            sprBalanceSheet_Sheet1.Cells[110, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ITProvision));
            sprBalanceSheet_Sheet1.Cells[112, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ELSuperAnnGratProvision));
            sprBalanceSheet_Sheet1.Cells[113, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.OthProvision));
            sprBalanceSheet_Sheet1.Cells[114, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.TotProvisions));
            sprBalanceSheet_Sheet1.Cells[115, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.TotCurrLiabilitiesProvision));
            // NetCurrAsset is copied into row 116 as stored. It is not computed here as current
            // assets less liabilities and provisions.
            sprBalanceSheet_Sheet1.Cells[116, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.NetCurrAsset));
            // The miscellaneous adjustments fill rows 117 to 120. Row 121 then takes TotFundApply,
            // the stored total of the application side, which closes the main balance sheet.
            sprBalanceSheet_Sheet1.Cells[117, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.MiscExpndr));
            sprBalanceSheet_Sheet1.Cells[118, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.DefTaxAsset));
            sprBalanceSheet_Sheet1.Cells[119, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.AccumultedLosses));
            sprBalanceSheet_Sheet1.Cells[120, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.TotMiscAdjust));
            sprBalanceSheet_Sheet1.Cells[121, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.FundApply.TotFundApply));
            // This section is tested on its own because the return can carry a balance sheet
            // without it. When it is null, rows 124 to 127 keep whatever text they held before.
            if (!Information.IsNothing(ITR5.PARTA_BS.NoBooksOfAccBS))
            {
                // Four stored amounts fill one row each: sundry debtors, sundry creditors, stock
                // in trade and cash balance, at rows 124 to 127.
                sprBalanceSheet_Sheet1.Cells[124, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryDbtAmt));
                sprBalanceSheet_Sheet1.Cells[125, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryCrdAmt));
                sprBalanceSheet_Sheet1.Cells[126, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotStkInTradAmt));
                sprBalanceSheet_Sheet1.Cells[127, col].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.CashBalAmt));
            }
        }
    }
}
