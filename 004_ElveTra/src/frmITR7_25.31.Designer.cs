using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR7_25 : Form
{

    private void GenerateSchedule_IT_TDS2_TDS3_TCS(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
    {
        if (sprAdvanceTax_Sheet1.NonEmptyRowCount > 0)
        {
            double num = 0.0;
            ITR7.ScheduleIT = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleITJson();
            ITR7.ScheduleIT.TaxPayment = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson>();
            int num2 = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= num2; i = checked(i + 1))
            {
                BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson taxPaymentJson = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson();
                taxPaymentJson.BSRCode = Conversions.ToString((object)sprAdvanceTax_Sheet1.Cells[i, 1].Value);
                if (Information.IsDate((object)sprAdvanceTax_Sheet1.Cells[i, 2].Text))
                {
                    taxPaymentJson.DateDep = Conversions.ToDate(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                }
                else
                {
                    taxPaymentJson.DateDep = "";
                }
                taxPaymentJson.SrlNoOfChaln = checked((long)Math.Round(Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 3].Text)));
                taxPaymentJson.Amt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value))));
                num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
                ITR7.ScheduleIT.TaxPayment.Add(taxPaymentJson);
            }
            ITR7.ScheduleIT.TotalTaxPayments = Conversions.ToLong(Conversions.ToString(Math.Round(num)));
        }
        if (sprTDS16A_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.ScheduleTDS2 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS2Json();
            ITR7.ScheduleTDS2.TDSOthThanSalaryDtls = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson>();
            int num2 = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= num2; i = checked(i + 1))
            {
                BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson tDSOthThanSalaryDtlsJson = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson();
                if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 0].Text, "", TextCompare: false) != 0)
                {
                    tDSOthThanSalaryDtlsJson.TDSCreditName = Strings.Left(sprTDS16A_Sheet1.Cells[i, 0].Text, 1);
                }
                else
                {
                    tDSOthThanSalaryDtlsJson.TDSCreditName = "";
                }

                if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 1].Text.Trim(), "", TextCompare: false) != 0)
                {
                    tDSOthThanSalaryDtlsJson.PANofOtherPerson = sprTDS16A_Sheet1.Cells[i, 1].Text.Trim();
                }
                if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 2].Text.Trim(), "", TextCompare: false) != 0)
                {
                    tDSOthThanSalaryDtlsJson.AadhaarOfOtherPerson = Conversions.ToLong(sprTDS16A_Sheet1.Cells[i, 2].Text.Trim());
                }
                tDSOthThanSalaryDtlsJson.TANOfDeductor = sprTDS16A_Sheet1.Cells[i, 3].Text.Trim();
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value)) != 0.0)
                {
                    tDSOthThanSalaryDtlsJson.DeductedYr = Conversions.ToInteger(sprTDS16A_Sheet1.Cells[i, 4].Text);
                    tDSOthThanSalaryDtlsJson.BroughtFwdTDSAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value))));
                }
                tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson.TaxDeductCreditDtlsJson();
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 6].Value)) != 0.0)
                {
                    tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedOwnHands = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 6].Value))));
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 7].Value)) != 0.0)
                {
                    tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedIncome = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 7].Value))));
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 8].Value)) != 0.0)
                {
                    tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedTDS = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 8].Value))));
                }
                tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedOwnHands = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 9].Value))));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 10].Value)) != 0.0)
                {
                    tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedIncome = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 10].Value))));
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 11].Value)) != 0.0)
                {
                    tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedTDS = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 11].Value))));
                }
                if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 12].Text, "", TextCompare: false) != 0)
                {
                    tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = sprTDS16A_Sheet1.Cells[i, 12].Text;
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 13].Value)) != 0.0)
                {
                    tDSOthThanSalaryDtlsJson.GrossAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 13].Value))));
                    tDSOthThanSalaryDtlsJson.HeadOfIncome = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 14].Value);
                }
                tDSOthThanSalaryDtlsJson.AmtCarriedFwd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 15].Value))));
                tDSOthThanSalaryDtlsJson.TDSSection = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 16].Value);
                ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Add(tDSOthThanSalaryDtlsJson);
            }
            ITR7.ScheduleTDS2.TotalTDSonOthThanSals = checked((long)Math.Round(Conversion.Val(txtTDS16A.Text)));
        }
        if (sprTDS26QB_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.ScheduleTDS3 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS3Json();
            ITR7.ScheduleTDS3.TDS3onOthThanSalDtls = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson>();
            int num2 = checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= num2; i = checked(i + 1))
            {
                BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson tDS3onOthThanSalDtlsJson = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson();
                if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 0].Text, "", TextCompare: false) != 0)
                {
                    tDS3onOthThanSalDtlsJson.TDSCreditName = Strings.Left(sprTDS26QB_Sheet1.Cells[i, 0].Text, 1);
                }
                else
                {
                    tDS3onOthThanSalDtlsJson.TDSCreditName = "";
                }

                if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 1].Text.Trim(), "", TextCompare: false) != 0)
                {
                    tDS3onOthThanSalDtlsJson.PANofOtherPerson = sprTDS26QB_Sheet1.Cells[i, 1].Text.Trim();
                }
                if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 2].Text.Trim(), "", TextCompare: false) != 0)
                {
                    tDS3onOthThanSalDtlsJson.AadhaarOfOtherPerson = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 2].Text.Trim());
                }
                tDS3onOthThanSalDtlsJson.PANOfBuyerTenant = sprTDS26QB_Sheet1.Cells[i, 3].Text.Trim();
                if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 4].Text.Trim(), "", TextCompare: false) != 0)
                {
                    tDS3onOthThanSalDtlsJson.AadhaarOfBuyerTenant = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 4].Text.Trim());
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 6].Value)) != 0.0)
                {
                    tDS3onOthThanSalDtlsJson.DeductedYr = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 5].Text);
                    tDS3onOthThanSalDtlsJson.BroughtFwdTDSAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 6].Value))));
                }
                tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson.Taxdeductcreditdtls1();
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 7].Value)) != 0.0)
                {
                    tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedOwnHands = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 7].Value))));
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 8].Value)) != 0.0)
                {
                    tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedIncome = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 8].Value))));
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 9].Value)) != 0.0)
                {
                    tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedTDS = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 9].Value))));
                }
                tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedOwnHands = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 10].Value))));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 11].Value)) > 0.0)
                {
                    tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedIncome = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 11].Value))));
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 12].Value)) != 0.0)
                {
                    tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedTDS = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 12].Value))));
                }
                if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 13].Text, "", TextCompare: false) != 0)
                {
                    tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 13].Text);
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 14].Value)) != 0.0)
                {
                    tDS3onOthThanSalDtlsJson.GrossAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 14].Value))));
                    tDS3onOthThanSalDtlsJson.HeadOfIncome = Conversions.ToString(sprTDS26QB_Sheet1.Cells[i, 15].Value);
                }
                tDS3onOthThanSalDtlsJson.AmtCarriedFwd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 16].Value))));
                tDS3onOthThanSalDtlsJson.TDSSection = Conversions.ToString(sprTDS26QB_Sheet1.Cells[i, 17].Value);
                ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Add(tDS3onOthThanSalDtlsJson);
            }
            ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal = checked((long)Math.Round(Conversion.Val(txtSellerTDS.Text)));
        }
        if (sprTCS_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.ScheduleTCS = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTCSJson();
            ITR7.ScheduleTCS.TCSDetails = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson>();
            ITR7.ScheduleTCS.TotalSchTCS = checked((long)Math.Round(Conversion.Val(txtTotalTCS.Text)));
            int num2 = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= num2; i = checked(i + 1))
            {
                BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson tCSDetailsJson = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson();
                tCSDetailsJson.EmployerOrDeductorOrCollectDetl = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.EmployerOrDeductorOrCollectDetlJson();
                tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TCSCreditName = sprTCS_Sheet1.Cells[i, 0].Text;
                if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "S - Self", TextCompare: false) == 0)
                {
                    tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TCSCreditName = "S";
                }
                else if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "O - Other Person", TextCompare: false) == 0)
                {
                    tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TCSCreditName = "O";
                }

                tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 1].Text.Trim();
                tCSDetailsJson.EmployerOrDeductorOrCollectDetl.PANofOtherPerson = sprTCS_Sheet1.Cells[i, 2].Text.Trim();
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 3].Value)) > 0.0)
                {
                    tCSDetailsJson.DeductedYr = checked((int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 3].Value))));
                    tCSDetailsJson.BroughtFwdTCSAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 4].Value))));
                }

                tCSDetailsJson.TCSCurrFYDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSCurrFYDtlsJson();
                tCSDetailsJson.TCSCurrFYDtls.TCSAmtCollOwnHands = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 5].Value))));
                tCSDetailsJson.TCSCurrFYDtls.TCSAmtCollOthrHands = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 6].Value))));
                tCSDetailsJson.TCSClaimedThisYearDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson();
                tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOwnHands = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 7].Value))));
                tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOthrHands = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson.TCSAmtCollOthrHandsJson();
                tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 8].Value))));
                tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn = sprTCS_Sheet1.Cells[i, 9].Text;
                tCSDetailsJson.AmtCarriedFwd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 10].Value))));
                ITR7.ScheduleTCS.TCSDetails.Add(tCSDetailsJson);
            }
        }
    }

    private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
    {
        txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text) + Conversion.Val(txtDividend22f.Text));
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

    private void sprSchjA2_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprSchjA2;
    }

    private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
    {
        txtAggregateBTI17.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtSpecialRateIncome.Text) - Conversion.Val(txtAnonymousDonations.Text) - Conversion.Val(txtIncCharge115BBI.Text));
        if (Conversion.Val(txtAggregateBTI17.Text) < 0.0)
        {
            txtAggregateBTI17.Text = Conversions.ToString(0);
        }
    }

    private void cboSecExemptionClaimed_SelectedIndexChanged(object sender, EventArgs e)
    {
        Applicability_PartBTIB1();
    }

    private void txtCorpusFundDonation_TextChanged(object sender, EventArgs e)
    {
        txtVoluntaryContriFund.Text = Conversions.ToString(Conversion.Val(txtOthCurpusTotal.Text) + Conversion.Val(txtCorpusFundDonation.Text));
    }
}
