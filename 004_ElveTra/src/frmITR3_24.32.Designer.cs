using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private void ImportPartA_BS(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // BALANCE SHEET

            var _with1 = sprBalanceSheet_Sheet1;
            const int clmndx = 6;

            // Sources of funds...
            _with1.Cells[1, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.PropCap);
            _with1.Cells[3, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.RevResr);
            _with1.Cells[4, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.CapResr);
            _with1.Cells[5, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.StatResr);
            _with1.Cells[6, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.OthResr);
            _with1.Cells[7, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.ResrNSurp.TotResrNSurp);
            _with1.Cells[8, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.PropFund.TotPropFund);

            _with1.Cells[11, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.ForeignCurrLoan);

            _with1.Cells[13, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmBank);
            _with1.Cells[14, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.FrmOthrs);
            _with1.Cells[15, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.RupeeLoan.TotRupeeLoan);
            _with1.Cells[16, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.SecrLoan.TotSecrLoan);

            _with1.Cells[18, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.FrmBank);
            _with1.Cells[19, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.FrmOthrs);
            _with1.Cells[20, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.UnsecrLoan.TotUnSecrLoan);
            _with1.Cells[21, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.LoanFunds.TotLoanFund);

            _with1.Cells[22, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.DeferredTax);

            if ((ITR3.PARTA_BS.FundSrc.Advances is object))
            {
                _with1.Cells[24, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.FromPrsn);
                _with1.Cells[25, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.FromOthers);
                _with1.Cells[26, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.Advances.TotalAdvances);
            }

            _with1.Cells[27, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundSrc.TotFundSrc);

            // Application of funds...
            _with1.Cells[29, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.GrossBlock);
            _with1.Cells[30, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.Depreciation);
            _with1.Cells[31, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.NetBlock);
            _with1.Cells[32, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.CapWrkProg);
            _with1.Cells[33, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.FixedAsset.TotFixedAsset);

            _with1.Cells[36, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.GovtOthSecQuoted);
            _with1.Cells[37, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.GovOthSecUnQoted);
            _with1.Cells[38, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.LongTermInv.TotLongTermInv);

            _with1.Cells[40, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.EquityShares);
            _with1.Cells[41, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.PreferShares);
            _with1.Cells[42, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.Debenture);
            _with1.Cells[43, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TradeInv.TotTradeInv);

            _with1.Cells[44, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.Investments.TotInvestments);

            _with1.Cells[48, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StoresConsumables);
            _with1.Cells[49, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.RawMatl);
            _with1.Cells[50, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.StkInProcess);
            _with1.Cells[51, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.FinOrTradGood);
            _with1.Cells[52, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.Inventories.TotInventries);

            _with1.Cells[53, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.SndryDebtors);

            _with1.Cells[55, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.CashinHand);
            _with1.Cells[56, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.BankBal);
            _with1.Cells[57, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.CashOrBankBal.TotCashOrBankBal);

            _with1.Cells[58, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.OthCurrAsset);

            _with1.Cells[59, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrAsset.TotCurrAsset);

            _with1.Cells[61, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.AdvRecoverable);
            _with1.Cells[62, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.Deposits);
            _with1.Cells[63, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.BalWithRevAuth);
            
            _with1.Cells[64, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.LoanAdv.TotLoanAdv);

            _with1.Cells[68, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.SundryCred);
            _with1.Cells[69, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.LiabForLeasedAsset);
            _with1.Cells[70, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntonLeasedAsset);
            _with1.Cells[71, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.AccrIntNotDue);
            _with1.Cells[72, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.CurrLiabilities.TotCurrLiabilities);

            _with1.Cells[74, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ITProvision);
            _with1.Cells[75, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.ELSuperAnnGratProvision);
            _with1.Cells[76, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.OthProvision);
            _with1.Cells[77, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.Provisions.TotProvisions);

            _with1.Cells[78, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.CurrLiabilitiesProv.TotCurrLiabilitiesProvision);

            _with1.Cells[79, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.CurrAssetLoanAdv.NetCurrAsset);

            _with1.Cells[80, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.MiscExpndr);
            _with1.Cells[81, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.DefTaxAsset);
            _with1.Cells[82, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.AccumaltedLosses);
            _with1.Cells[83, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.MiscAdjust.TotMiscAdjust);

            _with1.Cells[84, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.FundApply.TotFundApply);

            if ((ITR3.PARTA_BS.NoBooksOfAccBS is object))
            {

                _with1.Cells[86, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotSundryDbtAmt);
                _with1.Cells[87, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotSundryCrdAmt);
                _with1.Cells[88, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.TotStkInTradAmt);
                _with1.Cells[89, clmndx].Text = Conversions.ToString(ITR3.PARTA_BS.NoBooksOfAccBS.CashBalAmt);

            }
        }
    }
}
