using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using System.Security.Cryptography;
using static BriteRex.API21.ITR7_25MainJson;

namespace ElveTra
{
    public partial class frmITR7_25
    {


        private void GeneratePatA_BS(ref ITR7Json ITR7)
        {

            ITR7.PARTA_BS = new ITR7Json.PARTA_BSJson();

            ITR7.PARTA_BS.SourcesOfFund = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson();
            ITR7.PARTA_BS.SourcesOfFund.OwnFund = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson();
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[2, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[3, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[4, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11 = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[5, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[6, 6].Value)));
            if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value) != 0 | dtBS_OthRes.Rows.Count > 0)
            {
                ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve = new System.Collections.Generic.List<ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson>();
                for (i = 0; i <= dtBS_OthRes.Rows.Count - 1; i++)
                {
                    ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson obj = new ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson();
                    obj.Nature = dtBS_OthRes.Rows[i]["Col1"].ToString();
                    obj.Amount = Convert.ToInt64(Math.Round(Conversion.Val(dtBS_OthRes.Rows[i]["Col2"].ToString())));
                    ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve.Add(obj);
                }
            }

            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[8, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.LongTermBorrowingsJson();
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[10, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[11, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[12, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.Advances = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[13, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.TotSourceFund = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[14, 6].Value)));

            ITR7.PARTA_BS.ApplicationOfFunds = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.FixedAssetJson();
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.GrossBlock = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[17, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.Depreciation = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[18, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.NetBlock = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[19, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.Investements = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[20, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.Inventory = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[23, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.SundryDebtor = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[24, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson.CashNCashEquivalentsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.BalWithBanks = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[26, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.CashInHand = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.Others = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[28, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[29, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.OtherCurrAssets = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[30, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.TotCurrAssets = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[31, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.LoansandAdvances = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[32, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.Total = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[33, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson.CurrLiabilityJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[36, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[37, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[38, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[39, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[40, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[41, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.AccBalAnyOthRes = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[42, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[43, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5 = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[44, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5 = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[45, 6].Value)));
        }

        private void GenerateSchedule_R(ref ITR7Json ITR7)
        {

            ITR7.ITRScheduleR = new ITR7Json.ITRScheduleRJson();
            ITR7.ITRScheduleR.ClosngBalSchJ = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmntJson();
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 1].Value)));
            ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 2].Value)));
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 3].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleRJson.ReasonsOfDiffJson();
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 1].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 2].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 3].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 1].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 2].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 3].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 1].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 2].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 3].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 1].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 2].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 3].Value)));
            ITR7.ITRScheduleR.ClosngBalBalSheet = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt3Json();
            ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 1].Value)));
            ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 2].Value)));
            ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 3].Value)));

        }


        public void GenerateScheduleVDA(ref ITR7Json ITR7)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleVDA = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleVDAJson();
                ITR7.ScheduleVDA.ScheduleVDADtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson>();

                for (short j = 0, loopTo = Convert.ToInt16(sprVDA_Sheet1.NonEmptyRowCount - 1); j <= loopTo; j++)
                {
                    BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson obj = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    obj.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                    obj.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[j, 1].Text).ToString("yyyy-MM-dd");
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[j, 2].Text, "BI:Business Income", false) == 0)
                        obj.HeadUndIncTaxed = "BI";
                    else if (Operators.CompareString(sprVDA_Sheet1.Cells[j, 2].Text, "CG:Capital Gain", false) == 0)
                        obj.HeadUndIncTaxed = "CG";

                    obj.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[j, 3].Value)));
                    obj.ConsidReceived = Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[j, 4].Value)));
                    obj.IncomeFromVDA = Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[j, 5].Value)));
                    ITR7.ScheduleVDA.ScheduleVDADtls.Add(obj);
                }
                ITR7.ScheduleVDA.TotIncBusiness = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR7.ScheduleVDA.TotIncCapGain = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDACG.Text)));

            }

        }


    }
}
