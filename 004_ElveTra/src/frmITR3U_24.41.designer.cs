using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using BriteRex.API21;
using ElveTra;
namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
        private void ImportPartA_BS(ref ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
            int iCol = 6;
            sprBalanceSheet_Sheet1.Cells[1, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.PropCap);

            sprBalanceSheet_Sheet1.Cells[3, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.RevResr);

            sprBalanceSheet_Sheet1.Cells[4, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.CapResr);

            sprBalanceSheet_Sheet1.Cells[5, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.StatResr);

            sprBalanceSheet_Sheet1.Cells[6, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.OthResr);

            sprBalanceSheet_Sheet1.Cells[7, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.TotResrNSurp);

            sprBalanceSheet_Sheet1.Cells[8, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.TotPropFund);

            sprBalanceSheet_Sheet1.Cells[11, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.ForeignCurrLoan);

            sprBalanceSheet_Sheet1.Cells[13, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmBank);

            sprBalanceSheet_Sheet1.Cells[14, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmOthrs);

            sprBalanceSheet_Sheet1.Cells[15, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.TotRupeeLoan);

            sprBalanceSheet_Sheet1.Cells[16, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.TotSecrLoan);

            sprBalanceSheet_Sheet1.Cells[18, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.FrmBank);

            sprBalanceSheet_Sheet1.Cells[19, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.FrmOthrs);

            sprBalanceSheet_Sheet1.Cells[20, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.TotUnSecrLoan);

            sprBalanceSheet_Sheet1.Cells[21, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.TotLoanFund);

            sprBalanceSheet_Sheet1.Cells[22, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.DeferredTax);

            if ((!Information.IsNothing(ITR3.PARTA_BS.FundSrc.Advances)))
            {
                sprBalanceSheet_Sheet1.Cells[24, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.FromPrsn);

                sprBalanceSheet_Sheet1.Cells[25, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.FromOthers);

                sprBalanceSheet_Sheet1.Cells[26, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.TotalAdvances);
            }

            sprBalanceSheet_Sheet1.Cells[27, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.TotFundSrc);

            sprBalanceSheet_Sheet1.Cells[29, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.GrossBlock);

            sprBalanceSheet_Sheet1.Cells[30, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.Depreciation);

            sprBalanceSheet_Sheet1.Cells[31, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.NetBlock);

            sprBalanceSheet_Sheet1.Cells[32, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.CapWrkProg);

            sprBalanceSheet_Sheet1.Cells[33, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.TotFixedAsset);

            sprBalanceSheet_Sheet1.Cells[36, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.GovtOthSecQuoted);

            sprBalanceSheet_Sheet1.Cells[37, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.GovOthSecUnQoted);

            sprBalanceSheet_Sheet1.Cells[38, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.TotLongTermInv);

            sprBalanceSheet_Sheet1.Cells[40, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.EquityShares);

            sprBalanceSheet_Sheet1.Cells[41, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.PreferShares);

            sprBalanceSheet_Sheet1.Cells[42, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.Debenture);

            sprBalanceSheet_Sheet1.Cells[43, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.TotTradeInv);

            sprBalanceSheet_Sheet1.Cells[44, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TotInvestments);

            sprBalanceSheet_Sheet1.Cells[48, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StoresConsumables);

            sprBalanceSheet_Sheet1.Cells[49, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.RawMatl);

            sprBalanceSheet_Sheet1.Cells[50, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StkInProcess);

            sprBalanceSheet_Sheet1.Cells[51, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.FinOrTradGood);

            sprBalanceSheet_Sheet1.Cells[52, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.TotInventries);

            sprBalanceSheet_Sheet1.Cells[53, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SndryDebtors);

            sprBalanceSheet_Sheet1.Cells[55, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.CashinHand);

            sprBalanceSheet_Sheet1.Cells[56, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.BankBal);

            sprBalanceSheet_Sheet1.Cells[57, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.TotCashOrBankBal);

            sprBalanceSheet_Sheet1.Cells[58, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.OthCurrAsset);

            sprBalanceSheet_Sheet1.Cells[59, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.TotCurrAsset);

            sprBalanceSheet_Sheet1.Cells[61, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.AdvRecoverable);

            sprBalanceSheet_Sheet1.Cells[62, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.Deposits);

            sprBalanceSheet_Sheet1.Cells[63, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.BalWithRevAuth);

            sprBalanceSheet_Sheet1.Cells[64, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.TotLoanAdv);

            sprBalanceSheet_Sheet1.Cells[68, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCred);

            sprBalanceSheet_Sheet1.Cells[69, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.LiabForLeasedAsset);

            sprBalanceSheet_Sheet1.Cells[70, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntonLeasedAsset);

            sprBalanceSheet_Sheet1.Cells[71, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntNotDue);

            sprBalanceSheet_Sheet1.Cells[72, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.TotCurrLiabilities);

            sprBalanceSheet_Sheet1.Cells[74, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ITProvision);

            sprBalanceSheet_Sheet1.Cells[75, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ELSuperAnnGratProvision);

            sprBalanceSheet_Sheet1.Cells[76, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.OthProvision);

            sprBalanceSheet_Sheet1.Cells[77, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.TotProvisions);

            sprBalanceSheet_Sheet1.Cells[78, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.TotCurrLiabilitiesProvision);

            sprBalanceSheet_Sheet1.Cells[79, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.NetCurrAsset);

            sprBalanceSheet_Sheet1.Cells[80, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.MiscExpndr);

            sprBalanceSheet_Sheet1.Cells[81, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.DefTaxAsset);

            sprBalanceSheet_Sheet1.Cells[82, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.AccumaltedLosses);

            sprBalanceSheet_Sheet1.Cells[83, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.TotMiscAdjust);

            sprBalanceSheet_Sheet1.Cells[84, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.TotFundApply);

            if ((!Information.IsNothing(ITR3.PARTA_BS.NoBooksOfAccBS)))
            {
                sprBalanceSheet_Sheet1.Cells[86, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotSundryDbtAmt);

                sprBalanceSheet_Sheet1.Cells[87, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotSundryCrdAmt);

                sprBalanceSheet_Sheet1.Cells[88, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotStkInTradAmt);

                sprBalanceSheet_Sheet1.Cells[89, iCol].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.CashBalAmt);
            }

        }
    }
}
