using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {

        private void ImportScheduleVDA(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            short iRow = 0;
            if (!Information.IsNothing(ITR7.ScheduleVDA) && !Information.IsNothing(ITR7.ScheduleVDA.ScheduleVDADtls))
            {
                foreach (var vdaDtl in ITR7.ScheduleVDA.ScheduleVDADtls)
                {
                    if (iRow >= sprVDA_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView argsheetView = sprVDA_Sheet1;
                        var withBlock = argsheetView;
                        withBlock.RowCount = checked(withBlock.RowCount + 1);
                    }

                    if (Information.IsDate(vdaDtl.DateofAcquisition))
                        sprVDA_Sheet1.Cells[iRow, 0].Text =
                            Strings.Format(Conversions.ToDate(vdaDtl.DateofAcquisition), "dd/MM/yyyy");
                    if (Information.IsDate(vdaDtl.DateofTransfer))
                        sprVDA_Sheet1.Cells[iRow, 1].Text =
                            Strings.Format(Conversions.ToDate(vdaDtl.DateofTransfer), "dd/MM/yyyy");
                    if (Operators.CompareString(vdaDtl.HeadUndIncTaxed, "BI", false) == 0)
                        sprVDA_Sheet1.Cells[iRow, 2].Text = "BI:Business Income";
                    else if (Operators.CompareString(vdaDtl.HeadUndIncTaxed, "CG",
                                 false) == 0)
                        sprVDA_Sheet1.Cells[iRow, 2].Text = "CG:Capital Gain";
                    sprVDA_Sheet1.Cells[iRow, 3].Value = vdaDtl.AcquisitionCost;
                    sprVDA_Sheet1.Cells[iRow, 4].Value = vdaDtl.ConsidReceived;
                    sprVDA_Sheet1.Cells[iRow, 5].Value = vdaDtl.IncomeFromVDA;
                    iRow = checked((short)(iRow + 1));
                }

                txtTotalVDABP.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncCapGain);
            }

            sprVDA_Change(null, null);
        }

        private void ImportScheduleA(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus))
            {
                sprSchER_Sheet1.Cells[0, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Revenue;
                sprSchER_Sheet1.Cells[0, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Capital;
                sprSchER_Sheet1.Cells[0, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85))
            {
                sprSchER_Sheet1.Cells[1, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Revenue;
                sprSchER_Sheet1.Cells[1, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Capital;
                sprSchER_Sheet1.Cells[1, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.Religious))
            {
                sprSchER_Sheet1.Cells[2, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Revenue;
                sprSchER_Sheet1.Cells[2, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Capital;
                sprSchER_Sheet1.Cells[2, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor))
            {
                sprSchER_Sheet1.Cells[3, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Revenue;
                sprSchER_Sheet1.Cells[3, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Capital;
                sprSchER_Sheet1.Cells[3, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.Educational))
            {
                sprSchER_Sheet1.Cells[4, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Revenue;
                sprSchER_Sheet1.Cells[4, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Capital;
                sprSchER_Sheet1.Cells[4, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.Yoga))
            {
                sprSchER_Sheet1.Cells[5, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Revenue;
                sprSchER_Sheet1.Cells[5, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Capital;
                sprSchER_Sheet1.Cells[5, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief))
            {
                sprSchER_Sheet1.Cells[6, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Revenue;
                sprSchER_Sheet1.Cells[6, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Capital;
                sprSchER_Sheet1.Cells[6, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt))
            {
                sprSchER_Sheet1.Cells[7, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Revenue;
                sprSchER_Sheet1.Cells[7, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Capital;
                sprSchER_Sheet1.Cells[7, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc))
            {
                sprSchER_Sheet1.Cells[8, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Revenue;
                sprSchER_Sheet1.Cells[8, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Capital;
                sprSchER_Sheet1.Cells[8, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility))
            {
                sprSchER_Sheet1.Cells[9, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Revenue;
                sprSchER_Sheet1.Cells[9, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Capital;
                sprSchER_Sheet1.Cells[9, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov))
            {
                sprSchER_Sheet1.Cells[10, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Revenue;
                sprSchER_Sheet1.Cells[10, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Capital;
                sprSchER_Sheet1.Cells[10, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A))
            {
                sprSchER_Sheet1.Cells[11, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Revenue;
                sprSchER_Sheet1.Cells[11, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Capital;
                sprSchER_Sheet1.Cells[11, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst) &&
                !Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11))
            {
                sprSchER_Sheet1.Cells[12, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Revenue;
                sprSchER_Sheet1.Cells[12, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Capital;
                sprSchER_Sheet1.Cells[12, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication))
            {
                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication))
                {
                    sprSchER_Sheet1.Cells[13, 1].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Revenue;
                    sprSchER_Sheet1.Cells[13, 2].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Capital;
                    sprSchER_Sheet1.Cells[13, 3].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund))
                {
                    sprSchER_Sheet1.Cells[14, 1].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Revenue;
                    sprSchER_Sheet1.Cells[14, 2].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Capital;
                    sprSchER_Sheet1.Cells[14, 3].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus))
                {
                    sprSchER_Sheet1.Cells[15, 1].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Revenue;
                    sprSchER_Sheet1.Cells[15, 2].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Capital;
                    sprSchER_Sheet1.Cells[15, 3].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject))
                {
                    sprSchER_Sheet1.Cells[16, 1].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Revenue;
                    sprSchER_Sheet1.Cells[16, 2].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Capital;
                    sprSchER_Sheet1.Cells[16, 3].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust))
                {
                    sprSchER_Sheet1.Cells[17, 1].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Revenue;
                    sprSchER_Sheet1.Cells[17, 2].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Capital;
                    sprSchER_Sheet1.Cells[17, 3].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd))
                {
                    sprSchER_Sheet1.Cells[18, 1].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Revenue;
                    sprSchER_Sheet1.Cells[18, 2].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Capital;
                    sprSchER_Sheet1.Cells[18, 3].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd))
                {
                    sprSchER_Sheet1.Cells[19, 1].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Revenue;
                    sprSchER_Sheet1.Cells[19, 2].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Capital;
                    sprSchER_Sheet1.Cells[19, 3].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject))
                {
                    sprSchER_Sheet1.Cells[20, 1].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Revenue;
                    sprSchER_Sheet1.Cells[20, 2].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Capital;
                    sprSchER_Sheet1.Cells[20, 3].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure))
                {
                    sprSchER_Sheet1.Cells[21, 1].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Revenue;
                    sprSchER_Sheet1.Cells[21, 2].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Capital;
                    sprSchER_Sheet1.Cells[21, 3].Value =
                        ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Total;
                }
            }

            if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn))
            {
                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn))
                {
                    sprSchER_Sheet1.Cells[22, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Revenue;
                    sprSchER_Sheet1.Cells[22, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Capital;
                    sprSchER_Sheet1.Cells[22, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty))
                {
                    sprSchER_Sheet1.Cells[23, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Revenue;
                    sprSchER_Sheet1.Cells[23, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Capital;
                    sprSchER_Sheet1.Cells[23, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr))
                {
                    sprSchER_Sheet1.Cells[24, 1].Value =
                        ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Revenue;
                    sprSchER_Sheet1.Cells[24, 2].Value =
                        ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Capital;
                    sprSchER_Sheet1.Cells[24, 3].Value =
                        ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr))
                {
                    sprSchER_Sheet1.Cells[25, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Revenue;
                    sprSchER_Sheet1.Cells[25, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Capital;
                    sprSchER_Sheet1.Cells[25, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per))
                {
                    sprSchER_Sheet1.Cells[26, 1].Value =
                        ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Revenue;
                    sprSchER_Sheet1.Cells[26, 2].Value =
                        ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Capital;
                    sprSchER_Sheet1.Cells[26, 3].Value =
                        ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.Corpus))
                {
                    sprSchER_Sheet1.Cells[27, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Revenue;
                    sprSchER_Sheet1.Cells[27, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Capital;
                    sprSchER_Sheet1.Cells[27, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund))
                {
                    sprSchER_Sheet1.Cells[28, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Revenue;
                    sprSchER_Sheet1.Cells[28, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Capital;
                    sprSchER_Sheet1.Cells[28, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.OthersInc) &&
                    !Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls))
                {
                    foreach (var i in ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls)
                    {
                        DataRow dtrow = dtER_OthInc.NewRow();
                        dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtrow["AY"] = TPITRMod1.strAY;
                        dtrow["Description"] = "ER_OthInc";
                        dtrow["Col1"] = i.OthNatOfInc;
                        dtrow["Col2"] = i.OthRevAmount;
                        dtrow["Col3"] = i.OthCapAmount;
                        dtrow["ITRType"] = "ITR-7";
                        dtER_OthInc.Rows.Add(dtrow);
                    }

                    sprSchER_Sheet1.Cells[29, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Revenue;
                    sprSchER_Sheet1.Cells[29, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Capital;
                    sprSchER_Sheet1.Cells[29, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Total;
                }
            }

            sprSchER_Sheet1.Cells[30, 1].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Revenue;
            sprSchER_Sheet1.Cells[30, 2].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Capital;
            sprSchER_Sheet1.Cells[30, 3].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Total;

            if (!Information.IsNothing(ITR7.ScheduleA.AmountNotPaidPY))
            {
                sprSchER_Sheet1.Cells[31, 1].Value = ITR7.ScheduleA.AmountNotPaidPY.Revenue;
                sprSchER_Sheet1.Cells[31, 2].Value = ITR7.ScheduleA.AmountNotPaidPY.Capital;
                sprSchER_Sheet1.Cells[31, 3].Value = ITR7.ScheduleA.AmountNotPaidPY.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AmountPaidPY))
            {
                sprSchER_Sheet1.Cells[32, 1].Value = ITR7.ScheduleA.AmountPaidPY.Revenue;
                sprSchER_Sheet1.Cells[32, 2].Value = ITR7.ScheduleA.AmountPaidPY.Capital;
                sprSchER_Sheet1.Cells[32, 3].Value = ITR7.ScheduleA.AmountPaidPY.Total;
            }

            sprSchER_Sheet1.Cells[33, 1].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Revenue;
            sprSchER_Sheet1.Cells[33, 2].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Capital;
            sprSchER_Sheet1.Cells[33, 3].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Total;
        }

        private void ImportScheduleR(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ITRScheduleR.ClosngBalSchJ))
            {
                SprScheduleR_Sheet1.Cells[0, 1].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b;
                SprScheduleR_Sheet1.Cells[0, 2].Value = ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived;
                SprScheduleR_Sheet1.Cells[0, 3].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan;
            }

            if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff))
            {
                if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff))
                {
                    SprScheduleR_Sheet1.Cells[1, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[1, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[1, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan;
                }

                if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset))
                {
                    SprScheduleR_Sheet1.Cells[2, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[2, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[2, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan;
                }

                if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation))
                {
                    SprScheduleR_Sheet1.Cells[3, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[3, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[3, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan;
                }

                if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason))
                {
                    SprScheduleR_Sheet1.Cells[4, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[4, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[4, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan;
                }
            }

            SprScheduleR_Sheet1.Cells[5, 1].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b;
            SprScheduleR_Sheet1.Cells[5, 2].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived;
            SprScheduleR_Sheet1.Cells[5, 3].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan;
        }
    }
}
