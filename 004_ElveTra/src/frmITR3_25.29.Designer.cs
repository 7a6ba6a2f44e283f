using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        private void ImportPartA_BS(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            int colNo = 6;

            sprBalanceSheet_Sheet1.Cells[1, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.PropCap);

            sprBalanceSheet_Sheet1.Cells[3, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.RevResr);
            sprBalanceSheet_Sheet1.Cells[4, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.CapResr);
            sprBalanceSheet_Sheet1.Cells[5, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.StatResr);
            sprBalanceSheet_Sheet1.Cells[6, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.OthResr);
            sprBalanceSheet_Sheet1.Cells[7, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.TotResrNSurp);

            sprBalanceSheet_Sheet1.Cells[8, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.TotPropFund);

            sprBalanceSheet_Sheet1.Cells[11, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.ForeignCurrLoan);

            sprBalanceSheet_Sheet1.Cells[13, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmBank);
            sprBalanceSheet_Sheet1.Cells[14, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmOthrs);
            sprBalanceSheet_Sheet1.Cells[15, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.TotRupeeLoan);
            sprBalanceSheet_Sheet1.Cells[16, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.TotSecrLoan);

            sprBalanceSheet_Sheet1.Cells[18, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.FrmBank);
            sprBalanceSheet_Sheet1.Cells[19, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.FrmOthrs);
            sprBalanceSheet_Sheet1.Cells[20, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.TotUnSecrLoan);

            sprBalanceSheet_Sheet1.Cells[21, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.TotLoanFund);

            sprBalanceSheet_Sheet1.Cells[22, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.DeferredTax);

            if (!Information.IsNothing(ITR3.PARTA_BS.FundSrc.Advances))
            {
                sprBalanceSheet_Sheet1.Cells[24, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.FromPrsn);
                sprBalanceSheet_Sheet1.Cells[25, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.FromOthers);
                sprBalanceSheet_Sheet1.Cells[26, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.TotalAdvances);
            }

            sprBalanceSheet_Sheet1.Cells[27, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.TotFundSrc);

            sprBalanceSheet_Sheet1.Cells[29, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[30, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.Depreciation);
            sprBalanceSheet_Sheet1.Cells[31, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.NetBlock);
            sprBalanceSheet_Sheet1.Cells[32, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.CapWrkProg);
            sprBalanceSheet_Sheet1.Cells[33, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.TotFixedAsset);

            sprBalanceSheet_Sheet1.Cells[36, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.GovtOthSecQuoted);
            sprBalanceSheet_Sheet1.Cells[37, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.GovOthSecUnQoted);
            sprBalanceSheet_Sheet1.Cells[38, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.TotLongTermInv);

            sprBalanceSheet_Sheet1.Cells[40, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.EquityShares);
            sprBalanceSheet_Sheet1.Cells[41, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.PreferShares);
            sprBalanceSheet_Sheet1.Cells[42, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.Debenture);
            sprBalanceSheet_Sheet1.Cells[43, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.TotTradeInv);

            sprBalanceSheet_Sheet1.Cells[44, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TotInvestments);

            sprBalanceSheet_Sheet1.Cells[48, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StoresConsumables);
            sprBalanceSheet_Sheet1.Cells[49, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.RawMatl);
            sprBalanceSheet_Sheet1.Cells[50, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StkInProcess);
            sprBalanceSheet_Sheet1.Cells[51, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.FinOrTradGood);
            sprBalanceSheet_Sheet1.Cells[52, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.TotInventries);

            sprBalanceSheet_Sheet1.Cells[53, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SndryDebtors);

            sprBalanceSheet_Sheet1.Cells[55, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.CashinHand);
            sprBalanceSheet_Sheet1.Cells[56, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.BankBal);
            sprBalanceSheet_Sheet1.Cells[57, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.TotCashOrBankBal);

            sprBalanceSheet_Sheet1.Cells[58, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.OthCurrAsset);
            sprBalanceSheet_Sheet1.Cells[59, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.TotCurrAsset);

            sprBalanceSheet_Sheet1.Cells[61, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.AdvRecoverable);
            sprBalanceSheet_Sheet1.Cells[62, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.Deposits);
            sprBalanceSheet_Sheet1.Cells[63, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.BalWithRevAuth);
            sprBalanceSheet_Sheet1.Cells[64, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.TotLoanAdv);

            sprBalanceSheet_Sheet1.Cells[68, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCred);
            sprBalanceSheet_Sheet1.Cells[69, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.LiabForLeasedAsset);
            sprBalanceSheet_Sheet1.Cells[70, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntonLeasedAsset);
            sprBalanceSheet_Sheet1.Cells[71, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntNotDue);
            sprBalanceSheet_Sheet1.Cells[72, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.TotCurrLiabilities);

            sprBalanceSheet_Sheet1.Cells[74, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ITProvision);
            sprBalanceSheet_Sheet1.Cells[75, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ELSuperAnnGratProvision);
            sprBalanceSheet_Sheet1.Cells[76, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.OthProvision);
            sprBalanceSheet_Sheet1.Cells[77, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.TotProvisions);

            sprBalanceSheet_Sheet1.Cells[78, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.TotCurrLiabilitiesProvision);

            sprBalanceSheet_Sheet1.Cells[79, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.NetCurrAsset);

            sprBalanceSheet_Sheet1.Cells[80, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.MiscExpndr);
            sprBalanceSheet_Sheet1.Cells[81, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.DefTaxAsset);
            sprBalanceSheet_Sheet1.Cells[82, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.AccumaltedLosses);
            sprBalanceSheet_Sheet1.Cells[83, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.TotMiscAdjust);

            sprBalanceSheet_Sheet1.Cells[84, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.TotFundApply);

            if (!Information.IsNothing(ITR3.PARTA_BS.NoBooksOfAccBS))
            {
                sprBalanceSheet_Sheet1.Cells[86, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotSundryDbtAmt);
                sprBalanceSheet_Sheet1.Cells[87, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotSundryCrdAmt);
                sprBalanceSheet_Sheet1.Cells[88, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotStkInTradAmt);
                sprBalanceSheet_Sheet1.Cells[89, colNo].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.CashBalAmt);
            }
        }
    }
}
