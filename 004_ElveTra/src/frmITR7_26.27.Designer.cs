using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {

        private void GeneratePatA_BS(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            ITR7.PARTA_BS = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson();
            ITR7.PARTA_BS.SourcesOfFund = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson();
            ITR7.PARTA_BS.SourcesOfFund.OwnFund = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson();
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[2, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[3, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[4, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11 =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[5, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[6, 6].Value));
            if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value) != 0 | dtBS_OthRes.Rows.Count > 0)
            {
                ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson>();
                i = 0;
                int loopTo = dtBS_OthRes.Rows.Count - 1;
                while (i <= loopTo)
                {
                    var OtherReserve = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson();
                    OtherReserve.Nature =dtBS_OthRes.Rows[i]["Col1"].ToString();
                    OtherReserve.Amount =(long)Math.Round(Conversion.Val(dtBS_OthRes.Rows[i]["Col2"].ToString()));
                    ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve.Add(OtherReserve);
                    i = i + 1;
                }
            }

            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[8, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.LongTermBorrowingsJson();
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[10, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[11, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[12, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.Advances =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[13, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.TotSourceFund =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[14, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.FixedAssetJson();
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.GrossBlock =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[17, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.Depreciation =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[18, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.NetBlock =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[19, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.Investements =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[20, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.Inventory =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[23, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.SundryDebtor =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[24, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson.CashNCashEquivalentsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.BalWithBanks =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[26, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.CashInHand =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.Others =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[28, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[29, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.OtherCurrAssets =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[30, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.TotCurrAssets =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[31, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.LoansandAdvances =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[32, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.Total =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[33, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson.CurrLiabilityJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[36, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[37, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[38, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[39, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[40, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[41, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.AccBalAnyOthRes =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[42, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[43, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5 =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[44, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5 =(long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[45, 6].Value));
        }

        private void GenerateSchedule_R(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            ITR7.ITRScheduleR = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ITRScheduleRJson();
            ITR7.ITRScheduleR.ClosngBalSchJ = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmntJson();
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 1].Value));
            ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 2].Value));
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 3].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ITRScheduleRJson.ReasonsOfDiffJson();
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 1].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 2].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 3].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 1].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 2].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 3].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 1].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 2].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 3].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 1].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 2].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 3].Value));
            ITR7.ITRScheduleR.ClosngBalBalSheet = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt3Json();
            ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 1].Value));
            ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 2].Value));
            ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan =(long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 3].Value));
        }


        public void GenerateScheduleVDA(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleVDA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleVDAJson();
                ITR7.ScheduleVDA.ScheduleVDADtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson>();
                var loopTo = (short)(sprVDA_Sheet1.NonEmptyRowCount - 1);
                for (short j = 0; j <= loopTo; j = (short)unchecked(j + 1))
                {
                    var SheduleVDA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    SheduleVDA.DateofAcquisition =Conversions.ToDate(sprVDA_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                    SheduleVDA.DateofTransfer =Conversions.ToDate(sprVDA_Sheet1.Cells[j, 1].Text).ToString("yyyy-MM-dd");
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[j, 2].Text, "BI:Business Income", false) == 0)
                    {
                        SheduleVDA.HeadUndIncTaxed = "BI";
                    }
                    else if (Operators.CompareString(sprVDA_Sheet1.Cells[j, 2].Text, "CG:Capital Gain", false) == 0)
                    {
                        SheduleVDA.HeadUndIncTaxed = "CG";
                    }

                    SheduleVDA.AcquisitionCost =(long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[j, 3].Value));
                    SheduleVDA.ConsidReceived =(long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[j, 4].Value));
                    SheduleVDA.IncomeFromVDA =(long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[j, 5].Value));
                    ITR7.ScheduleVDA.ScheduleVDADtls.Add(SheduleVDA);
                }

                ITR7.ScheduleVDA.TotIncBusiness =(long)Math.Round(Conversion.Val(txtTotalVDABP.Text));
                ITR7.ScheduleVDA.TotIncCapGain =(long)Math.Round(Conversion.Val(txtTotalVDACG.Text));
            }
        }
    }
}
