/*
 * Fills the balance-sheet grid from a deserialized ITR5 return. ImportPARTA_BS reads the PARTA_BS
 * section of the object it is given and writes each amount as text into column index 7 of
 * sprBalanceSheet_Sheet1, one fixed row per field. Every value passes through Conversion.Val
 * first, so the grid receives a number rendered as a string rather than the raw field. The whole
 * import is skipped when PARTA_BS is Nothing. The four rows taken from NoBooksOfAccBS are written
 * only when that sub-section also exists. Totals are copied from the source as supplied and are
 * not summed here.
 */
namespace ElveTra {
public partial class frmITR5_26 : global::System.Windows.Forms.Form {

        /// <summary>
        /// The method only reads from ITR5; writing cells is its sole effect. Row indexes are
        /// hard-coded, so inserting or moving a row in the sheet layout means shifting every index
        /// below that point by the same amount.
        /// </summary>
        private void ImportPARTA_BS(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            // When the return carries no balance sheet, nothing is written and the grid keeps
            // whatever it already held. Only PARTA_BS and, further down, NoBooksOfAccBS are tested
            // for Nothing; the nested objects along each path are read directly.
            if (!(Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_BS)))
            {
                // This is the single target column shared by every write below, so changing it
                // moves the entire import to another column. It is declared short and widens
                // implicitly to int when used as a Cells index.
                short col = 7;
                // Val turns the field into a Double, and the interpolation turns that back into
                // text, so a value of 250000 lands as "250000". If the field is text, Val reads
                // only its leading number and ignores blanks: "1 500" becomes 1500, "12,500" stops
                // at the comma and gives 12, and text with no leading digits gives 0.
                sprBalanceSheet_Sheet1.Cells[2, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.PartnerOrMemberCap) }";
                // Rows 4 to 8 hold the individual reserve lines. Row 3, between capital on row 2
                // and the reserves, is not written by this method.
                sprBalanceSheet_Sheet1.Cells[4, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.RevResr) }";
                sprBalanceSheet_Sheet1.Cells[5, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CapResr) }";
                sprBalanceSheet_Sheet1.Cells[6, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.StatResr) }";
                sprBalanceSheet_Sheet1.Cells[7, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.OthResr) }";
                sprBalanceSheet_Sheet1.Cells[8, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.CreditBalOfPLAccount) }";
                // Row 9 receives TotResrNSurp exactly as supplied and is not recomputed from rows
                // 4 to 8. If the source's parts and total disagree, the grid shows both values
                // unchanged.
                sprBalanceSheet_Sheet1.Cells[9, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.ResrNSurp.TotResrNSurp) }";
                // The partner or member fund total closes the first block. Rows 11 and 12 are
                // skipped before the secured loans start on row 13.
                sprBalanceSheet_Sheet1.Cells[10, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.PartnerOrMemberFund.TotPartnerOrMemberFund) }";
                // The secured foreign-currency loan goes on row 13. Row 14 is left unwritten, and
                // the rupee loan lines follow on rows 15 to 17.
                sprBalanceSheet_Sheet1.Cells[13, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.ForeignCurrLoan) }";
                sprBalanceSheet_Sheet1.Cells[15, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmBank) }";
                sprBalanceSheet_Sheet1.Cells[16, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmOthrs) }";
                sprBalanceSheet_Sheet1.Cells[17, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.TotRupeeLoan) }";
                // TotSecrLoan goes on row 18, after the rupee subtotal on row 17. The unsecured
                // block then repeats the same shape from row 20, with one extra rupee line on row
                // 23.
                sprBalanceSheet_Sheet1.Cells[18, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.SecrLoan.TotSecrLoan) }";
                sprBalanceSheet_Sheet1.Cells[20, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.ForeignCurrencyLoans) }";
                sprBalanceSheet_Sheet1.Cells[22, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmBank) }";
                sprBalanceSheet_Sheet1.Cells[23, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmPersonSpcfdUs40A2b) }";
                sprBalanceSheet_Sheet1.Cells[24, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.FrmOthrs) }";
                sprBalanceSheet_Sheet1.Cells[25, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.RupeeLoan.TotRupeeLoan) }";
                sprBalanceSheet_Sheet1.Cells[26, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.TotUnSecrLoan) }";
                // The grand loan total on row 27 comes from LoanFunds.TotLoanFund rather than from
                // adding rows 18 and 26.
                sprBalanceSheet_Sheet1.Cells[27, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.LoanFunds.TotLoanFund) }";

                // DeferredTax is read directly from FundSrc, one level above the loan groups, and
                // fills the row right after the loan total.
                sprBalanceSheet_Sheet1.Cells[28, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.DeferredTax) }";

                //Fund Sources
                sprBalanceSheet_Sheet1.Cells[30, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.FrmPersonSpcfdUs40A2b) }";
                // Advances occupy rows 30 to 32. Row 29 is skipped, so it stays as it was.
                sprBalanceSheet_Sheet1.Cells[31, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.FrmOthers) }";
                sprBalanceSheet_Sheet1.Cells[32, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.Advances.TotalAdvances) }";
                // TotFundSrc on row 33 ends the sources side. The application side begins on row
                // 36, leaving rows 34 and 35 unwritten.
                sprBalanceSheet_Sheet1.Cells[33, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundSrc.TotFundSrc) }";

                //Fund Application
                sprBalanceSheet_Sheet1.Cells[36, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.GrossBlock) }";
                // The fixed-asset block runs from gross block on row 36 to its total on row 40.
                // Net block on row 38 is copied as given, not computed as row 36 minus row 37.
                sprBalanceSheet_Sheet1.Cells[37, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.Depreciation) }";
                sprBalanceSheet_Sheet1.Cells[38, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.NetBlock) }";
                sprBalanceSheet_Sheet1.Cells[39, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.CapWrkProg) }";
                sprBalanceSheet_Sheet1.Cells[40, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.FixedAsset.TotFixedAsset) }";

                //Fund Applications->Investments->LongTermInv
                sprBalanceSheet_Sheet1.Cells[43, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.InvInProperty) }";
                // Long-term investments start with property on row 43. The equity instruments
                // follow on rows 45 to 47, with row 44 left unwritten between them.
                sprBalanceSheet_Sheet1.Cells[45, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.ListedEquities) }";
                sprBalanceSheet_Sheet1.Cells[46, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.UnListedEquities) }";
                sprBalanceSheet_Sheet1.Cells[47, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.EquityInstruments.Total) }";
                sprBalanceSheet_Sheet1.Cells[48, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.PreferenceShares) }";
                sprBalanceSheet_Sheet1.Cells[49, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.GovtOrTrustSecurities) }";
                sprBalanceSheet_Sheet1.Cells[50, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.DebenturesOrBonds) }";
                sprBalanceSheet_Sheet1.Cells[51, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.MutualFunds) }";
                sprBalanceSheet_Sheet1.Cells[52, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.Others) }";
                sprBalanceSheet_Sheet1.Cells[53, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.LongTermInv.TotLongTermInv) }";

                //Fund Applications->Investments->ShortTermInv
                sprBalanceSheet_Sheet1.Cells[56, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.ListedEquities) }";
                // Short-term investments reuse the long-term field names under ShortTermInv, on
                // rows 56 to 64. This group has no property line, so its equity rows start the
                // block.
                sprBalanceSheet_Sheet1.Cells[57, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.UnListedEquities) }";
                sprBalanceSheet_Sheet1.Cells[58, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.EquityInstruments.Total) }";
                sprBalanceSheet_Sheet1.Cells[59, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.PreferenceShares) }";
                sprBalanceSheet_Sheet1.Cells[60, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.GovtOrTrustSecurities) }";
                sprBalanceSheet_Sheet1.Cells[61, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.DebenturesOrBonds) }";
                sprBalanceSheet_Sheet1.Cells[62, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.MutualFunds) }";
                sprBalanceSheet_Sheet1.Cells[63, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.Others) }";
                sprBalanceSheet_Sheet1.Cells[64, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.ShortTermInv.TotShortTermInv) }";

                //Fund Applications->Investments->Investments
                sprBalanceSheet_Sheet1.Cells[65, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.Investments.TotInvestments) }";

                //Fund Applications->CurrAssetLoanAdv->CurrAsset
                sprBalanceSheet_Sheet1.Cells[69, col].Text= $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.RawMatl) }";
                // The inventories take rows 69 to 76: seven item lines followed by TotInventries
                // on row 76.
                sprBalanceSheet_Sheet1.Cells[70, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.WorkInProgress) }";
                sprBalanceSheet_Sheet1.Cells[71, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.FinOrTradGood) }";
                sprBalanceSheet_Sheet1.Cells[72, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StkInTrade) }";
                sprBalanceSheet_Sheet1.Cells[73, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StoresConsumables) }";
                sprBalanceSheet_Sheet1.Cells[74, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.LooseTools) }";
                sprBalanceSheet_Sheet1.Cells[75, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.Others) }";
                sprBalanceSheet_Sheet1.Cells[76, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.TotInventries) }";

                //Fund Applications->CurrAssetLoanAdv->CurrAsset->SundryDebtorDtls
                sprBalanceSheet_Sheet1.Cells[78, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.OutstandindMorethanOneYr) }";
                // Sundry debtors fill rows 78 to 80, with the total on row 80 copied from
                // TotalSundryDebtors.
                sprBalanceSheet_Sheet1.Cells[79, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.Others) }";
                sprBalanceSheet_Sheet1.Cells[80, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SundryDebtorDtls.TotalSundryDebtors) }";

                //Fund Applications->CurrAssetLoanAdv->CurrAsset->CashOrBankBal
                sprBalanceSheet_Sheet1.Cells[82, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.BankBal) }";
                // Cash and bank balances fill rows 82 to 85. Rows 77 and 81 between the
                // current-asset groups receive nothing.
                sprBalanceSheet_Sheet1.Cells[83, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.CashinHand) }";
                sprBalanceSheet_Sheet1.Cells[84, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.Others) }";
                sprBalanceSheet_Sheet1.Cells[85, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.TotCashOrBankBal) }";

                //Fund Applications->CurrAssetLoanAdv->CurrAsset
                sprBalanceSheet_Sheet1.Cells[86, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.OthCurrAsset) }";
                // OthCurrAsset and TotCurrAsset sit on rows 86 and 87, directly under the cash
                // group and outside it in the source structure.
                sprBalanceSheet_Sheet1.Cells[87, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.TotCurrAsset) }";

                //Fund Applications->CurrAssetLoanAdv->LoanAdv
                sprBalanceSheet_Sheet1.Cells[89, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.AdvRecoverable) }";
                // Loans and advances fill rows 89 to 92, ending with TotLoanAdv on row 92.
                sprBalanceSheet_Sheet1.Cells[90, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.Deposits) }";
                sprBalanceSheet_Sheet1.Cells[91, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.BalWithRevAuth) }";
                sprBalanceSheet_Sheet1.Cells[92, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.TotLoanAdv) }";

                // Rows 94 and 95 come from LoanAdvIncluded inside LoanAdv and are placed below its
                // total on row 92. Row 96 then takes TotCurrAssetLoanAdv from the level above.
                sprBalanceSheet_Sheet1.Cells[94, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.PurposeOFBusOrProf) }";
                sprBalanceSheet_Sheet1.Cells[95, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.LoanAdvIncluded.NotForPurposeOFBusOrProf) }";
                //Fund Applications->CurrAssetLoanAdv
                sprBalanceSheet_Sheet1.Cells[96, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.TotCurrAssetLoanAdv) }";

                //Fund Applications->CurrAssetLoanAdv->CurrLiabilitiesProv
                sprBalanceSheet_Sheet1.Cells[100, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.OutstandindMorethanOneYr) }";
                // Sundry creditors fill rows 100 to 102. The remaining current-liability lines
                // continue to TotCurrLiabilities on row 108. Rows 97 to 99 are not written.
                sprBalanceSheet_Sheet1.Cells[101, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.Others) }";
                sprBalanceSheet_Sheet1.Cells[102, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCreditorDtls.TotalSundryCreditors) }";
                sprBalanceSheet_Sheet1.Cells[103, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.LiabForLeasedAsset) }";
                sprBalanceSheet_Sheet1.Cells[104, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntonLeasedAsset) }";
                sprBalanceSheet_Sheet1.Cells[105, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntNotDue) }";
                sprBalanceSheet_Sheet1.Cells[106, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.IncRecvdInAdv) }";
                sprBalanceSheet_Sheet1.Cells[107, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.OtherPayables) }";
                sprBalanceSheet_Sheet1.Cells[108, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.TotCurrLiabilities) }";

                // ITProvision goes on row 110 and the next provision on row 112, so row 111 is not
                // written by this method.
                sprBalanceSheet_Sheet1.Cells[110, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ITProvision)}";
                sprBalanceSheet_Sheet1.Cells[112, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ELSuperAnnGratProvision) }";
                sprBalanceSheet_Sheet1.Cells[113, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.OthProvision) }";
                sprBalanceSheet_Sheet1.Cells[114, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.TotProvisions) }";
                // Row 115 takes the combined liabilities-and-provisions total from
                // CurrLiabilitiesProv, not the sum of rows 108 and 114.
                sprBalanceSheet_Sheet1.Cells[115, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.TotCurrLiabilitiesProvision) }";

                // NetCurrAsset on row 116 is copied as supplied rather than derived from row 96
                // minus row 115.
                sprBalanceSheet_Sheet1.Cells[116, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.CurrAssetLoanAdv.NetCurrAsset) }";

                //Fund Applications->MiscAdjust
                sprBalanceSheet_Sheet1.Cells[117, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.MiscExpndr) }";
                // The miscellaneous adjustment lines fill rows 117 to 120, and TotFundApply
                // follows on row 121 to close the application side.
                sprBalanceSheet_Sheet1.Cells[118, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.DefTaxAsset) }";
                sprBalanceSheet_Sheet1.Cells[119, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.AccumultedLosses) }";
                sprBalanceSheet_Sheet1.Cells[120, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.MiscAdjust.TotMiscAdjust) }";

                //Fund Applications
                sprBalanceSheet_Sheet1.Cells[121, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.FundApply.TotFundApply) }";

                // This is a second guard, because NoBooksOfAccBS can be absent even when PARTA_BS
                // exists. When it is Nothing, rows 124 to 127 are left untouched and whatever they
                // already contain stays.
                if (!(Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_BS.NoBooksOfAccBS)))
                {
                    // The four amounts go on consecutive rows 124 to 127 in the same column. Rows
                    // 122 and 123 are not written.
                    sprBalanceSheet_Sheet1.Cells[124, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryDbtAmt) }";
                    sprBalanceSheet_Sheet1.Cells[125, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotSundryCrdAmt) }";
                    sprBalanceSheet_Sheet1.Cells[126, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.TotStkInTradAmt) }";
                    // Cash balance is the last write. No total is stored for this group, so any
                    // sum of these four rows must come from elsewhere.
                    sprBalanceSheet_Sheet1.Cells[127, col].Text = $"{Microsoft.VisualBasic.Conversion.Val(ITR5.PARTA_BS.NoBooksOfAccBS.CashBalAmt) }";
                }
            }
        }
    }
}
