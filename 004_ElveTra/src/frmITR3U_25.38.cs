/*
 * Copies the balance sheet part of a parsed ITR3 JSON object into column 6 of the balance sheet
 * grid, one cell per field, as part of the frmITR3U_25 form. Each value goes through
 * Conversions.ToString and is written as cell text at a fixed row, so the row numbers in the
 * method are the only link between a JSON field and its place on the sheet. Only the Advances and
 * NoBooksOfAccBS sections are checked for null. All other nested sections must be present in the
 * input. Each assignment stands alone, so the order of the writes does not matter.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3U_25 : Form
	{
		/// <summary>
		/// Writes the sources-of-funds rows first (1 to 27), then the application-of-funds rows (29
		/// to 84), then the no-books-of-account rows (86 to 89). The parameter is passed by ref but
		/// is never reassigned, so the caller's variable is left unchanged. If any unguarded
		/// intermediate object such as FundSrc, LoanFunds or CurrAssetLoanAdv is null, a
		/// NullReferenceException stops the import part-way. Cells written before that point keep
		/// their new text and later cells keep their old text.
		/// </summary>
		private void ImportPartA_BS(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// Every value in this method goes into this single column, so changing this number
			// moves the whole import to another column.
			int col = 6;
			// Rows that are not listed here, such as 2, 9, 10 and 12, are never written by this
			// method and keep whatever text they already hold.
			sprBalanceSheet_Sheet1.Cells[1, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.PropCap);
			sprBalanceSheet_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.RevResr);
			sprBalanceSheet_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.CapResr);
			sprBalanceSheet_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.StatResr);
			sprBalanceSheet_Sheet1.Cells[6, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.OthResr);
			// Totals like this one are copied from the JSON as given and are not recalculated from
			// rows 3 to 6. For example, if the input has reserves of 100, 200, 0 and 0 but a total
			// of 250, the cell shows 250.
			sprBalanceSheet_Sheet1.Cells[7, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.TotResrNSurp);
			sprBalanceSheet_Sheet1.Cells[8, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.TotPropFund);
			sprBalanceSheet_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.ForeignCurrLoan);
			sprBalanceSheet_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmBank);
			sprBalanceSheet_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmOthrs);
			sprBalanceSheet_Sheet1.Cells[15, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.TotRupeeLoan);
			sprBalanceSheet_Sheet1.Cells[16, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.TotSecrLoan);
			sprBalanceSheet_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.FrmBank);
			sprBalanceSheet_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.FrmOthrs);
			sprBalanceSheet_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.TotUnSecrLoan);
			sprBalanceSheet_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.TotLoanFund);
			sprBalanceSheet_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.DeferredTax);
			// Information.IsNothing is true for a null reference, so rows 24 to 26 are written
			// only when the Advances section exists. When it is missing, those cells are not
			// cleared and can still hold values from an earlier import.
			if (!Information.IsNothing(ITR3.PARTA_BS.FundSrc.Advances))
			{
				sprBalanceSheet_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.FromPrsn);
				sprBalanceSheet_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.FromOthers);
				sprBalanceSheet_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.TotalAdvances);
			}
			// The total of sources of funds is written whether or not the Advances block above was
			// present.
			sprBalanceSheet_Sheet1.Cells[27, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.TotFundSrc);
			sprBalanceSheet_Sheet1.Cells[29, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.GrossBlock);
			sprBalanceSheet_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.Depreciation);
			sprBalanceSheet_Sheet1.Cells[31, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.NetBlock);
			sprBalanceSheet_Sheet1.Cells[32, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.CapWrkProg);
			sprBalanceSheet_Sheet1.Cells[33, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.TotFixedAsset);
			// Investment rows jump from 33 to 36 and from 38 to 40. The rows in between are left
			// alone, in the same way as the other unlisted rows.
			sprBalanceSheet_Sheet1.Cells[36, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.GovtOthSecQuoted);
			sprBalanceSheet_Sheet1.Cells[37, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.GovOthSecUnQoted);
			sprBalanceSheet_Sheet1.Cells[38, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.TotLongTermInv);
			sprBalanceSheet_Sheet1.Cells[40, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.EquityShares);
			sprBalanceSheet_Sheet1.Cells[41, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.PreferShares);
			sprBalanceSheet_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.Debenture);
			sprBalanceSheet_Sheet1.Cells[43, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.TotTradeInv);
			sprBalanceSheet_Sheet1.Cells[44, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TotInvestments);
			// This path runs five levels deep. A null CurrAssetLoanAdv, CurrAsset or Inventories
			// throws here, because none of them is guarded the way Advances is.
			sprBalanceSheet_Sheet1.Cells[48, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StoresConsumables);
			sprBalanceSheet_Sheet1.Cells[49, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.RawMatl);
			sprBalanceSheet_Sheet1.Cells[50, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StkInProcess);
			sprBalanceSheet_Sheet1.Cells[51, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.FinOrTradGood);
			sprBalanceSheet_Sheet1.Cells[52, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.TotInventries);
			sprBalanceSheet_Sheet1.Cells[53, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SndryDebtors);
			sprBalanceSheet_Sheet1.Cells[55, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.CashinHand);
			sprBalanceSheet_Sheet1.Cells[56, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.BankBal);
			sprBalanceSheet_Sheet1.Cells[57, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.TotCashOrBankBal);
			sprBalanceSheet_Sheet1.Cells[58, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.OthCurrAsset);
			sprBalanceSheet_Sheet1.Cells[59, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.TotCurrAsset);
			// Loans and advances sit under the same CurrAssetLoanAdv object as current assets and
			// fill rows 61 to 64. They are written after the current-asset total in row 59.
			sprBalanceSheet_Sheet1.Cells[61, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.AdvRecoverable);
			sprBalanceSheet_Sheet1.Cells[62, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.Deposits);
			sprBalanceSheet_Sheet1.Cells[63, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.BalWithRevAuth);
			sprBalanceSheet_Sheet1.Cells[64, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.TotLoanAdv);
			// In the JSON, current liabilities and provisions are nested inside CurrAssetLoanAdv,
			// not placed beside it. Here they fill rows 68 to 78, and the net current asset figure
			// follows in row 79.
			sprBalanceSheet_Sheet1.Cells[68, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCred);
			sprBalanceSheet_Sheet1.Cells[69, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.LiabForLeasedAsset);
			sprBalanceSheet_Sheet1.Cells[70, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntonLeasedAsset);
			sprBalanceSheet_Sheet1.Cells[71, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntNotDue);
			sprBalanceSheet_Sheet1.Cells[72, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.TotCurrLiabilities);
			sprBalanceSheet_Sheet1.Cells[74, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ITProvision);
			sprBalanceSheet_Sheet1.Cells[75, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ELSuperAnnGratProvision);
			sprBalanceSheet_Sheet1.Cells[76, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.OthProvision);
			sprBalanceSheet_Sheet1.Cells[77, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.TotProvisions);
			sprBalanceSheet_Sheet1.Cells[78, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.TotCurrLiabilitiesProvision);
			sprBalanceSheet_Sheet1.Cells[79, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.NetCurrAsset);
			// The miscellaneous adjustment items fill rows 80 to 83, and the total application of
			// funds follows in row 84.
			sprBalanceSheet_Sheet1.Cells[80, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.MiscExpndr);
			sprBalanceSheet_Sheet1.Cells[81, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.DefTaxAsset);
			sprBalanceSheet_Sheet1.Cells[82, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.AccumaltedLosses);
			sprBalanceSheet_Sheet1.Cells[83, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.TotMiscAdjust);
			sprBalanceSheet_Sheet1.Cells[84, col].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.TotFundApply);
			// Rows 86 to 89 are filled only when the NoBooksOfAccBS section exists. Without it,
			// those cells are not cleared, just as with Advances, so a sheet reused across imports
			// can still show the old amounts.
			if (!Information.IsNothing(ITR3.PARTA_BS.NoBooksOfAccBS))
			{
				sprBalanceSheet_Sheet1.Cells[86, col].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotSundryDbtAmt);
				sprBalanceSheet_Sheet1.Cells[87, col].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotSundryCrdAmt);
				sprBalanceSheet_Sheet1.Cells[88, col].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotStkInTradAmt);
				sprBalanceSheet_Sheet1.Cells[89, col].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.CashBalAmt);
			}
		}
	}
}
