using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{

		private void GenerateSchedule_IT_TDS2_TDS3_TCS(ref global::BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson taxPaymentJson;
			global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson tDSOthThanSalaryDtlsJson;
			global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson tDS3onOthThanSalDtlsJson;
			global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson tCSDetailsJson;
			if (sprAdvanceTax_Sheet1.NonEmptyRowCount > 0)
			{
				double num = 0.0;
				ITR7.ScheduleIT = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleITJson();
				ITR7.ScheduleIT.TaxPayment = new global::System.Collections.Generic.List<global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson>();
				ref int i = ref this.i;
				int num2 = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
				i = 0;
				while (i <= num2)
				{
					taxPaymentJson = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson();
					taxPaymentJson.BSRCode = Conversions.ToString(sprAdvanceTax_Sheet1.Cells[i, 1].Value);
					if (Information.IsDate(sprAdvanceTax_Sheet1.Cells[i, 2].Text))
					{
						taxPaymentJson.DateDep = Conversions.ToDate(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						taxPaymentJson.DateDep = "";
					}
					taxPaymentJson.SrlNoOfChaln = Conversions.ToLong(Math.Round(Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 3].Text)));
					taxPaymentJson.Amt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value))));
					num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
					ITR7.ScheduleIT.TaxPayment.Add(taxPaymentJson);
					i = checked(i + 1);
				}
				ITR7.ScheduleIT.TotalTaxPayments = Conversions.ToLong(Conversions.ToString(Math.Round(num)));
			}
			if (sprTDS16A_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleTDS2 = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS2Json();
				ITR7.ScheduleTDS2.TDSOthThanSalaryDtls = new global::System.Collections.Generic.List<global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson>();
				ref int i = ref this.i;
				int num2 = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
				i = 0;
				while (i <= num2)
				{
					tDSOthThanSalaryDtlsJson = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson();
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
						tDSOthThanSalaryDtlsJson.BroughtFwdTDSAmt = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value))));
					}
					tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson.TaxDeductCreditDtlsJson();
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 6].Value)) != 0.0)
					{
						tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedOwnHands = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 6].Value))));
					}
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 7].Value)) != 0.0)
					{
						tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedIncome = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 7].Value))));
					}
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 8].Value)) != 0.0)
					{
						tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxDeductedTDS = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 8].Value))));
					}
					tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedOwnHands = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 9].Value))));
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 10].Value)) != 0.0)
					{
						tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedIncome = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 10].Value))));
					}
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 11].Value)) != 0.0)
					{
						tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedTDS = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 11].Value))));
					}
					if (Operators.CompareString(sprTDS16A_Sheet1.Cells[i, 12].Text, "", TextCompare: false) != 0)
					{
						tDSOthThanSalaryDtlsJson.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = sprTDS16A_Sheet1.Cells[i, 12].Text;
					}
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 13].Value)) != 0.0)
					{
						tDSOthThanSalaryDtlsJson.GrossAmount = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 13].Value))));
						tDSOthThanSalaryDtlsJson.HeadOfIncome = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 14].Value);
					}
					tDSOthThanSalaryDtlsJson.AmtCarriedFwd = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 15].Value))));
					tDSOthThanSalaryDtlsJson.TDSSection = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 16].Value);
					ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Add(tDSOthThanSalaryDtlsJson);
					i = checked(i + 1);
				}
				ITR7.ScheduleTDS2.TotalTDSonOthThanSals = Conversions.ToLong(Math.Round(Conversion.Val(txtTDS16A.Text)));
			}
			if (sprTDS26QB_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleTDS3 = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS3Json();
				ITR7.ScheduleTDS3.TDS3onOthThanSalDtls = new global::System.Collections.Generic.List<global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson>();
				ref int i = ref this.i;
				int num2 = checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
				i = 0;
				while (i <= num2)
				{
					tDS3onOthThanSalDtlsJson = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson();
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
						tDS3onOthThanSalDtlsJson.BroughtFwdTDSAmt = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 6].Value))));
					}
					tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson.Taxdeductcreditdtls1();
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 7].Value)) != 0.0)
					{
						tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedOwnHands = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 7].Value))));
					}
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 8].Value)) != 0.0)
					{
						tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedIncome = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 8].Value))));
					}
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 9].Value)) != 0.0)
					{
						tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxDeductedTDS = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 9].Value))));
					}
					tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedOwnHands = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 10].Value))));
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 11].Value)) > 0.0)
					{
						tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedIncome = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 11].Value))));
					}
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 12].Value)) != 0.0)
					{
						tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedTDS = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 12].Value))));
					}
					if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[i, 13].Text, "", TextCompare: false) != 0)
					{
						tDS3onOthThanSalDtlsJson.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN = Conversions.ToLong(sprTDS26QB_Sheet1.Cells[i, 13].Text);
					}
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 14].Value)) != 0.0)
					{
						tDS3onOthThanSalDtlsJson.GrossAmount = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 14].Value))));
						tDS3onOthThanSalDtlsJson.HeadOfIncome = Conversions.ToString(sprTDS26QB_Sheet1.Cells[i, 15].Value);
					}
					tDS3onOthThanSalDtlsJson.AmtCarriedFwd = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[i, 16].Value))));
					tDS3onOthThanSalDtlsJson.TDSSection = Conversions.ToString(sprTDS26QB_Sheet1.Cells[i, 17].Value);
					ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Add(tDS3onOthThanSalDtlsJson);
					i = checked(i + 1);
				}
				ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal = Conversions.ToLong(Math.Round(Conversion.Val(txtSellerTDS.Text)));
			}
			if (sprTCS_Sheet1.NonEmptyRowCount <= 0)
			{
				return;
			}
			ITR7.ScheduleTCS = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTCSJson();
			ITR7.ScheduleTCS.TCSDetails = new global::System.Collections.Generic.List<global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson>();
			ITR7.ScheduleTCS.TotalSchTCS = Conversions.ToLong(Math.Round(Conversion.Val(txtTotalTCS.Text)));
			ref int i2 = ref i;
			int num3 = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
			i2 = 0;
			while (i2 <= num3)
			{
				tCSDetailsJson = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson();
				tCSDetailsJson.EmployerOrDeductorOrCollectDetl = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.EmployerOrDeductorOrCollectDetlJson();
				tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TCSCreditName = sprTCS_Sheet1.Cells[i2, 0].Text;
				if (Operators.CompareString(sprTCS_Sheet1.Cells[i2, 0].Text, "S - Self", TextCompare: false) == 0)
				{
					tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TCSCreditName = "S";
				}
				else if (Operators.CompareString(sprTCS_Sheet1.Cells[i2, 0].Text, "O - Other Person", TextCompare: false) == 0)
				{
					tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TCSCreditName = "O";
				}
				tCSDetailsJson.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i2, 1].Text.Trim();
				tCSDetailsJson.EmployerOrDeductorOrCollectDetl.PANofOtherPerson = sprTCS_Sheet1.Cells[i2, 2].Text.Trim();
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i2, 3].Value)) > 0.0)
				{
					tCSDetailsJson.DeductedYr = Conversions.ToInteger(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i2, 3].Value))));
					tCSDetailsJson.BroughtFwdTCSAmt = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i2, 4].Value))));
				}
				tCSDetailsJson.TCSCurrFYDtls = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSCurrFYDtlsJson();
				tCSDetailsJson.TCSCurrFYDtls.TCSAmtCollOwnHands = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i2, 5].Value))));
				tCSDetailsJson.TCSCurrFYDtls.TCSAmtCollOthrHands = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i2, 6].Value))));
				tCSDetailsJson.TCSClaimedThisYearDtls = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson();
				tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOwnHands = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i2, 7].Value))));
				tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOthrHands = new global::BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson.TCSClaimedThisYearDtlsJson.TCSAmtCollOthrHandsJson();
				tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i2, 8].Value))));
				tCSDetailsJson.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn = sprTCS_Sheet1.Cells[i2, 9].Text;
				tCSDetailsJson.AmtCarriedFwd = Conversions.ToLong(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i2, 10].Value))));
				ITR7.ScheduleTCS.TCSDetails.Add(tCSDetailsJson);
				i2 = checked(i2 + 1);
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
}
