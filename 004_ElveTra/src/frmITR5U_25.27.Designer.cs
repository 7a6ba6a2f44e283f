using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        private void ImportITRU(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            FarPoint.Win.Spread.SheetView argsheetView = null;
            if (!(ITR5.PartA_139_8A is null))
            {
                mskITRUpan.Text = ITR5.PartA_139_8A.PAN;
                txtITRUAssesseeName.Text = Strings.Trim(ITR5.PartA_139_8A.Name);
                if (Operators.CompareString(ITR5.PartA_139_8A.PreviouslyFiledForThisAY, "Y", false) == 0)
                {
                    cboITRUAssyr.Text = "Yes";
                }
                else
                {
                    cboITRUAssyr.Text = "No";
                }

                if (!(ITR5.PartA_139_8A.PreviouslyFiledForThisAY_139_8A is null))
                {
                    cboITRUField139.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR5.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1d));
                }

                if (!(ITR5.PartA_139_8A.Applicable_139_8A is null))
                {
                    {
                        cboITRUITRType.Text = ITR5.PartA_139_8A.Applicable_139_8A.ITRForm;
                        txtITRUAck.Text = ITR5.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
                        if (!(ITR5.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate is null))
                        {
                            mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
                        }
                    }
                }

                if (Operators.CompareString(ITR5.PartA_139_8A.LaidOutIn_139_8A, "Y", false) == 0)
                {
                    cboITRUfill139.Text = "Yes";
                }
                else
                {
                    cboITRUfill139.Text = "No";
                }

                cboITRUpdatingInc.Text = ITR5.PartA_139_8A.ITRFormUpdatingInc;
                i = 0;
                if (!(ITR5.PartA_139_8A.UpdatingInc is null) && !(ITR5.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls is null))
                {
                    foreach (var tempLoopVar_ReasonsForUpdatingIncDtls in ITR5.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                    {
                        if (i >= checked(sprITRUReasons_Sheet1.RowCount - 1))
                        {
                            int arglRowCount = checked(sprITRUReasons_Sheet1.RowCount + 1);
                            argsheetView = sprITRUReasons_Sheet1;
                            argsheetView.RowCount = arglRowCount;
                        }

                        sprITRUReasons_Sheet1.Cells[i, 0].Value = tempLoopVar_ReasonsForUpdatingIncDtls.ReasonsForUpdatingIncome;
                        i += 1;
                    }
                }

                if (!(ITR5.PartA_139_8A.UpdatedReturnDuringPeriod is null) && Operators.CompareString(ITR5.PartA_139_8A.UpdatedReturnDuringPeriod, "", false) != 0)
                {
                    cboITRUTaxReturn.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR5.PartA_139_8A.UpdatedReturnDuringPeriod) - 1d));
                }

                if (!(ITR5.PartA_139_8A.RetrntoRedCarriedFL is null))
                {
                    if (!(ITR5.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation is null))
                    {
                        if (Operators.CompareString(ITR5.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
                        {
                            cboITRUTaxcredit.Text = "Yes";
                        }
                        else
                        {
                            cboITRUTaxcredit.Text = "No";
                        }
                    }
                }

                i = 0;
                if (!(ITR5.PartA_139_8A.RetrntoRedCarriedFL is null))
                {
                    if (Operators.CompareString(ITR5.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
                    {
                        cboITRUTaxcredit.Text = "Yes";
                    }
                    else
                    {
                        cboITRUTaxcredit.Text = "No";
                    }

                    if (!(ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear is null))
                    {
                        {
                            var withBlock = ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear;
                            foreach (var tempLoopVar_UnabsorbedDepreciationYearDtls in withBlock.UnabsorbedDepreciationYearDtls)
                            {
                                if (i >= checked(sprITRUReturn_Sheet1.RowCount - 1))
                                {
                                    int arglRowCount1 = checked(sprITRUReturn_Sheet1.RowCount + 1);
                                    argsheetView = sprITRUReturn_Sheet1;
                                    argsheetView.RowCount = arglRowCount1;
                                }

                                sprITRUReturn_Sheet1.Cells[i, 0].Value = tempLoopVar_UnabsorbedDepreciationYearDtls.UnabsorbedDepreciationYear;
                                sprITRUReturn_Sheet1.Cells[i, 1].Value = tempLoopVar_UnabsorbedDepreciationYearDtls.ReturnFiledEffectFlg;
                                sprITRUReturn_Sheet1.Cells[i, 2].Value = tempLoopVar_UnabsorbedDepreciationYearDtls.ReturnType;
                                i += 1;
                            }
                        }
                    }
                }
            }

            if (!(ITR5.PartB_ATI is null))
            {
                {
                    var withBlock1 = ITR5.PartB_ATI;
                    if (!(withBlock1.HeadOfInc is null))
                    {
                        {
                            var withBlock2 = withBlock1.HeadOfInc;
                            txtITRUHP.Text = Conversions.ToString(Conversion.Val(withBlock2.IncomeFromHP));
                            txtITRUBP.Text = Conversions.ToString(Conversion.Val(withBlock2.IncomeFromBP));
                            txtITRUCG.Text = Conversions.ToString(Conversion.Val(withBlock2.IncomeFromCG));
                            txtITRUOS.Text = Conversions.ToString(Conversion.Val(withBlock2.IncomeFromOS));
                            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(withBlock2.Total));
                        }
                    }

                    txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(withBlock1.LatestTotInc));
                    txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(withBlock1.UpdatedTotInc));
                    txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(withBlock1.AmtPayable));
                    txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(withBlock1.AmtRefundable));
                    txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(withBlock1.LastAmtPayable));
                    txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(withBlock1.Refund));
                    txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(withBlock1.TotRefund));
                    txtITRU234F.Text = Conversions.ToString(Conversion.Val(withBlock1.FeeIncUS234F));
                    txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(withBlock1.RegAssessementTAX));
                    txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(withBlock1.AggrLiabilityRefund));
                    txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(withBlock1.AggrLiabilityNoRefund));
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(withBlock1.AddtnlIncTax));
                    txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(withBlock1.NetPayable));
                    txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(withBlock1.TaxUS140B));
                    txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(withBlock1.TaxDue10_11));
                    i = 0;
                    if (!(withBlock1.ScheduleIT1 is null) && !(withBlock1.ScheduleIT1.TaxPayment1 is null) && !(withBlock1.ScheduleIT1.TaxPayment1.TaxPayments is null))
                    {
                        var withBlock3 = withBlock1.ScheduleIT1.TaxPayment1.TaxPayments;
                        foreach (var tempLoopVar_TaxPayments in withBlock3)
                        {
                            {
                                if (i >= checked(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1))
                                {
                                    int arglRowCount2 = checked(sprITRUTxPayment_Sheet1.RowCount + 1);
                                    argsheetView = sprITRUTxPayment_Sheet1;
                                    argsheetView.RowCount = arglRowCount2;
                                }

                                sprITRUTxPayment_Sheet1.Cells[i, 0].Text = tempLoopVar_TaxPayments.BSRCode;
                                if (Information.IsDate(tempLoopVar_TaxPayments.DateDep))
                                {
                                    sprITRUTxPayment_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(tempLoopVar_TaxPayments.DateDep), "dd/MM/yyyy");
                                }

                                sprITRUTxPayment_Sheet1.Cells[i, 2].Value = tempLoopVar_TaxPayments.SrlNoOfChaln;
                                sprITRUTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(tempLoopVar_TaxPayments.Amt);
                                i += 1;
                            }
                        }
                    }

                    sprITRUTxPayment_Change(null, null);
                    i = 0;
                    if (!(withBlock1.ScheduleIT2 is null) && !(withBlock1.ScheduleIT2.TaxPayment2 is null) && !(withBlock1.ScheduleIT2.TaxPayment2.TaxPayments is null))
                    {
                        var withBlock4 = withBlock1.ScheduleIT2.TaxPayment2.TaxPayments;
                        foreach (var tempLoopVar_TaxPayments1 in withBlock4)
                        {
                            {
                                if (i >= checked(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1))
                                {
                                    int arglRowCount3 = checked(sprITRUTxPayment2_Sheet1.RowCount + 1);
                                    argsheetView = sprITRUTxPayment2_Sheet1;
                                    argsheetView.RowCount = arglRowCount3;
                                }

                                sprITRUTxPayment2_Sheet1.Cells[i, 0].Text = tempLoopVar_TaxPayments1.BSRCode;
                                if (Information.IsDate(tempLoopVar_TaxPayments1.DateDep))
                                {
                                    sprITRUTxPayment2_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(tempLoopVar_TaxPayments1.DateDep), "dd/MM/yyyy");
                                }

                                sprITRUTxPayment2_Sheet1.Cells[i, 2].Value = tempLoopVar_TaxPayments1.SrlNoOfChaln;
                                sprITRUTxPayment2_Sheet1.Cells[i, 3].Text = Conversions.ToString(tempLoopVar_TaxPayments1.Amt);
                                i += 1;
                            }
                        }
                    }

                    sprITRUTxPayment2_Change(null, null);
                }
            }
        }
    }
}
