using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {

        private void GenerateSchedule_IT_TDS2_TDS3_TCS(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            if (sprAdvanceTax_Sheet1.NonEmptyRowCount > 0)
            {
                double taxpayment = 0D;
                ITR7.ScheduleIT = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleITJson();
                ITR7.ScheduleIT.TaxPayment = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson>();
                for (i = 0; i <= sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson taxpaymentArray = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson();
                    taxpaymentArray.BSRCode = Conversions.ToString(sprAdvanceTax_Sheet1.Cells[i, 1].Value);
                    if (Information.IsDate(sprAdvanceTax_Sheet1.Cells[i, 2].Text))
                    {
                        taxpaymentArray.DateDep = Conversions.ToDate(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        taxpaymentArray.DateDep = "";
                    }

                    taxpaymentArray.SrlNoOfChaln = (long)Math.Round(Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 3].Text));
                    taxpaymentArray.Amt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value))));
                    taxpayment = taxpayment + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
                    ITR7.ScheduleIT.TaxPayment.Add(taxpaymentArray);
                }

                ITR7.ScheduleIT.TotalTaxPayments = Conversions.ToLong(Conversions.ToString(Math.Round(taxpayment)));
            }

            if (sprTDS16A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleTDS2 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS2Json();
                ITR7.ScheduleTDS2.TDSOthThanSalaryDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson>();

                for (i = 0; i <= sprTDS16A_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson TDSOthThanSalaryDtlsArray = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson();
                    if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 0].Text, "", false) != 0)
                    {
                        TDSOthThanSalaryDtlsArray.TDSCreditName = Strings.Left(sprTDS16A_Sheet1.Cells[i, 0].Text, 1);
                    }
                    else
                    {
                        TDSOthThanSalaryDtlsArray.TDSCreditName = "";
                    }

                    if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 1].Text.Trim(), "", false) != 0)
                    {
                        TDSOthThanSalaryDtlsArray.PANofOtherPerson = sprTDS16A_Sheet1.Cells[i, 1].Text.Trim();
                    }

                    if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 2].Text.Trim(), "", false) != 0)
                    {
                        TDSOthThanSalaryDtlsArray.AadhaarOfOtherPerson = Conversions.ToLong(sprTDS16A_Sheet1.Cells[i, 2].Text.Trim());
                    }

                    TDSOthThanSalaryDtlsArray.TANOfDeductor = sprTDS16A_Sheet1.Cells[i, 3].Text.Trim();
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value)) != 0.0d)
                    {
                        TDSOthThanSalaryDtlsArray.DeductedYr = Conversions.ToInteger(sprTDS16A_Sheet1.Cells[i, 4].Text);
                        TDSOthThanSalaryDtlsArray.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value)));
                    }

                    TDSOthThanSalaryDtlsArray.TaxDeductCreditDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson.TaxDeductCreditDtlsJson();
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 6].Value)) != 0.0d)
                    {
                        TDSOthThanSalaryDtlsArray.TaxDeductCreditDtls.TaxDeductedOwnHands = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 6].Value)));
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 7].Value)) != 0.0d)
                    {
                        TDSOthThanSalaryDtlsArray.TaxDeductCreditDtls.TaxDeductedIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 7].Value)));
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 8].Value)) != 0.0d)
                    {
                        TDSOthThanSalaryDtlsArray.TaxDeductCreditDtls.TaxDeductedTDS = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 8].Value)));
                    }

                    TDSOthThanSalaryDtlsArray.TaxDeductCreditDtls.TaxClaimedOwnHands = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 9].Value)));
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 10].Value)) != 0.0d)
                    {
                        TDSOthThanSalaryDtlsArray.TaxDeductCreditDtls.TaxClaimedIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 10].Value)));
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 11].Value)) != 0.0d)
                    {
                        TDSOthThanSalaryDtlsArray.TaxDeductCreditDtls.TaxClaimedTDS = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 11].Value)));
                    }

                    if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 12].Text, "", false) != 0)
                    {
                        TDSOthThanSalaryDtlsArray.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = sprTDS16A_Sheet1.Cells[i, 12].Text;
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 13].Value)) != 0.0d)
                    {
                        TDSOthThanSalaryDtlsArray.GrossAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 13].Value)));
                        TDSOthThanSalaryDtlsArray.HeadOfIncome = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 14].Value);
                    }

                    TDSOthThanSalaryDtlsArray.AmtCarriedFwd = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 15].Value)));
                    ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Add(TDSOthThanSalaryDtlsArray);
                }

                ITR7.ScheduleTDS2.TotalTDSonOthThanSals = (long)Math.Round(Conversion.Val(txtTDS16A.Text));
            }

            if (sprTDS26QB_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleTDS3 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS3Json();
                ITR7.ScheduleTDS3.TDS3onOthThanSalDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson>();
                for (i = 0; i <= sprTDS26QB_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson TDS3onOthThanSalDtlsArray = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson();
                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 0].Text, "", false) != 0)
                    {
                        TDS3onOthThanSalDtlsArray.TDSCreditName = Strings.Left(sprTDS26QB_Sheet1.Cells[i, 0].Text, 1);
                    }
                    else
                    {
                        TDS3onOthThanSalDtlsArray.TDSCreditName = "";
                    }

                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 1].Text.Trim(), "", false) != 0)
                    {
                        TDS3onOthThanSalDtlsArray.PANofOtherPerson = sprTDS26QB_Sheet1.Cells[i, 1].Text.Trim();
                    }

                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 2].Text.Trim(), "", false) != 0)
                    {
                        TDS3onOthThanSalDtlsArray.AadhaarOfOtherPerson = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 2].Text.Trim());
                    }

                    TDS3onOthThanSalDtlsArray.PANOfBuyerTenant = sprTDS26QB_Sheet1.Cells[i, 3].Text.Trim();
                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 4].Text.Trim(), "", false) != 0)
                    {
                        TDS3onOthThanSalDtlsArray.AadhaarOfBuyerTenant = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 4].Text.Trim());
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 6].Value)) != 0.0d)
                    {
                        TDS3onOthThanSalDtlsArray.DeductedYr = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 5].Text);
                        TDS3onOthThanSalDtlsArray.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 6].Value)));
                    }

                    TDS3onOthThanSalDtlsArray.TaxDeductCreditDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson.Taxdeductcreditdtls1();
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 7].Value)) != 0.0d)
                    {
                        TDS3onOthThanSalDtlsArray.TaxDeductCreditDtls.TaxDeductedOwnHands = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 7].Value)));
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 8].Value)) != 0.0d)
                    {
                        TDS3onOthThanSalDtlsArray.TaxDeductCreditDtls.TaxDeductedIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 8].Value)));
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 9].Value)) != 0.0d)
                    {
                        TDS3onOthThanSalDtlsArray.TaxDeductCreditDtls.TaxDeductedTDS = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 9].Value)));
                    }

                    TDS3onOthThanSalDtlsArray.TaxDeductCreditDtls.TaxClaimedOwnHands = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 10].Value)));
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 11].Value)) > 0.0d)
                    {
                        TDS3onOthThanSalDtlsArray.TaxDeductCreditDtls.TaxClaimedIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 11].Value)));
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 12].Value)) != 0.0d)
                    {
                        TDS3onOthThanSalDtlsArray.TaxDeductCreditDtls.TaxClaimedTDS = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 12].Value)));
                    }

                    if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 13].Text, "", false) != 0)
                    {
                        TDS3onOthThanSalDtlsArray.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 13].Text);
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 14].Value)) != 0.0d)
                    {
                        TDS3onOthThanSalDtlsArray.GrossAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 14].Value)));
                        TDS3onOthThanSalDtlsArray.HeadOfIncome = Conversions.ToString(sprTDS26QB_Sheet1.Cells[i, 15].Value);
                    }

                    TDS3onOthThanSalDtlsArray.AmtCarriedFwd = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 16].Value)));
                    ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Add(TDS3onOthThanSalDtlsArray);
                }

                ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal = (long)Math.Round(Conversion.Val(txtSellerTDS.Text));
            }

            if (sprTCS_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleTCS = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTCSJson();
                ITR7.ScheduleTCS.TCSDetails = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson>();
                ITR7.ScheduleTCS.TotalSchTCS = (long)Math.Round(Conversion.Val(txtTotalTCS.Text));
                for (i = 0; i <= sprTCS_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson TCSDetailsArray = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson();
                    TCSDetailsArray.EmployerOrDeductorOrCollectDetl = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.EmployerOrDeductorOrCollectDetlJson();
                    TCSDetailsArray.EmployerOrDeductorOrCollectDetl.TCSCreditName = sprTCS_Sheet1.Cells[i, 0].Text;
                    if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "S - Self", false) == 0)
                    {
                        TCSDetailsArray.EmployerOrDeductorOrCollectDetl.TCSCreditName = "S";
                    }
                    else if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "O - Other Person", false) == 0)
                    {
                        TCSDetailsArray.EmployerOrDeductorOrCollectDetl.TCSCreditName = "O";
                    }

                    TCSDetailsArray.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 1].Text.Trim();
                    TCSDetailsArray.EmployerOrDeductorOrCollectDetl.PANofOtherPerson = sprTCS_Sheet1.Cells[i, 2].Text.Trim();
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 3].Value)) > 0.0d)
                    {
                        TCSDetailsArray.DeductedYr = (int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 3].Value)));
                        TCSDetailsArray.BroughtFwdTCSAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 4].Value)));
                    }

                    TCSDetailsArray.TCSCurrFYDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSCurrFYDtlsJson();
                    TCSDetailsArray.TCSCurrFYDtls.TCSAmtCollOwnHands = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 5].Value)));
                    TCSDetailsArray.TCSCurrFYDtls.TCSAmtCollOthrHands = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 6].Value)));
                    TCSDetailsArray.TCSClaimedThisYearDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson();
                    TCSDetailsArray.TCSClaimedThisYearDtls.TCSAmtCollOwnHands = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 7].Value)));
                    TCSDetailsArray.TCSClaimedThisYearDtls.TCSAmtCollOthrHands = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson.TCSAmtCollOthrHandsJson();
                    TCSDetailsArray.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 8].Value)));
                    TCSDetailsArray.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn = sprTCS_Sheet1.Cells[i, 9].Text;
                    TCSDetailsArray.AmtCarriedFwd = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 10].Value)));
                    ITR7.ScheduleTCS.TCSDetails.Add(TCSDetailsArray);
                }
            }
        }

        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }

        private void sprschJB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            sprschJB_Change(null, null);
        }

        private void sprSchKPartB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            sprSchKPartB_Change(null, null);
        }

        private void sprschJB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprschJB;
        }

        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            txtOrgAckNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }

        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }

        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }

            if (Conversion.Val(txtITRURefundIssue.Text) > 0)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }
        }

        private void sprReturn_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1;
            }
        }

        private void sprReasons_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUReasons_Sheet1.RowCount = sprITRUReasons_Sheet1.RowCount + 1;
            }
        }

        private void sprITRUTxPayment_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUTxPayment_Sheet1.RowCount = sprITRUTxPayment_Sheet1.RowCount + 1;
            }
        }

        private void sprITRUTxPayment2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUTxPayment2_Sheet1.RowCount = sprITRUTxPayment2_Sheet1.RowCount + 1;
            }
        }
    }
}
