using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        private void GenerateITRU(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            ITR6.PartA_139_8A = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson();

            ITR6.PartA_139_8A.PAN = mskITRUpan.Text;
            ITR6.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
            ITR6.PartA_139_8A.AssessmentYear = "2025";
            ITR6.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
            ITR6.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];

            if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
            {
                ITR6.PartA_139_8A.Applicable_139_8A = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.Applicable_139_8AJson();

                ITR6.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                ITR6.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;

                if (Information.IsDate(mskITRUDate.Text))
                {
                    ITR6.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                }
            }

            ITR6.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));
            ITR6.PartA_139_8A.ITRFormUpdatingInc = "ITR6";

            if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.PartA_139_8A.UpdatingInc = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson();
                ITR6.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();

                int loopTo = checked(sprITRUReasons_Sheet1.NonEmptyRowCount - 1);

                for (i = 0; i <= loopTo; i++)
                {
                    var ReasonsForUpdatingIncDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();

                    ReasonsForUpdatingIncDtls.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);

                    ITR6.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(ReasonsForUpdatingIncDtls);
                }
            }

            ITR6.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];

            if (Operators.CompareString(cboITRUTaxcredit.Text, "", false) != 0 | sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.PartA_139_8A.RetrntoRedCarriedFL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                ITR6.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = (Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUTaxcredit.Text, "Yes", false) == 0, "Y", "N")));

                if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();

                    ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();

                    int loopTo1 = checked(sprITRUReturn_Sheet1.NonEmptyRowCount - 1);

                    for (i = 0; i <= loopTo1; i++)
                    {
                        var UnabsorbedDepreciationYearDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();

                        UnabsorbedDepreciationYearDtls.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells[i, 0].Text;
                        UnabsorbedDepreciationYearDtls.ReturnFiledEffectFlg = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 1].Value);
                        UnabsorbedDepreciationYearDtls.ReturnType = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 2].Value);

                        ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(UnabsorbedDepreciationYearDtls);
                    }
                }
            }

            ITR6.PartB_ATI = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson();

            ITR6.PartB_ATI.HeadOfInc = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.HeadOfIncJson();

            ITR6.PartB_ATI.HeadOfInc.IncomeFromHP = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUHP.Text)));
            ITR6.PartB_ATI.HeadOfInc.IncomeFromBP = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUBP.Text)));
            ITR6.PartB_ATI.HeadOfInc.IncomeFromCG = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUCG.Text)));
            ITR6.PartB_ATI.HeadOfInc.IncomeFromOS = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUOS.Text)));
            ITR6.PartB_ATI.HeadOfInc.Total = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUTotHead.Text)));
            ITR6.PartB_ATI.LatestTotInc = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text)));
            ITR6.PartB_ATI.UpdatedTotInc = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text)));
            ITR6.PartB_ATI.AmtPayable = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUAmtPayable.Text)));
            ITR6.PartB_ATI.AmtRefundable = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUAmtRefundable.Text)));
            ITR6.PartB_ATI.LastAmtPayable = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text)));
            ITR6.PartB_ATI.Refund = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRURefundClaimed.Text)));
            ITR6.PartB_ATI.TotRefund = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRURefundIssue.Text)));
            ITR6.PartB_ATI.FeeIncUS234F = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRU234F.Text)));
            ITR6.PartB_ATI.RegAssessementTAX = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRURegularSA.Text)));
            ITR6.PartB_ATI.AggrLiabilityRefund = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text)));
            ITR6.PartB_ATI.AggrLiabilityNoRefund = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
            ITR6.PartB_ATI.AddtnlIncTax = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text)));
            ITR6.PartB_ATI.NetPayable = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text)));
            ITR6.PartB_ATI.TaxUS140B = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUTax140B.Text)));
            ITR6.PartB_ATI.TaxDue10_11 = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRUTaxDue.Text)));

            if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.PartB_ATI.ScheduleIT1 = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.ScheduleIT1Json();
                ITR6.PartB_ATI.ScheduleIT1.TaxPayment1 = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();

                ITR6.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson>();

                int loopTo2 = checked(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);

                for (i = 0; i <= loopTo2; i++)
                {
                    var TaxPayments = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson();
                    TaxPayments.slno = Conversions.ToLong(System.Convert.ToString(i + 1));
                    TaxPayments.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));

                    if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                    {
                        TaxPayments.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }

                    TaxPayments.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                    TaxPayments.Amt = System.Convert.ToInt64(System.Math.Round(Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value)));

                    ITR6.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments.Add(TaxPayments);
                }

                ITR6.PartB_ATI.ScheduleIT1.Total = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRU140B.Text)));
            }

            if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.PartB_ATI.ScheduleIT2 = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.ScheduleIT2Json();
                ITR6.PartB_ATI.ScheduleIT2.TaxPayment2 = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();

                ITR6.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson>();

                int loopTo3 = checked(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);

                for (i = 0; i <= loopTo3; i++)
                {
                    var TaxPayments = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson();

                    TaxPayments.slno = Conversions.ToLong(System.Convert.ToString(i + 1));
                    TaxPayments.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));

                    if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                    {
                        TaxPayments.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }

                    TaxPayments.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                    TaxPayments.Amt = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);

                    ITR6.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments.Add(TaxPayments);
                }

                ITR6.PartB_ATI.ScheduleIT2.Total = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txtITRU140B2.Text)));
            }
        }
        private void GenerateSchedule115TD(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            ITR6.Schedule115TD = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule115TDJson();

            ITR6.Schedule115TD.FMVTotTrustInst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_1.Text)));
            ITR6.Schedule115TD.LessTotLiaTrustInst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_2.Text)));
            ITR6.Schedule115TD.NetValAsst = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_3.Text)));
            ITR6.Schedule115TD.FMVAsstAcqrdRfrdSec101 = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_4i.Text)));
            ITR6.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_4ii.Text)));
            ITR6.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_4iii.Text)));
            ITR6.Schedule115TD.FMVTotal = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_4iv.Text)));
            ITR6.Schedule115TD.LiabilityRespectofAsset4Above = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_5.Text)));
            ITR6.Schedule115TD.AccretedIncomeSection115TD = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_6.Text)));
            ITR6.Schedule115TD.AddIncPay115TDMarginalRate = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_7.Text)));
            ITR6.Schedule115TD.InterestPayable115TE = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_8.Text)));

            if (Information.IsDate(txt115TD_9.Text))
            {
                ITR6.Schedule115TD.SpecifiedDateUs115TD = Conversions.ToDate(txt115TD_9.Text).ToString("yyyy-MM-dd");
            }

            ITR6.Schedule115TD.AddIncIntstPayb = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_10.Text)));
            ITR6.Schedule115TD.TaxIntstPaid = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_11.Text)));
            ITR6.Schedule115TD.NetPaybleRefble = System.Convert.ToInt64(System.Math.Round(Conversion.Val(txt115TD_12.Text)));

            if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule115TD.DepositofTaxAccInc = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson();

                ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();

                int loopTo = checked(spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1);

                for (i = 0; i <= loopTo; i++)
                {
                    var DepositofTaxAccIncDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();

                    DepositofTaxAccIncDtls.BSRCode = spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text;
                    DepositofTaxAccIncDtls.NameBankBranch = spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text;

                    if (Information.IsDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text))
                    {
                        DepositofTaxAccIncDtls.DateDep = Conversions.ToDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }

                    DepositofTaxAccIncDtls.SrlNoOfChaln = Conversions.ToLong(spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text);
                    DepositofTaxAccIncDtls.Amount = System.Convert.ToInt64(System.Math.Round(Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value)));

                    ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(DepositofTaxAccIncDtls);
                }
            }
        }
    }
}
