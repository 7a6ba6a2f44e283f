using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private void ImportITRU(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if ((ITR6.PartA_139_8A is object))
            {
                mskITRUpan.Text = ITR6.PartA_139_8A.PAN;
                txtITRUAssesseeName.Text = Strings.Trim(ITR6.PartA_139_8A.Name);
                if (ITR6.PartA_139_8A.PreviouslyFiledForThisAY == "Y")
                {
                    cboITRUAssyr.Text = "Yes";
                }
                else
                {
                    cboITRUAssyr.Text = "No";
                }

                if ((ITR6.PartA_139_8A.PreviouslyFiledForThisAY_139_8A is object))
                {
                    cboITRUField139.SelectedIndex = Conversions.ToInteger(Math.Round(Conversions.ToDouble(ITR6.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1d));
                }

                if ((ITR6.PartA_139_8A.Applicable_139_8A is object))
                {
                    cboITRUITRType.Text = ITR6.PartA_139_8A.Applicable_139_8A.ITRForm;
                    txtITRUAck.Text = ITR6.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
                    if ((ITR6.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate is object))
                    {
                        mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
                    }
                }

                if (ITR6.PartA_139_8A.LaidOutIn_139_8A == "Y")
                {
                    cboITRUfill139.Text = "Yes";
                }
                else
                {
                    cboITRUfill139.Text = "No";
                }

                cboITRUpdatingInc.Text = ITR6.PartA_139_8A.ITRFormUpdatingInc;

                // 7) Reason for Updating Income
                i = 0;
                if ((ITR6.PartA_139_8A.UpdatingInc is object))
                {
                    if ((ITR6.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls is object))
                    {
                        foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson br2 in ITR6.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                        {
                            if ((i >= sprITRUReasons_Sheet1.RowCount - 1))
                            {
                                var argsv = sprITRUReasons_Sheet1;
                                argsv.RowCount = argsv.RowCount + 1;
                            }

                            sprITRUReasons_Sheet1.Cells[i, 0].Value = br2.ReasonsForUpdatingIncome;
                            i += 1;
                        }
                    }

                    if ((ITR6.PartA_139_8A.UpdatingInc.DIN is object))
                    {
                        txtDINNo.Text = ITR6.PartA_139_8A.UpdatingInc.DIN;
                    }

                    if ((ITR6.PartA_139_8A.UpdatingInc.DateofNotice is object))
                    {
                        mskDate148.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_139_8A.UpdatingInc.DateofNotice), "dd/MM/yyyy");
                    }
                }
            }

            if (ITR6.PartA_139_8A.UpdatedReturnDuringPeriod is object && (ITR6.PartA_139_8A.UpdatedReturnDuringPeriod ?? "") != (""))
            {
                cboITRUTaxReturn.SelectedIndex = Conversions.ToInteger(Math.Round(Conversions.ToDouble(ITR6.PartA_139_8A.UpdatedReturnDuringPeriod) - 1d));
            }

            if ((ITR6.PartA_139_8A.RetrntoRedCarriedFL is object) && (ITR6.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation is object))
            {
                if (ITR6.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation == "Y")
                {
                    cboITRUTaxcredit.Text = "Yes";
                }
                else
                {
                    cboITRUTaxcredit.Text = "No";
                }
            }

            // Set return Details
            i = 0;
            if ((ITR6.PartA_139_8A.RetrntoRedCarriedFL is object))
            {
                if (ITR6.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation == "Y")
                {
                    cboITRUTaxcredit.Text = "Yes";
                }
                else
                {
                    cboITRUTaxcredit.Text = "No";
                }

                if ((ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear is object))
                {
                    foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson br1 in ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
                    {
                        if ((i >= sprITRUReturn_Sheet1.RowCount - 1))
                        {
                            var argsv1 = sprITRUReturn_Sheet1;
                            argsv1.RowCount = argsv1.RowCount + 1;
                        }

                        sprITRUReturn_Sheet1.Cells[i, 0].Value = br1.UnabsorbedDepreciationYear;
                        sprITRUReturn_Sheet1.Cells[i, 1].Value = br1.ReturnFiledEffectFlg;
                        sprITRUReturn_Sheet1.Cells[i, 2].Value = br1.ReturnType;
                        i += 1;
                    }
                }
            }

            // Set Schedule Tax for earlier year
            if ((ITR6.PartB_ATI is object))
            {
                if ((ITR6.PartB_ATI.HeadOfInc is object))
                {
                    txtITRUHP.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.IncomeFromHP));
                    txtITRUBP.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.IncomeFromBP));
                    txtITRUCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.IncomeFromCG));
                    txtITRUOS.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.IncomeFromOS));
                    txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.Total));
                }

                txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.LatestTotInc));
                txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.UpdatedTotInc));
                txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AmtPayable));
                txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AmtRefundable));
                txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.LastAmtPayable));
                txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.Refund));
                txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.TotRefund));
                txtITRU234F.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.FeeIncUS234F));
                txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.RegAssessementTAX));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AggrLiabilityRefund));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AggrLiabilityNoRefund));
                txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AddtnlIncTax));
                txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.NetPayable));
                txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.TaxUS140B));
                txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.TaxDue10_11));

                // Set TaxPayments Schedule IT1
                i = 0;
                if ((ITR6.PartB_ATI.ScheduleIT1 is object) && (ITR6.PartB_ATI.ScheduleIT1.TaxPayment1 is object))
                {
                    if ((ITR6.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments is object))
                    {
                        foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson br in ITR6.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments)
                        {
                            if ((i >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1))
                            {
                                var argsv2 = sprITRUTxPayment_Sheet1;
                                argsv2.RowCount = argsv2.RowCount + 1;
                            }

                            sprITRUTxPayment_Sheet1.Cells[i, 0].Text = br.BSRCode;
                            if (Information.IsDate(br.DateDep))
                            {
                                sprITRUTxPayment_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(br.DateDep), "dd/MM/yyyy");
                            }

                            sprITRUTxPayment_Sheet1.Cells[i, 2].Value = br.SrlNoOfChaln;
                            sprITRUTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(br.Amt);
                            i += 1;
                        }
                    }
                }

                sprITRUTxPayment_Change(null, null);

                // Set TaxPayments Schedule IT2
                i = 0;
                if ((ITR6.PartB_ATI.ScheduleIT2 is object) && (ITR6.PartB_ATI.ScheduleIT2.TaxPayment2 is object))
                {
                    if ((ITR6.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments is object))
                    {
                        foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson br in ITR6.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments)
                        {
                            if ((i >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1))
                            {
                                var argsv3 = sprITRUTxPayment2_Sheet1;
                                argsv3.RowCount = argsv3.RowCount + 1;
                            }

                            sprITRUTxPayment2_Sheet1.Cells[i, 0].Text = br.BSRCode;
                            if (Information.IsDate(br.DateDep))
                            {
                                sprITRUTxPayment2_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(br.DateDep), "dd/MM/yyyy");
                            }

                            sprITRUTxPayment2_Sheet1.Cells[i, 2].Value = br.SrlNoOfChaln;
                            sprITRUTxPayment2_Sheet1.Cells[i, 3].Text = Conversions.ToString(br.Amt);
                            i += 1;
                        }
                    }
                }

                sprITRUTxPayment2_Change(null, null);
            }
        }

        private void GenerateSchedule115TD(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Schedule 115TD 
            ITR6.Schedule115TD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule115TDJson();
            ITR6.Schedule115TD.FMVTotTrustInst = checked((long)Math.Round(Conversion.Val(txt115TD_1.Text)));
            ITR6.Schedule115TD.LessTotLiaTrustInst = checked((long)Math.Round(Conversion.Val(txt115TD_2.Text)));
            ITR6.Schedule115TD.NetValAsst = checked((long)Math.Round(Conversion.Val(txt115TD_3.Text)));
            ITR6.Schedule115TD.FMVAsstAcqrdRfrdSec101 = checked((long)Math.Round(Conversion.Val(txt115TD_4i.Text)));
            ITR6.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = checked((long)Math.Round(Conversion.Val(txt115TD_4ii.Text)));
            ITR6.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = checked((long)Math.Round(Conversion.Val(txt115TD_4iii.Text)));
            ITR6.Schedule115TD.FMVTotal = checked((long)Math.Round(Conversion.Val(txt115TD_4iv.Text)));
            ITR6.Schedule115TD.LiabilityRespectofAsset4Above = checked((long)Math.Round(Conversion.Val(txt115TD_5.Text)));
            ITR6.Schedule115TD.AccretedIncomeSection115TD = checked((long)Math.Round(Conversion.Val(txt115TD_6.Text)));
            ITR6.Schedule115TD.AddIncPay115TDMarginalRate = checked((long)Math.Round(Conversion.Val(txt115TD_7.Text)));
            ITR6.Schedule115TD.InterestPayable115TE = checked((long)Math.Round(Conversion.Val(txt115TD_8.Text)));
            if (Information.IsDate(txt115TD_9.Text))
            {
                ITR6.Schedule115TD.SpecifiedDateUs115TD = Conversions.ToDate(txt115TD_9.Text).ToString("yyyy-MM-dd");
            }

            ITR6.Schedule115TD.AddIncIntstPayb = checked((long)Math.Round(Conversion.Val(txt115TD_10.Text)));
            ITR6.Schedule115TD.TaxIntstPaid = checked((long)Math.Round(Conversion.Val(txt115TD_11.Text)));
            ITR6.Schedule115TD.NetPaybleRefble = checked((long)Math.Round(Conversion.Val(txt115TD_12.Text)));
            if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule115TD.DepositofTaxAccInc = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                int loopTo = checked(spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo; i++)
                {
                    var DepositofTaxAccIncDtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    DepositofTaxAccIncDtls.BSRCode = spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text;
                    DepositofTaxAccIncDtls.NameBankBranch = spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text))
                    {
                        DepositofTaxAccIncDtls.DateDep = Conversions.ToDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }

                    DepositofTaxAccIncDtls.SrlNoOfChaln = Conversions.ToLong(spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text);
                    DepositofTaxAccIncDtls.Amount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value))));

                    ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(DepositofTaxAccIncDtls);
                }
            }
        }
    }
}
