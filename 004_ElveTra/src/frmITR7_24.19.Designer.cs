using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{
		private void sprSchKPartB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotOpeningBlc.Text = Conversions.ToString(0);
			txtTotReceivedCorpus.Text = Conversions.ToString(0);
			txtTotAppliedPY.Text = Conversions.ToString(0);
			txtTotAmtDepositedBack.Text = Conversions.ToString(0);
			txtTotAmtDepositedBack2.Text = Conversions.ToString(0);
			txtTotClosingBlc.Text = Conversions.ToString(0);
			txtTotInvestment_11_5.Text = Conversions.ToString(0);
			txtAmtTaxed.Text = Conversions.ToString(0);
			txtTotInvestment_11_5_Other.Text = Conversions.ToString(0);

			double dblSch_U_8 = 0;
			double dblSch_U_9 = 0;
			double dblSch_U_10 = 0;

			for (var intRow = 0; intRow <= Conversions.ToInteger(sprSchKPartB_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				if ((Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 1].Value) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 2].Value) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 3].Value)) < 0)
				{
					sprSchKPartB_Sheet1.Cells[intRow, 7].Value = 0;
				}
				else
				{
					sprSchKPartB_Sheet1.Cells[intRow, 7].Value = Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 1].Value) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 2].Value) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 3].Value);
				}
				if ((Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 7].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 8].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 9].Value)) < 0)
				{
					sprSchKPartB_Sheet1.Cells[intRow, 10].Value = 0;
				}
				else
				{
					sprSchKPartB_Sheet1.Cells[intRow, 10].Value = Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 7].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 8].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 9].Value);
				}
				txtTotOpeningBlc.Text = Conversions.ToString(Conversion.Val(txtTotOpeningBlc.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 1].Value));
				txtTotReceivedCorpus.Text = Conversions.ToString(Conversion.Val(txtTotReceivedCorpus.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 2].Value));
				txtTotAppliedPY.Text = Conversions.ToString(Conversion.Val(txtTotAppliedPY.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 3].Value));
				txtTotAmtDepositedBack.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 4].Value));
				txtTotAmtDepositedBack2.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack2.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 5].Value));
				txtTotClosingBlc.Text = Conversions.ToString(Conversion.Val(txtTotClosingBlc.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 7].Value));
				txtTotInvestment_11_5.Text = Conversions.ToString(Conversion.Val(txtTotInvestment_11_5.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 8].Value));
				txtAmtTaxed.Text = Conversions.ToString(Conversion.Val(txtAmtTaxed.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 9].Value));
				txtTotInvestment_11_5_Other.Text = Conversions.ToString(Conversion.Val(txtTotInvestment_11_5_Other.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 10].Value));
				if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[intRow, 0].Value, "(80G2B)", false))
				{
					dblSch_U_8 += Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 7].Value);
				}
				else if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[intRow, 0].Value, "(OTIA)", false))
				{
					dblSch_U_10 += Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 7].Value);
				}
				else if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[intRow, 0].Value, "(OTHER)", false))
				{
					dblSch_U_9 += Conversion.Val(sprSchKPartB_Sheet1.Cells[intRow, 7].Value);
				}
			}
			txtAmtAppliedSpecifiedMode.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack.Text));
			SprScheduleR_Sheet1.Cells[0, 1].Value = dblSch_U_8;
			SprScheduleR_Sheet1.Cells[0, 2].Value = dblSch_U_10;
			SprScheduleR_Sheet1.Cells[0, 3].Value = dblSch_U_9;

			sprBalanceSheet_Sheet1.Cells[2, 6].Value = SprScheduleR_Sheet1.Cells[5, 1].Value;
			sprBalanceSheet_Sheet1.Cells[3, 6].Value = SprScheduleR_Sheet1.Cells[5, 2].Value;
			sprBalanceSheet_Sheet1.Cells[4, 6].Value = SprScheduleR_Sheet1.Cells[5, 3].Value;
		}

		private void txtRefund_TextChanged(object sender, EventArgs e)
		{
			txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
		}

		private void HPCalculation(short intCol)
		{
			double dblDetailsAnnualLetableValue = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
			double dblDetailsMunicipalTaxes = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
			double dblDetailsStandardDeduction = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
			double dblDetailsTotalTaxSD = dblDetailsMunicipalTaxes + dblDetailsStandardDeduction;
			sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblDetailsTotalTaxSD;
			sprHouseProperty_Sheet1.Cells[13, intCol].Value = dblDetailsAnnualLetableValue - dblDetailsTotalTaxSD;
			if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0 )
            {
				sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
			}
			sprHouseProperty_Sheet1.Cells[16, intCol].Value = Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value);
			sprHouseProperty_Sheet1.Cells[18, intCol].Value = Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) - Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Value);

			txtTotalAnnualLetableValue.Text = "";
			txtRentUnrealised.Text = "";
			txtTaxesPaidToLA.Text = "";
			txtTotalBPlusC.Text = "";
			txtTotalBalance.Text = "";
			txtTotal30Perct.Text = "";
			txtTotalInterestPayable.Text = "";
			txtTotalHPIncome.Text = "";
			txtTotalHousePropIncome.Text = "";
			txtHPArrears.Text = "";
			for (var intHPCol = 1; intHPCol <= Conversions.ToInteger(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1); intHPCol++)
			{
				txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intHPCol].Value));
				txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intHPCol].Value));
				txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intHPCol].Value));
				txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, intHPCol].Value));
				txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intHPCol].Value));
				txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intHPCol].Value));
				txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intHPCol].Value));
				txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intHPCol].Value));
				txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intHPCol].Value));
				txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intHPCol].Value)));
			}
		}

		private void PicValidateData_Click(object sender, EventArgs e)
		{
			CheckJsonForValidation(0);
			if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount == 0 )
            {
				MessageBox.Show("PERSONAL INFORMATION :Enter details of the Project / Institution run By you.", "GalreRen IT", MessageBoxButtons.OK);
			}
		}

		private void FillArrPartBT1AppItem()
		{
			string[] itmArr = new string[] { "13A:Section 13A", "13B:Section 13B", "21:Section(10(21))", "22B:Section 10(22B)", "23A:Section 10(23A)", "23B:Section 10(23B)", "23EC:Section 10(23EC)", "23ED:Section 10(23ED)", "23EE:Section 10(23EE)", "29A:Section 10(29A)", "23CIIIAB:Section 10(23C)(iiiab)", "23CIIIAC:Section 10(23C)(iiiac)", "23CIIIAD:Section 10(23C)(iiiad)", "23CIIIAE:Section 10(23C)(iiiae)", "23D:Section 10(23D)", "23DA:Section 10(23DA)", "23FB:Section 10(23FB)", "24:Section(10(24))", "26:Section(10(46))", "47:Section(10(47))" };
			ArrPartBT1AppItem.AddRange(itmArr);
		}

		private void Applicability_PartBTIB1()
		{
			blnPartBTIB2 = false;
			if (ArrPartBT1AppItem.Contains(cboSecExemptionClaimed.Text))
			{
				blnPartBTIB2 = true;
				txtT2STCG15Per.Text = txtTISTCG15Per.Text;
				txtT2STCG30Per.Text = txtTISTCG30Per.Text;
				txtT2STCGDTAA.Text = txtTISTCGDTAA.Text;
				txtT2STCGApp.Text = txtTISTCGApp.Text;
				txtT2LTCG10Per.Text = txtTILTCG10Per.Text;
				txtT2LTCG20Per.Text = txtTILTCG20Per.Text;
				txtT2LTCGDTAA.Text = txtTILTCGDTAA.Text;
				txtT2OS.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text));
				txtt2CurrentYearLoss.Text = txtCurrentYearLoss.Text;
				txtt2IncChargeableTaxSplRates.Text = txtSpecialRateIncome.Text;
				txtt2IncChrgbleMaxMarginalRates.Text = txtAggregateBTI17.Text;
				// Cleared items.
				txtHPIncome.Text = Conversions.ToString(0);
				txtProfitGains.Text = Conversions.ToString(0);
				txtTISTCG15Per.Text = Conversions.ToString(0);
				txtTISTCG30Per.Text = Conversions.ToString(0);
				txtTISTCGDTAA.Text = Conversions.ToString(0);
				txtTISTCGApp.Text = Conversions.ToString(0);
				txtTILTCG10Per.Text = Conversions.ToString(0);
				txtTILTCG20Per.Text = Conversions.ToString(0);
				txtTILTCGDTAA.Text = Conversions.ToString(0);
				txtIncomFromOtherSources.Text = Conversions.ToString(0);
				txtCurrentYearLoss.Text = Conversions.ToString(0);
				txtSpecialRateIncome.Text = Conversions.ToString(0);
				txtAnonymousDonations.Text = Conversions.ToString(0);
				txtIncCharge115BBI.Text = Conversions.ToString(0);
				txtAggregateBTI17.Text = Conversions.ToString(0);

			}
			else // Fill 0 to Text boxes
			{
				txtBt2IncomeFromHP.Text = Conversions.ToString(0);
				txtt2ProfBusGain.Text = Conversions.ToString(0);
				txtT2STCG15Per.Text = Conversions.ToString(0);
				txtT2STCG30Per.Text = Conversions.ToString(0);
				txtT2STCGDTAA.Text = Conversions.ToString(0);
				txtT2STCGApp.Text = Conversions.ToString(0);
				txtT2LTCG10Per.Text = Conversions.ToString(0);
				txtT2LTCG20Per.Text = Conversions.ToString(0);
				txtT2LTCGDTAA.Text = Conversions.ToString(0);
				txtT2OS.Text = Conversions.ToString(0);
				txtt2CurrentYearLoss.Text = Conversions.ToString(0);
				txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(0);
				txtt2IncChrgbleMaxMarginalRates.Text = Conversions.ToString(0);

			}
		}

		private void ListExemptionClaimed(string strSection)
		{
			cboSecExemptionClaimed.Items.Clear();
			switch (strSection ?? "")
			{
				case "139-4A":
					cboSecExemptionClaimed.Items.Add("11:Section 11");
					break;
				case "139-4B":
					{
						cboSecExemptionClaimed.Items.Add("13A:Section 13A");
						cboSecExemptionClaimed.Items.Add("13B:Section 13B");
						break;
					}
				case "139-4C":
					{
						cboSecExemptionClaimed.Items.Add("21:Section(10(21))");
						cboSecExemptionClaimed.Items.Add("22B:Section 10(22B)");
						cboSecExemptionClaimed.Items.Add("23A:Section 10(23A)");
						cboSecExemptionClaimed.Items.Add("23B:Section 10(23B)");
						cboSecExemptionClaimed.Items.Add("23CIIIAB:Section 10(23C)(iiiab)");
						cboSecExemptionClaimed.Items.Add("23CIIIAC:Section 10(23C)(iiiac)");
						cboSecExemptionClaimed.Items.Add("23CIIIAD:Section 10(23C)(iiiad)");
						cboSecExemptionClaimed.Items.Add("23CIIIAE:Section 10(23C)(iiiae)");
						cboSecExemptionClaimed.Items.Add("23CIV:Section 10(23C)(iv)");
						cboSecExemptionClaimed.Items.Add("23CV:Section 10(23C)(v)");
						cboSecExemptionClaimed.Items.Add("23CVI:Section 10(23C)(vi)");
						cboSecExemptionClaimed.Items.Add("23CVIA:Section 10(23C)(via)");
						cboSecExemptionClaimed.Items.Add("23D:Section 10(23D)");
						cboSecExemptionClaimed.Items.Add("23DA:Section 10(23DA)");
						cboSecExemptionClaimed.Items.Add("23FB:Section 10(23FB)");
						cboSecExemptionClaimed.Items.Add("24:Section(10(24))");
						cboSecExemptionClaimed.Items.Add("26:Section(10(46))");
						cboSecExemptionClaimed.Items.Add("47:Section(10(47))");
						cboSecExemptionClaimed.Items.Add("23AAA:Section 10((23AAA)");
						cboSecExemptionClaimed.Items.Add("23EC:Section 10(23EC)");
						cboSecExemptionClaimed.Items.Add("23ED:Section 10(23ED)");
						cboSecExemptionClaimed.Items.Add("23EE:Section 10(23EE)");
						cboSecExemptionClaimed.Items.Add("29A:Section 10(29A)");
						break;
					}
				case "139-4D":
					cboSecExemptionClaimed.Items.Add("2135I:Section 10(21) read with section 35(1)");
					break;
			}
		}
	}
}
