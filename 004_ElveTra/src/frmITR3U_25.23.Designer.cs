using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private void GenerateITRU(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            ITR3.PartA_139_8A = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson();
            ITR3.PartA_139_8A.PAN = mskITRUpan.Text;
            ITR3.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
            ITR3.PartA_139_8A.AadhaarCardNo = txtITRUAdhaarNo.Text;
            if (Operators.CompareString(txtAadharId.Text, "", false) != 0)
                ITR3.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
            ITR3.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
            ITR3.PartA_139_8A.AssessmentYear = "2025";
            ITR3.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
            ITR3.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];
            if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
            {
                ITR3.PartA_139_8A.Applicable_139_8A = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.Applicable_139_8AJson();
                ITR3.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                ITR3.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                if (Information.IsDate(mskITRUDate.Text))
                    ITR3.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
            }
            ITR3.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));
            ITR3.PartA_139_8A.ITRFormUpdatingInc = "ITR3";
            if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
            {
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson ReasonsForUpdatingIncDtls;
                ITR3.PartA_139_8A.UpdatingInc = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson();
                ITR3.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                var loopTo = checked(sprITRUReasons_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo; i++)
                {
                    ReasonsForUpdatingIncDtls = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                    ReasonsForUpdatingIncDtls.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);
                    ITR3.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(ReasonsForUpdatingIncDtls);
                }
            }
            ITR3.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];
            if (Operators.CompareString(cboITRUTaxcredit.Text, "", false) != 0 | sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
            {
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson UnabsorbedDepreciationYearDtls;
                ITR3.PartA_139_8A.RetrntoRedCarriedFL = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                ITR3.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUTaxcredit.Text, "Yes", false) == 0, "Y", "N"));
                if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();
                    ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new System.Collections.Generic.List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();
                    var loopTo1 = checked(sprITRUReturn_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo1; i++)
                    {
                        UnabsorbedDepreciationYearDtls = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();
                        UnabsorbedDepreciationYearDtls.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells[i, 0].Text;
                        UnabsorbedDepreciationYearDtls.ReturnFiledEffectFlg = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 1].Value);
                        UnabsorbedDepreciationYearDtls.ReturnType = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 2].Value);
                        ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(UnabsorbedDepreciationYearDtls);
                    }
                }
            }
            ITR3.PartB_ATI = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson();
            ITR3.PartB_ATI.HeadOfInc = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.HeadOfIncJson();
            ITR3.PartB_ATI.HeadOfInc.Salaries = System.Convert.ToInt64(Conversion.Val(txtITRUSal.Text));
            ITR3.PartB_ATI.HeadOfInc.IncomeFromHP = System.Convert.ToInt64(Conversion.Val(txtITRUHP.Text));
            ITR3.PartB_ATI.HeadOfInc.IncomeFromBP = System.Convert.ToInt64(Conversion.Val(txtITRUBP.Text));
            ITR3.PartB_ATI.HeadOfInc.IncomeFromCG = System.Convert.ToInt64(Conversion.Val(txtITRUCG.Text));
            ITR3.PartB_ATI.HeadOfInc.IncomeFromOS = System.Convert.ToInt64(Conversion.Val(txtITRUOS.Text));
            ITR3.PartB_ATI.HeadOfInc.Total = System.Convert.ToInt64(Conversion.Val(txtITRUTotHead.Text));
            ITR3.PartB_ATI.LatestTotInc = System.Convert.ToInt64(Conversion.Val(txtITRUtotInconLastValidRet.Text));
            ITR3.PartB_ATI.UpdatedTotInc = System.Convert.ToInt64(Conversion.Val(txtITRUTotIncPartBTI.Text));
            ITR3.PartB_ATI.AmtPayable = System.Convert.ToInt64(Conversion.Val(txtITRUAmtPayable.Text));
            ITR3.PartB_ATI.AmtRefundable = System.Convert.ToInt64(Conversion.Val(txtITRUAmtRefundable.Text));
            ITR3.PartB_ATI.LastAmtPayable = System.Convert.ToInt64(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text));
            ITR3.PartB_ATI.Refund = System.Convert.ToInt64(Conversion.Val(txtITRURefundClaimed.Text));
            ITR3.PartB_ATI.TotRefund = System.Convert.ToInt64(Conversion.Val(txtITRURefundIssue.Text));
            ITR3.PartB_ATI.FeeIncUS234F = System.Convert.ToInt64(Conversion.Val(txtITRU234F.Text));
            ITR3.PartB_ATI.RegAssessementTAX = System.Convert.ToInt64(Conversion.Val(txtITRURegularSA.Text));
            ITR3.PartB_ATI.AggrLiabilityRefund = System.Convert.ToInt64(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text));
            ITR3.PartB_ATI.AggrLiabilityNoRefund = System.Convert.ToInt64(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text));
            ITR3.PartB_ATI.AddtnlIncTax = System.Convert.ToInt64(Conversion.Val(txtITRUAddiTaxLia.Text));
            ITR3.PartB_ATI.NetPayable = System.Convert.ToInt64(Conversion.Val(txtITRUNetAmtPayable.Text));
            ITR3.PartB_ATI.TaxUS140B = System.Convert.ToInt64(Conversion.Val(txtITRUTax140B.Text));
            ITR3.PartB_ATI.TaxDue10_11 = System.Convert.ToInt64(Conversion.Val(txtITRUTaxDue.Text));
            if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.PartB_ATI.ScheduleIT1 = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.ScheduleIT1Json();
                ITR3.PartB_ATI.ScheduleIT1.TaxPayment1 = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                ITR3.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments = new System.Collections.Generic.List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson>();
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson TaxPayments;
                var loopTo2 = checked(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo2; i++)
                {
                    TaxPayments = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson();
                    TaxPayments.slno = Conversions.ToLong(unchecked(i + 1).ToString());
                    TaxPayments.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));
                    if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                        TaxPayments.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    TaxPayments.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                    TaxPayments.Amt = System.Convert.ToInt64(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 3].Value)));
                    ITR3.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments.Add(TaxPayments);
                }
                ITR3.PartB_ATI.ScheduleIT1.Total = System.Convert.ToInt64(Conversion.Val(txtITRU140B.Text));
            }
            if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.PartB_ATI.ScheduleIT2 = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.ScheduleIT2Json();
                ITR3.PartB_ATI.ScheduleIT2.TaxPayment2 = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                ITR3.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments = new System.Collections.Generic.List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson>();
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson TaxPayments;
                var loopTo3 = checked(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo3; i++)
                {
                    TaxPayments = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson();
                    TaxPayments.slno = Conversions.ToLong(unchecked(i + 1).ToString());
                    TaxPayments.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));
                    if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                        TaxPayments.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    TaxPayments.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                    TaxPayments.Amt = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);
                    ITR3.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments.Add(TaxPayments);
                }
                ITR3.PartB_ATI.ScheduleIT2.Total = System.Convert.ToInt64(Conversion.Val(txtITRU140B2.Text));
            }
            ITR3.PartB_ATI.ReleifUS89 = System.Convert.ToInt64(Conversion.Val(txtITRURelifamt.Text));
        }

        public void GenerateScheduleVDA(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                var loopTo = checked((short)(sprVDA_Sheet1.NonEmptyRowCount - 1));
                ITR3.ScheduleVDA = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleVDAJson();
                ITR3.ScheduleVDA.ScheduleVDADtls = new System.Collections.Generic.List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson>();
                for (short row = 0, loopTo1 = loopTo; row <= loopTo1; row = checked((short)(row + 1)))
                {
                    var VariableVDADtl = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson();
                    VariableVDADtl.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[row, 0].Text).ToString("yyyy-MM-dd");
                    VariableVDADtl.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[row, 1].Text).ToString("yyyy-MM-dd");
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[row, 2].Text, "BI:Business Income", false) == 0)
                        VariableVDADtl.HeadUndIncTaxed = "BI";
                    else if (Operators.CompareString(sprVDA_Sheet1.Cells[row, 2].Text, "CG:Capital Gain", false) == 0)
                        VariableVDADtl.HeadUndIncTaxed = "CG";
                    VariableVDADtl.AcquisitionCost = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[row, 3].Value))));
                    VariableVDADtl.ConsidReceived = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[row, 4].Value))));
                    VariableVDADtl.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[row, 5].Value))));
                    ITR3.ScheduleVDA.ScheduleVDADtls.Add(VariableVDADtl);
                }

                ITR3.ScheduleVDA.TotIncBusiness = checked((long)Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR3.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(txtTotalVDACG.Text)));
            }
        }
    }
}
