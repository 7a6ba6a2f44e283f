using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR2U_24 : Form
	{
		private void ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref BriteRex.API21.ITR2U_24MainJson objJSon)
		{
			short i = 0;
			short j;
			string VText;
			string VBus;
			string Vpan;

			if (!(objJSon.ITR.ITR2.ScheduleSPI is null) && !(objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson is null))
			{
				foreach (var SpecifiedPerson in objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson)
				{
					if (i >= sprMinorIncome_Sheet1.NonEmptyRowCount - 1)
					{
						sprMinorIncome_Sheet1.RowCount += 1;
					}
					sprMinorIncome_Sheet1.Cells[i, 0].Text = SpecifiedPerson.SpecifiedPersonName;
					sprMinorIncome_Sheet1.Cells[i, 1].Text = SpecifiedPerson.PANofSpecPerson;
					sprMinorIncome_Sheet1.Cells[i, 2].Text = SpecifiedPerson.AaadhaarOfSpecPerson;
					sprMinorIncome_Sheet1.Cells[i, 3].Text = SpecifiedPerson.ReltnShip;
					sprMinorIncome_Sheet1.Cells[i, 4].Text = Conversions.ToString(SpecifiedPerson.AmtIncluded);
					sprMinorIncome_Sheet1.Cells[i, 5].Value = SpecifiedPerson.HeadIncIncluded;
					i = (short)(i + 1);
				}
			}

			i = 0;
			if (!(objJSon.ITR.ITR2.ScheduleSI is null) && !(objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax is null))
			{
				foreach (var itemSI in objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax)
				{
					if (i >= sprIncChargebleIT3_Sheet1.RowCount)
					{
						sprIncChargebleIT3_Sheet1.RowCount += 1;
					}
					sprIncChargebleIT3_Sheet1.Cells[i, 0].Value = itemSI.SecCode;
					sprIncChargebleIT3_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(itemSI.SplRatePercent) / 100.0);
					sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(itemSI.SplRateInc);
					sprIncChargebleIT3_Sheet1.Cells[i, 4].Text = Conversions.ToString(itemSI.SplRateIncTax);
					sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(itemSI.SplTaxIncome);

					if (Conversion.Val(itemSI.SplTaxIncome) == 0.0 & Conversion.Val(itemSI.SplRateInc) > 0.0)
					{
						var calc = new clsITRCalc();
						if (calc.SIRate(itemSI.SplRateIncTax, itemSI.SplRatePercent) > Conversion.Val(itemSI.SplRateInc))
						{
							sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(itemSI.SplRateInc);
						}
						else
						{
							sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(calc.SIRate(itemSI.SplRateIncTax, itemSI.SplRatePercent));
						}
					}
					i = (short)(i + 1);
				}
				txtSIincTot.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleSI.TotSplRateInc);
			}
			sprIncChargebleIT3_Change(new object(), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));

			if (!(objJSon.ITR.ITR2.ScheduleEI is null))
			{
				txtInterestExmptIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.InterestInc);
				txtNetAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.GrossAgriRecpt);
				txtExpenditureIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.ExpIncAgri);
				txtUnabsorbedAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.UnabAgriLossPrev8);
				txtGrossAgri.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.NetAgriIncOrOthrIncRule7);

				i = 0;
				if (!(objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc is null))
				{
					foreach (var EIagriExp in objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
					{
						if (i >= sprEIagri_Sheet1.RowCount - 1)
						{
							sprEIagri_Sheet1.RowCount += 1;
						}
						sprEIagri_Sheet1.Cells[i, 0].Text = EIagriExp.NameOfDistrict;
						sprEIagri_Sheet1.Cells[i, 1].Text = Conversions.ToString(EIagriExp.PinCode);
						sprEIagri_Sheet1.Cells[i, 2].Text = Conversions.ToString(EIagriExp.MeasurementOfLand);
						sprEIagri_Sheet1.Cells[i, 3].Value = EIagriExp.AgriLandOwnedFlag;
						sprEIagri_Sheet1.Cells[i, 4].Value = EIagriExp.AgriLandIrrigatedFlag;
						i = (short)(i + 1);
					}
				}

				i = 0;
				if (!(objJSon.ITR.ITR2.ScheduleEI.OthersInc is null))
				{
					foreach (var OtherExempt in objJSon.ITR.ITR2.ScheduleEI.OthersInc.OthersIncDtls)
					{
						if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
						{
							sprOtherExemptDetails_Sheet1.RowCount += 1;
						}
						sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = OtherExempt.NatureDesc;
						sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = Conversions.ToString(OtherExempt.OthAmount);
						sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = OtherExempt.OthNatOfInc;
						i = (short)(i + 1);
					}
				}
				txtOtherExemptIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.Others);

				i = 0;
				if (!(objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA is null))
				{
					foreach (var DTAAIncome in objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
					{
						if (i >= sprEmtDTAA_Sheet1.RowCount - 1)
						{
							sprEmtDTAA_Sheet1.RowCount += 1;
						}
						sprEmtDTAA_Sheet1.Cells[i, 0].Text = Conversions.ToString(DTAAIncome.AmountOfIncome);
						sprEmtDTAA_Sheet1.Cells[i, 1].Text = DTAAIncome.NatureOfIncome;
						sprEmtDTAA_Sheet1.Cells[i, 2].Text = DTAAIncome.CountryName;
						sprEmtDTAA_Sheet1.Cells[i, 3].Text = DTAAIncome.CountryCodeExcludingIndia;
						sprEmtDTAA_Sheet1.Cells[i, 4].Text = DTAAIncome.ArticleOfDTAA;
						sprEmtDTAA_Sheet1.Cells[i, 5].Value = DTAAIncome.HeadOfIncome;
						sprEmtDTAA_Sheet1.Cells[i, 6].Value = DTAAIncome.TRCFlag;
						i = (short)(i + 1);
					}
					sprEmtDTAA_Change(null, null);
				}
				txtExemptDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblToTax);
				txtExemptPass.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.PassThrIncNotChrgblTax);
				txtISchEITotal.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.TotalExemptInc);
			}

			i = 0;
			if (!(objJSon.ITR.ITR2.ScheduleIT is null))
			{
				if (!(objJSon.ITR.ITR2.ScheduleIT.TaxPayment is null))
				{
					foreach (var ScTaxPayment in objJSon.ITR.ITR2.ScheduleIT.TaxPayment)
					{
						if (i >= sprAdvanceTax_Sheet1.RowCount - 1)
						{
							sprAdvanceTax_Sheet1.RowCount += 1;
						}
						if (!(ScTaxPayment.PaymentType is null))
						{
							sprAdvanceTax_Sheet1.Cells[i, 0].Text = ScTaxPayment.PaymentType;
						}
						sprAdvanceTax_Sheet1.Cells[i, 1].Text = ScTaxPayment.BSRCode;
						if (Information.IsDate(ScTaxPayment.DateDep))
						{
							sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(ScTaxPayment.DateDep), "dd/MM/yyyy");
						}
						else
						{
							sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
						}
						sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScTaxPayment.SrlNoOfChaln);
						sprAdvanceTax_Sheet1.Cells[i, 4].Value = ScTaxPayment.Amt;
						i = (short)(i + 1);
					}
				}
				txtTotalAdvanceTax.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleIT.TotalTaxPayments);
			}

			var ScheduleTDS1 = objJSon.ITR.ITR2.ScheduleTDS1;
			if (ScheduleTDS1 != null)
			{
				i = 0;
				if (ScheduleTDS1.TDSonSalary != null)
				{
					foreach (var Schedule16 in ScheduleTDS1.TDSonSalary)
					{
						if (i >= sprTDS16_Sheet1.RowCount - 1)
						{
							sprTDS16_Sheet1.RowCount += 1;
						}
						sprTDS16_Sheet1.Cells[i, 0].Text = Schedule16.EmployerOrDeductorOrCollectDetl.TAN;
						sprTDS16_Sheet1.Cells[i, 1].Text = Schedule16.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
						sprTDS16_Sheet1.Cells[i, 2].Value = Schedule16.IncChrgSal;
						sprTDS16_Sheet1.Cells[i, 3].Value = Schedule16.TotalTDSSal;
						i++;
					}
				}
				txtTotalTDS16.Text = Conversions.ToString(ScheduleTDS1.TotalTDSonSalaries);
			}

			i = 0;
			if (!(objJSon.ITR.ITR2.ScheduleTDS2 is null) && !(objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls is null))
			{
				foreach (var Schedule16A in objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls)
				{
					if (i >= sprTDS16A_Sheet1.RowCount - 1)
					{
						sprTDS16A_Sheet1.RowCount += 1;
					}

					if (Operators.CompareString(Schedule16A.TDSCreditName, "S", false) == 0)
					{
						sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
					}
					else if (Operators.CompareString(Schedule16A.TDSCreditName, "O", false) == 0)
					{
						sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
					}
					else
					{
						sprTDS16A_Sheet1.Cells[i, 0].Text = "";
					}

					sprTDS16A_Sheet1.Cells[i, 1].Text = Schedule16A.PANofOtherPerson;
					sprTDS16A_Sheet1.Cells[i, 2].Text = Schedule16A.AadhaarOfOtherPerson;
					sprTDS16A_Sheet1.Cells[i, 3].Text = Schedule16A.TANOfDeductor;

					if (!(Schedule16A.DeductedYr == null) && Conversion.Val(Schedule16A.DeductedYr) > 0)
					{
						sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule16A.DeductedYr);
					}

					sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule16A.BroughtFwdTDSAmt);
					sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule16A.TaxDeductCreditDtls.TaxDeductedOwnHands);
					sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(Schedule16A.TaxDeductCreditDtls.TaxDeductedIncome);
					sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(Schedule16A.TaxDeductCreditDtls.TaxDeductedTDS);
					sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(Schedule16A.TaxDeductCreditDtls.TaxClaimedOwnHands);
					sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(Schedule16A.TaxDeductCreditDtls.TaxClaimedIncome);
					sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(Schedule16A.TaxDeductCreditDtls.TaxClaimedTDS);
					sprTDS16A_Sheet1.Cells[i, 12].Text = Conversions.ToString(Schedule16A.TaxDeductCreditDtls.TaxClaimedTDS);
					sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(Schedule16A.GrossAmount);
					sprTDS16A_Sheet1.Cells[i, 14].Value = Schedule16A.HeadOfIncome;
					sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(Schedule16A.AmtCarriedFwd);
					i++;
				}
				txtTDS16A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS2.TotalTDSonOthThanSals);
			}

			i = 0;
			if (!(objJSon.ITR.ITR2.ScheduleTDS3 is null) && !(objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls is null))
			{
				foreach (var Schedule26QB in objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls)
				{
					if (i >= sprTDS26QB_Sheet1.RowCount - 1)
					{
						sprTDS26QB_Sheet1.RowCount += 1;
					}

					if (Operators.CompareString(Schedule26QB.TDSCreditName, "S", false) == 0)
					{
						sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
					}
					else if (Operators.CompareString(Schedule26QB.TDSCreditName, "O", false) == 0)
					{
						sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
					}
					else
					{
						sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
					}

					sprTDS26QB_Sheet1.Cells[i, 1].Text = Schedule26QB.PANofOtherPerson;
					sprTDS26QB_Sheet1.Cells[i, 2].Text = Schedule26QB.AadhaarOfOtherPerson;
					sprTDS26QB_Sheet1.Cells[i, 3].Text = Schedule26QB.PANOfBuyerTenant;
					sprTDS26QB_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule26QB.DeductedYr);
					sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule26QB.BroughtFwdTDSAmt);
					sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule26QB.TaxDeductCreditDtls.TaxDeductedOwnHands);
					sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(Schedule26QB.TaxDeductCreditDtls.TaxDeductedTDS);
					sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(Schedule26QB.TaxDeductCreditDtls.TaxDeductedTDS);
					sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(Schedule26QB.TaxDeductCreditDtls.TaxClaimedOwnHands);
					sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(Schedule26QB.TaxDeductCreditDtls.TaxClaimedIncome);
					sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(Schedule26QB.TaxDeductCreditDtls.TaxClaimedTDS);
					sprTDS26QB_Sheet1.Cells[i, 12].Text = Schedule26QB.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
					sprTDS26QB_Sheet1.Cells[i, 13].Text = Conversions.ToString(Schedule26QB.GrossAmount);
					sprTDS26QB_Sheet1.Cells[i, 14].Value = Schedule26QB.HeadOfIncome;
					sprTDS26QB_Sheet1.Cells[i, 15].Text = Conversions.ToString(Schedule26QB.AmtCarriedFwd);
					i++;
				}
				txtSellerTDS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS3.TotalTDS3OnOthThanSal);
			}

			i = 0;
			if (!(objJSon.ITR.ITR2.ScheduleTCS is null) && !(objJSon.ITR.ITR2.ScheduleTCS.TCS is null))
			{
				foreach (var ScTCS in objJSon.ITR.ITR2.ScheduleTCS.TCS)
				{
					if (i >= sprTCS_Sheet1.RowCount - 1)
					{
						sprTCS_Sheet1.RowCount += 1;
					}
					if (Conversions.ToDouble(ScTCS.TCSCreditOwner) == 1.0)
					{
						sprTCS_Sheet1.Cells[i, 0].Text = "1-Self";
					}
					else if (Conversions.ToDouble(ScTCS.TCSCreditOwner) == 2.0)
					{
						sprTCS_Sheet1.Cells[i, 0].Text = "2-Spouse or Other Person";
					}
					else
					{
						sprTCS_Sheet1.Cells[i, 0].Text = "";
					}
					sprTCS_Sheet1.Cells[i, 1].Text = ScTCS.EmployerOrDeductorOrCollectTAN;
					sprTCS_Sheet1.Cells[i, 2].Text = ScTCS.PANOfSpouseOrOthrPrsn;
					if (!(ScTCS.DeductedYr == null) && Conversion.Val(ScTCS.DeductedYr) > 0)
					{
						sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScTCS.DeductedYr);
					}
					sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScTCS.DeductedYr);
					sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(ScTCS.BroughtFwdTDSAmt);
					sprTCS_Sheet1.Cells[i, 5].Value = ScTCS.TCSCurrFYDtls.TCSAmtCollOwnHand;
					sprTCS_Sheet1.Cells[i, 6].Value = ScTCS.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;
					sprTCS_Sheet1.Cells[i, 7].Value = ScTCS.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
					sprTCS_Sheet1.Cells[i, 8].Value = ScTCS.TCSClaimedThisYearDtls.TCSAmtCollSpouseOrOthrHand;
					sprTCS_Sheet1.Cells[i, 9].Text = ScTCS.TCSClaimedThisYearDtls.PANOfSpouseOrOthrPrsn;
					sprTCS_Sheet1.Cells[i, 10].Value = ScTCS.AmtCarriedFwd;
					i++;
				}
				txtTotalTCS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTCS.TotalSchTCS);
			}

			j = 0;
			if (!(objJSon.ITR.ITR2.SchedulePTI is null))
			{
				foreach (var SchedulePTIdl in objJSon.ITR.ITR2.SchedulePTI.SchedulePTIDtls)
				{
					if (j >= sprPTI_Sheet1.RowCount)
					{
						sprPTI_Sheet1.RowCount += 1;
					}
					VText = SchedulePTIdl.InvstmntCvrdUs115UA115UB;
					VBus = SchedulePTIdl.BusinessName;
					Vpan = SchedulePTIdl.BusinessPAN;
					if (j >= sprPTI_Sheet1.RowCount - 1)
					{
						sprPTI_Sheet1.RowCount += 1;
					}

					if (!(SchedulePTIdl.IncFromHP is null) && Conversion.Val(SchedulePTIdl.IncFromHP.AmountOfInc) != 0.0)
					{
						sprPTI_Sheet1.Cells[j, 0].Value = VText;
						sprPTI_Sheet1.Cells[j, 1].Text = VBus;
						sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
						sprPTI_Sheet1.Cells[j, 3].Text = "House Property";
						sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.IncFromHP.AmountOfInc);
						sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIdl.IncFromHP.CurrYrLossShareByInvstFund);
						sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.IncFromHP.NetIncomeLoss);
						sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.IncFromHP.TDSAmount);
						j = (short)(j + 1);
					}
					if (!(SchedulePTIdl.CapitalGainsPTI.STCG_Sec111A is null) && Conversion.Val(SchedulePTIdl.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0.0)
					{
						if (j >= sprPTI_Sheet1.RowCount - 1)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[j, 0].Value = VText;
						sprPTI_Sheet1.Cells[j, 1].Text = VBus;
						sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
						sprPTI_Sheet1.Cells[j, 3].Text = "STCG_Sec111A";
						sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
						sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
						sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
						sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
						j = (short)(j + 1);
					}
					if (!(SchedulePTIdl.CapitalGainsPTI.STCG_Others is null))
					{
						if (j >= sprPTI_Sheet1.RowCount - 1)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						if (Conversion.Val(SchedulePTIdl.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0.0)
						{
							sprPTI_Sheet1.Cells[j, 0].Value = VText;
							sprPTI_Sheet1.Cells[j, 1].Text = VBus;
							sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
							sprPTI_Sheet1.Cells[j, 3].Text = "STCG_Others";
							sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.STCG_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.STCG_Others.TDSAmount);
							j = (short)(j + 1);
						}
					}
					if (!(SchedulePTIdl.CapitalGainsPTI.LTCG_Sec112A is null) && Conversion.Val(SchedulePTIdl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0.0)
					{
						if (j >= sprPTI_Sheet1.RowCount - 1)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[j, 0].Value = VText;
						sprPTI_Sheet1.Cells[j, 1].Text = VBus;
						sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
						sprPTI_Sheet1.Cells[j, 3].Text = "LTCG_Sec112A";
						sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
						sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
						sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
						sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
						j = (short)(j + 1);
					}
					if (!(SchedulePTIdl.CapitalGainsPTI.LTCG_Others is null))
					{
						if (j >= sprPTI_Sheet1.RowCount - 1)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						if (Conversion.Val(SchedulePTIdl.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0.0)
						{
							sprPTI_Sheet1.Cells[j, 0].Value = VText;
							sprPTI_Sheet1.Cells[j, 1].Text = VBus;
							sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
							sprPTI_Sheet1.Cells[j, 3].Text = "LTCG_Others";
							sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.LTCG_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[j, 6].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.CapitalGainsPTI.LTCG_Others.TDSAmount);
							j = (short)(j + 1);
						}
					}
					if (!(SchedulePTIdl.IncClmdPTI.Sec23FBB is null) && Conversion.Val(SchedulePTIdl.IncClmdPTI.Sec23FBB.AmountOfInc) != 0.0)
					{
						if (j >= sprPTI_Sheet1.RowCount - 1)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[j, 0].Value = VText;
						sprPTI_Sheet1.Cells[j, 1].Text = VBus;
						sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
						sprPTI_Sheet1.Cells[j, 3].Text = "Sec23FBB";
						sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.IncClmdPTI.Sec23FBB.AmountOfInc);
						sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.IncClmdPTI.Sec23FBB.NetIncomeLoss);
						sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.IncClmdPTI.Sec23FBB.TDSAmount);
						j = (short)(j + 1);
					}
					if (!(SchedulePTIdl.IncClmdPTI.SecBIncExmptDtl is null) && Conversion.Val(SchedulePTIdl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
					{
						if (j >= sprPTI_Sheet1.RowCount - 1)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[j, 0].Value = VText;
						sprPTI_Sheet1.Cells[j, 1].Text = VBus;
						sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
						sprPTI_Sheet1.Cells[j, 3].Text = "SectionBIncomeExmptDetails";
						sprPTI_Sheet1.Cells[j, 4].Text = SchedulePTIdl.IncClmdPTI.SecBIncExmptDtl.SectionCode;
						sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
						sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
						sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
						j = (short)(j + 1);
					}
					if (!(SchedulePTIdl.IncClmdPTI.SecCIncExmptDtl is null) && Conversion.Val(SchedulePTIdl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
					{
						if (j >= sprPTI_Sheet1.RowCount - 1)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[j, 0].Value = VText;
						sprPTI_Sheet1.Cells[j, 1].Text = VBus;
						sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
						sprPTI_Sheet1.Cells[j, 3].Text = "SectionCIncomeExmptDetails";
						sprPTI_Sheet1.Cells[j, 4].Text = SchedulePTIdl.IncClmdPTI.SecCIncExmptDtl.SectionCode;
						sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
						sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
						sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
						j = (short)(j + 1);
					}
					if (!(SchedulePTIdl.OS_Dividend is null) && Conversion.Val(SchedulePTIdl.OS_Dividend.AmountOfInc) != 0.0)
					{
						if (j >= sprPTI_Sheet1.RowCount - 1)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[j, 0].Value = VText;
						sprPTI_Sheet1.Cells[j, 1].Text = VBus;
						sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
						sprPTI_Sheet1.Cells[j, 3].Text = "Dividend";
						sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.OS_Dividend.AmountOfInc);
						sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.OS_Dividend.NetIncomeLoss);
						sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.OS_Dividend.TDSAmount);
						j = (short)(j + 1);
					}
					if (!(SchedulePTIdl.OS_Others is null) && Conversion.Val(SchedulePTIdl.OS_Others.AmountOfInc) != 0.0)
					{
						if (j >= sprPTI_Sheet1.RowCount - 1)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[j, 0].Value = VText;
						sprPTI_Sheet1.Cells[j, 1].Text = VBus;
						sprPTI_Sheet1.Cells[j, 2].Text = Vpan;
						sprPTI_Sheet1.Cells[j, 3].Text = "Others";
						sprPTI_Sheet1.Cells[j, 5].Text = Conversions.ToString(SchedulePTIdl.OS_Others.AmountOfInc);
						sprPTI_Sheet1.Cells[j, 7].Text = Conversions.ToString(SchedulePTIdl.OS_Others.NetIncomeLoss);
						sprPTI_Sheet1.Cells[j, 8].Text = Conversions.ToString(SchedulePTIdl.OS_Others.TDSAmount);
						j = (short)(j + 1);
					}
				}
			}
			sprPTI_Change(null, null);
			sprOtherExemptDetails_Change(null, null);
		}
	}
}
