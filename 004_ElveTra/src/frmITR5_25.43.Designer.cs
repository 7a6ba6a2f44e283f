using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private void GenerateSchedule80GGC_80IAC_80LA(ref ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80GGC = new ITR5_25MainJson.ITRJson.ITR5Json.Schedule80GGCJson();
                ITR5.Schedule80GGC.Schedule80GGCDetails = new System.Collections.Generic.List<ITR5_25MainJson.ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var tmpSchedule80GGC = new ITR5_25MainJson.ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text) == true)
                    {
                        tmpSchedule80GGC.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    tmpSchedule80GGC.DonationAmtCash = System.Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text)));
                    tmpSchedule80GGC.DonationAmtOtherMode = System.Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text)));
                    tmpSchedule80GGC.DonationAmt = System.Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text)));
                    tmpSchedule80GGC.EligibleDonationAmt = System.Convert.ToInt64(Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text)));
                    tmpSchedule80GGC.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    tmpSchedule80GGC.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR5.Schedule80GGC.Schedule80GGCDetails.Add(tmpSchedule80GGC);
                }
                ITR5.Schedule80GGC.TotalDonationAmtCash80GGC = System.Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCCash.Text)));
                ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC = System.Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCOther.Text)));
                ITR5.Schedule80GGC.TotalDonationsUs80GGC = System.Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCTotal.Text)));
                ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC = System.Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCeligibleamt.Text)));
            }

            //Schedule 80IAC
            if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80IAC = new ITR5_25MainJson.ITRJson.ITR5Json.Schedule80IACJSon();
                for (i = 0; i <= sprSch80IAC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    if (Information.IsDate(sprSch80IAC_Sheet1.Cells[i, 0].Text) == true)
                    {
                        ITR5.Schedule80IAC.DateIncrpStrup = Strings.Format(Conversions.ToDate(sprSch80IAC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    ITR5.Schedule80IAC.NatureOfBusiness = sprSch80IAC_Sheet1.Cells[i, 1].Text;
                    ITR5.Schedule80IAC.InterMnstBoardCertNum = sprSch80IAC_Sheet1.Cells[i, 2].Text;
                    ITR5.Schedule80IAC.FstAYDeduction = sprSch80IAC_Sheet1.Cells[i, 3].Text;
                    ITR5.Schedule80IAC.AmtDedCurAY = System.Convert.ToInt64(Math.Round(Conversion.Val(sprSch80IAC_Sheet1.Cells[i, 4].Text)));
                }
            }

            //Schedule80LA
            if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80LA = new ITR5_25MainJson.ITRJson.ITR5Json.Schedule80LAJson();
                ITR5.Schedule80LA.Schedule80LADtls = new System.Collections.Generic.List<ITR5_25MainJson.ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon>();
                for (i = 0; i <= sprsch80LA_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var tmpsch80LA = new ITR5_25MainJson.ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon();
                    tmpsch80LA.SubSecDedClmd = sprsch80LA_Sheet1.Cells[i, 0].Text;
                    tmpsch80LA.EntityType = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 1].Value);
                    tmpsch80LA.IncmTypeUnt = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 2].Value);
                    tmpsch80LA.RegGNTAuth = sprsch80LA_Sheet1.Cells[i, 3].Text;
                    if (Information.IsDate(sprsch80LA_Sheet1.Cells[i, 4].Text) == true)
                    {
                        tmpsch80LA.RegDate = Strings.Format(Conversions.ToDate(sprsch80LA_Sheet1.Cells[i, 4].Text), "yyyy-MM-dd");

                    }
                    tmpsch80LA.RegNumber = sprsch80LA_Sheet1.Cells[i, 5].Text;
                    tmpsch80LA.FstAYDeduction = sprsch80LA_Sheet1.Cells[i, 6].Text;
                    tmpsch80LA.AmtDedCurAY = System.Convert.ToInt64(Math.Round(Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Text)));
                    ITR5.Schedule80LA.Schedule80LADtls.Add(tmpsch80LA);
                }
                ITR5.Schedule80LA.Total = System.Convert.ToInt64(Math.Round(Conversion.Val(txtsch80LATotal.Text)));
            }
        }

        private void GenerateSchedule115TD(ref ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            ITR5.Schedule115TD = new ITR5_25MainJson.ITRJson.ITR5Json.Schedule115TDJson();
            ITR5.Schedule115TD.FMVTotTrustInst = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_1.Text)));
            ITR5.Schedule115TD.LessTotLiaTrustInst = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_2.Text)));
            ITR5.Schedule115TD.NetValAsst = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_3.Text)));
            ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101 = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4i.Text)));
            ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4ii.Text)));
            ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4iii.Text)));
            ITR5.Schedule115TD.FMVTotal = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4iv.Text)));
            ITR5.Schedule115TD.LiabilityRespectofAsset4Above = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_5.Text)));
            ITR5.Schedule115TD.AccretedIncomeSection115TD = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_6.Text)));
            ITR5.Schedule115TD.AddIncPay115TDMarginalRate = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_7.Text)));
            ITR5.Schedule115TD.InterestPayable115TE = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_8.Text)));
            if (Information.IsDate(txt115TD_9.Text))
            {
                ITR5.Schedule115TD.SpecifiedDateUs115TD = string.Format(Conversions.ToDate(txt115TD_9.Text).ToString("yyyy-MM-dd"));
            }
            ITR5.Schedule115TD.AddIncIntstPayb = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_10.Text)));
            ITR5.Schedule115TD.TaxIntstPaid = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_11.Text)));
            ITR5.Schedule115TD.NetPaybleRefble = System.Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_12.Text)));
            if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule115TD.DepositofTaxAccInc = new ITR5_25MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new System.Collections.Generic.List<ITR5_25MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                for (i = 0; i <= spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var tmpSchedule115TD = new ITR5_25MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    tmpSchedule115TD.BSRCode = spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text;
                    tmpSchedule115TD.NameBankBranch = spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text) == true)
                    {
                        tmpSchedule115TD.DateDep = Conversions.ToDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    tmpSchedule115TD.SrlNoOfChaln = Conversions.ToLong(spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text);
                    tmpSchedule115TD.Amount = System.Convert.ToInt64(Math.Round(Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value)));
                    ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(tmpSchedule115TD);
                }
            }
        }

        public void GenerateScheduleVDA(ref ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleVDA = new ITR5_25MainJson.ITRJson.ITR5Json.ScheduleVDAJson();
                ITR5.ScheduleVDA.ScheduleVDADtls = new System.Collections.Generic.List<ITR5_25MainJson.ITRJson.ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson>();
                for (short i = 0, loopTo = checked((short)(sprVDA_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i = checked((short)unchecked(i + 1)))
                {
                    var VDATmp = new ITR5_25MainJson.ITRJson.ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    VDATmp.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    VDATmp.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 1].Text).ToString("yyyy-MM-dd");
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI : Business Income", false) == 0)
                    {
                        VDATmp.HeadUndIncTaxed = "BI";
                    }
                    else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG : Capital Gain", false) == 0)
                    {
                        VDATmp.HeadUndIncTaxed = "CG";
                    }
                    VDATmp.AcquisitionCost = System.Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value)));
                    VDATmp.ConsidReceived = System.Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value)));
                    VDATmp.IncomeFromVDA = System.Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value)));
                    ITR5.ScheduleVDA.ScheduleVDADtls.Add(VDATmp);
                }
                ITR5.ScheduleVDA.TotIncBusiness = System.Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR5.ScheduleVDA.TotIncCapGain = System.Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDACG.Text)));
            }
        }

        private void ImportScheduleVDA(ref ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            short i = 0;
            if (!(ITR5.ScheduleVDA == null) && !(ITR5.ScheduleVDA.ScheduleVDADtls == null))
            {
                foreach (var _VDA in ITR5.ScheduleVDA.ScheduleVDADtls)
                {
                    ITR5_25MainJson.ITRJson.ITR5Json.ScheduleVDAJson.ScheduleVDADtlsJson VDA = _VDA;
                    if (i >= sprVDA_Sheet1.RowCount)
                        sprVDA_Sheet1.RowCount += 1;
                    if (Information.IsDate(VDA.DateofAcquisition))
                    {
                        sprVDA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(VDA.DateofAcquisition), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(VDA.DateofTransfer))
                    {
                        sprVDA_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(VDA.DateofTransfer), "dd/MM/yyyy");
                    }
                    if (Operators.CompareString(VDA.HeadUndIncTaxed, "BI", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[i, 2].Text = "BI : Business Income";
                    }
                    else if (Operators.CompareString(VDA.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[i, 2].Text = "CG : Capital Gain";
                    }
                    sprVDA_Sheet1.Cells[i, 3].Value = VDA.AcquisitionCost;
                    sprVDA_Sheet1.Cells[i, 4].Value = VDA.ConsidReceived;
                    sprVDA_Sheet1.Cells[i, 5].Value = VDA.IncomeFromVDA;
                    i = checked((short)(i + 1));
                }
                txtTotalVDABP.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR5.ScheduleVDA.TotIncCapGain);
            }
            sprVDA_Change(null, null);
        }

        private void ImportTPSA(ref ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            if (!(ITR5.ScheduleTPSA == null))
            {
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR5.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR5.ScheduleTPSA.AdditionalIncTax18PercAbove);
                txtSurcharge12Perc.Text = Conversions.ToString(ITR5.ScheduleTPSA.Surcharge12Perc);
                txtHealthEducationCess.Text = Conversions.ToString(ITR5.ScheduleTPSA.HealthEducationCess);
                txtTotalAdditionalTax.Text = Conversions.ToString(ITR5.ScheduleTPSA.TotalAdditionalTax);
                txtTaxesPaid.Text = Conversions.ToString(ITR5.ScheduleTPSA.TaxesPaid);
                txtNetTaxPayable.Text = Conversions.ToString(ITR5.ScheduleTPSA.NetTaxPayable);
                i = 0;
                if (!(ITR5.ScheduleTPSA == null) && !(ITR5.ScheduleTPSA.DtlsTaxesPaid == null))
                {
                    foreach (var _TaxesPaid in ITR5.ScheduleTPSA.DtlsTaxesPaid)
                    {
                        ITR5_25MainJson.ITRJson.ITR5Json.ScheduleTPSAJson.DtlsTaxesPaidJson TaxesPaid = _TaxesPaid;
                        if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
                            sprTPSAPaymentDetails_Sheet1.RowCount += 1;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = TaxesPaid.BSRCode;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = TaxesPaid.BankBranchName;
                        if (Information.IsDate(TaxesPaid.DateDep) == true)
                        {
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(TaxesPaid.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = "";
                        }
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxesPaid.SrlNoOfChaln);
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(TaxesPaid.Amount);
                        i = checked(i + 1);
                    }
                }
            }
        }
    }
}
