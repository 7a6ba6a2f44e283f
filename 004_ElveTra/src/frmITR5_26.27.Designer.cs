using ElvaTec;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{
		private void ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
		{
			j = 0;
			short k;

			if (!Information.IsNothing(ITR5.ScheduleSI))
			{
				// ----Schedule SI

				try
				{
					foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleSIJson.SplCodeRateTaxJson ScheduleSI in ITR5.ScheduleSI.SplCodeRateTax)
					{
						if (j >= sprIncChargebleIT3_Sheet1.RowCount)
						{
							sprIncChargebleIT3_Sheet1.RowCount += 1;
						}

						sprIncChargebleIT3_Sheet1.Cells[j, 0].Value = ScheduleSI.SecCode;
						sprIncChargebleIT3_Sheet1.Cells[j, 1].Text = Conversions.ToString(ScheduleSI.SplRatePercent / 100d);
						sprIncChargebleIT3_Sheet1.Cells[j, 2].Text = Conversions.ToString(ScheduleSI.SplRateInc);
						sprIncChargebleIT3_Sheet1.Cells[j, 3].Text = Conversions.ToString(ScheduleSI.SplRateIncTax);
						j = checked((int)Conversion.Int(j + 1));
					}
				}
				finally
				{
				}

				txtSchdSITotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateInc);
				txtSITAXTotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateIncTax);
			}

			j = 0;
			if (!Information.IsNothing(ITR5.ScheduleIF))
			{

				// ---Schedule IF
				try
				{
					foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.PartnerFirmDetailsJson ScheduleIF in ITR5.ScheduleIF.PartnerFirmDetails)
					{
						if (j >= checked(sprSchIFPartenerDetail_Sheet1.RowCount - 1))
						{
							sprSchIFPartenerDetail_Sheet1.RowCount += 1;
						}

						sprSchIFPartenerDetail_Sheet1.Cells[j, 0].Text = ScheduleIF.FirmName;
						sprSchIFPartenerDetail_Sheet1.Cells[j, 1].Text = ScheduleIF.FirmPAN;
						sprSchIFPartenerDetail_Sheet1.Cells[j, 2].Text = ScheduleIF.IsLiableToAudit;
						sprSchIFPartenerDetail_Sheet1.Cells[j, 3].Text = ScheduleIF.Sec92EFirmFlag;
						sprSchIFPartenerDetail_Sheet1.Cells[j, 4].Text = Conversions.ToString(ScheduleIF.ProfitSharePercent / 100d);
						sprSchIFPartenerDetail_Sheet1.Cells[j, 5].Text = Conversions.ToString(ScheduleIF.ProfitShareAmt);
						sprSchIFPartenerDetail_Sheet1.Cells[j, 6].Text = Conversions.ToString(ScheduleIF.FirmCapBalOn31Mar);
						j = checked((int)Conversion.Int(j + 1));
					}
				}
				finally
				{
				}

				txtTotalAmtOfShare.Text = Conversions.ToString(ITR5.ScheduleIF.TotalProfitShareAmt);
				txtCapitalBalance.Text = Conversions.ToString(ITR5.ScheduleIF.TotalFirmCapBalOn31Mar);
			}

			if (!Information.IsNothing(ITR5.ScheduleEI))
			{
				// '----Schedule EI
				//Sheet 1
				txtInterestExmptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.InterestInc);
				txtGrossAgri.Text = Conversions.ToString(ITR5.ScheduleEI.GrossAgriRecpt);
				txtExpenditureIncome.Text = Conversions.ToString(ITR5.ScheduleEI.ExpIncAgri);
				txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.UnabAgriLossPrev8);
				txtNetAgriIncRelateToRule7.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncRelateToRule7);
				txtNetAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncOrOthrIncRule7);
				j = 0;
				//sheet 2
				if (!Information.IsNothing(ITR5.ScheduleEI.ExcNetAgriInc) && !Information.IsNothing(ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls))
				{
					try
					{
						foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleEIJson.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson ScheduleEIa in ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
						{
							if (j >= checked(sprEIagri_Sheet1.RowCount - 1))
							{
								sprEIagri_Sheet1.RowCount += 1;
							}

							sprEIagri_Sheet1.Cells[j, 0].Text = ScheduleEIa.NameOfDistrict;
							sprEIagri_Sheet1.Cells[j, 1].Text = Conversions.ToString(ScheduleEIa.PinCode);
							sprEIagri_Sheet1.Cells[j, 2].Text = Conversions.ToString(ScheduleEIa.MeasurementOfLand);
							sprEIagri_Sheet1.Cells[j, 3].Value = ScheduleEIa.AgriLandOwnedFlag;
							sprEIagri_Sheet1.Cells[j, 4].Value = ScheduleEIa.AgriLandIrrigatedFlag;
							j = checked((int)Conversion.Int(j + 1));
						}
					}
					finally
					{
					}
				}
				j = 0;
				//sheet4
				if (!Information.IsNothing(ITR5.ScheduleEI.OthersInc) && !Information.IsNothing(ITR5.ScheduleEI.OthersInc.OthersIncDtls))
				{
					try
					{
						foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleEIJson.OthersIncJson.OthersIncDtlsEIJson ScheduleEIc in ITR5.ScheduleEI.OthersInc.OthersIncDtls)
						{
							if (j >= checked(sprOtherExemptDetails_Sheet1.RowCount - 1))
							{
								sprOtherExemptDetails_Sheet1.RowCount += 1;
							}

							sprOtherExemptDetails_Sheet1.Cells[j, 0].Value = ScheduleEIc.Category;
							sprOtherExemptDetails_Sheet1.Cells[j, 1].Value = ScheduleEIc.SubCategory;
							sprOtherExemptDetails_Sheet1.Cells[j, 2].Text = Conversions.ToString(ScheduleEIc.OthAmount);
							sprOtherExemptDetails_Sheet1.Cells[j, 3].Text = ScheduleEIc.Description;
							j = checked((int)Conversion.Int(j + 1));
						}
					}
					finally
					{
					}
				}
				txtOtherExemptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.Others);
				//sheet3
				j = 0;
				if (!Information.IsNothing(ITR5.ScheduleEI.IncNotChrgblAsPerDTAA) && !Information.IsNothing(ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls))
				{
					try
					{
						foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleEIJson.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson ScheduleEIb in ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
						{
							if (j >= checked(sprEmtDTAA_Sheet1.RowCount - 1))
							{
								sprEmtDTAA_Sheet1.RowCount += 1;
							}

							sprEmtDTAA_Sheet1.Cells[j, 0].Text = Conversions.ToString(ScheduleEIb.AmountOfIncome);
							sprEmtDTAA_Sheet1.Cells[j, 1].Text = ScheduleEIb.NatureOfIncome;
							sprEmtDTAA_Sheet1.Cells[j, 2].Text = ScheduleEIb.CountryName;
							sprEmtDTAA_Sheet1.Cells[j, 3].Text = ScheduleEIb.CountryCodeExcludingIndia;
							sprEmtDTAA_Sheet1.Cells[j, 4].Text = ScheduleEIb.ArticleOfDTAA;
							sprEmtDTAA_Sheet1.Cells[j, 5].Value = ScheduleEIb.HeadOfIncome;
							sprEmtDTAA_Sheet1.Cells[j, 6].Value = ScheduleEIb.TRCFlag;
							j = checked((int)Conversion.Int(j + 1));
						}
					}
					finally
					{
					}
				}
				sprEmtDTAA_Change(null, null);
				txtExemptPass.Text = Conversions.ToString(ITR5.ScheduleEI.PassThrIncNotChrgblTax);

				txtISchEITotal.Text = Conversions.ToString(ITR5.ScheduleEI.TotalExemptInc);

			}

			if (!Information.IsNothing(ITR5.ScheduleIT))
			{
				i = 0;
				if (!Information.IsNothing(ITR5.ScheduleIT.TaxPayment))
				{
					try
					{
						foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleITJson.TaxPaymentJson ITR5T in ITR5.ScheduleIT.TaxPayment)
						{
							if (i >= checked(sprAdvanceTax_Sheet1.RowCount - 1))
							{
								sprAdvanceTax_Sheet1.RowCount += 1;
							}

							if (!Information.IsNothing(ITR5T.PaymentType))
							{
								sprAdvanceTax_Sheet1.Cells[i, 0].Text = ITR5T.PaymentType; // Date:25-Apr-2024
							}

							sprAdvanceTax_Sheet1.Cells[i, 1].Text = ITR5T.BSRCode;
							if (Information.IsDate(ITR5T.DateDep))
							{
								sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(ITR5T.DateDep), "dd/MM/yyyy");
							}
							else
							{
								sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
							}

							sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5T.SrlNoOfChaln);
							sprAdvanceTax_Sheet1.Cells[i, 4].Value = ITR5T.Amt;
							i = checked(i + 1);
						}
					}
					finally
					{
					}
				}

				txtTotalAdvanceTax.Text = Conversions.ToString(ITR5.ScheduleIT.TotalTaxPayments);
			}

			sprAdvanceTax_Change(null, null);
			if (!Information.IsNothing(ITR5.ScheduleTDS2))
			{
				i = 0;
				if (!Information.IsNothing(ITR5.ScheduleTDS2.TDSOthThanSalaryDtls))
				{
					try
					{
						foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson ITR5T in ITR5.ScheduleTDS2.TDSOthThanSalaryDtls)
						{
							if (i >= checked(sprTDS16A_Sheet1.RowCount - 1))
							{
								sprTDS16A_Sheet1.RowCount += 1;
							}

							if (Operators.CompareString(ITR5T.TDSCreditName, "S", false) == 0)
							{
								sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
							}
							else if (Operators.CompareString(ITR5T.TDSCreditName, "O", false) == 0)
							{
								sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
							}
							else
							{
								sprTDS16A_Sheet1.Cells[i, 0].Text = "";
							}

							sprTDS16A_Sheet1.Cells[i, 1].Text = ITR5T.PANofOtherPerson;
							sprTDS16A_Sheet1.Cells[i, 2].Text = TPITRMod1.TrimSpaces(ITR5T.AadhaarOfOtherPerson);
							sprTDS16A_Sheet1.Cells[i, 3].Text = ITR5T.TANOfDeductor;
							if (!Information.IsNothing(ITR5T.DeductedYr))
							{
								if (Conversion.Val(ITR5T.DeductedYr) > 0d)
								{
									sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR5T.DeductedYr);
								}
							}
							sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR5T.BroughtFwdTDSAmt);
							sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxDeductedOwnHands);
							sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxDeductedIncome);
							sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxDeductedTDS);
							sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxClaimedOwnHands);
							sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxClaimedIncome);
							sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxClaimedTDS);
							sprTDS16A_Sheet1.Cells[i, 12].Text = ITR5T.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
							sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(ITR5T.GrossAmount);
							sprTDS16A_Sheet1.Cells[i, 14].Value = ITR5T.HeadOfIncome;
							sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(ITR5T.AmtCarriedFwd);
							sprTDS16A_Sheet1.Cells[i, 16].Value = ITR5T.TDSSection;
							i = checked(i + 1);
						}
					}
					finally
					{
					}
				}

				txtTotalTDS2.Text = Conversions.ToString(ITR5.ScheduleTDS2.TotalTDSonOthThanSals);
			}

			if (!Information.IsNothing(ITR5.ScheduleTDS3))
			{
				i = 0;
				if (!Information.IsNothing(ITR5.ScheduleTDS3.TDS3onOthThanSalDtls))
				{
					try
					{
						foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson ITR5T in ITR5.ScheduleTDS3.TDS3onOthThanSalDtls)
						{
							if (i >= checked(sprTDS26QB_Sheet1.RowCount - 1))
							{
								sprTDS26QB_Sheet1.RowCount += 1;
							}

							if (Operators.CompareString(ITR5T.TDSCreditName, "S", false) == 0)
							{
								sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
							}
							else if (Operators.CompareString(ITR5T.TDSCreditName, "O", false) == 0)
							{
								sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
							}
							else
							{
								sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
							}

							sprTDS26QB_Sheet1.Cells[i, 1].Text = ITR5T.PANofOtherPerson;
							sprTDS26QB_Sheet1.Cells[i, 2].Text = TPITRMod1.TrimSpaces(ITR5T.AadhaarOfOtherPerson);
							sprTDS26QB_Sheet1.Cells[i, 3].Text = ITR5T.PANOfBuyerTenant;
							sprTDS26QB_Sheet1.Cells[i, 4].Text = TPITRMod1.TrimSpaces(ITR5T.AadhaarOfBuyerTenant);
							if (!Information.IsNothing(ITR5T.DeductedYr))
							{
								if (Conversion.Val(ITR5T.DeductedYr) > 0d)
								{
									sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR5T.DeductedYr);
								}
							}
							sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(ITR5T.BroughtFwdTDSAmt);
							sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxDeductedOwnHands);
							sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxDeductedIncome);
							sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxClaimedTDS);
							sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxClaimedOwnHands);
							sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxClaimedIncome);
							sprTDS26QB_Sheet1.Cells[i, 12].Text = Conversions.ToString(ITR5T.TaxDeductCreditDtls.TaxClaimedTDS);
							sprTDS26QB_Sheet1.Cells[i, 13].Text = ITR5T.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
							sprTDS26QB_Sheet1.Cells[i, 14].Text = Conversions.ToString(ITR5T.GrossAmount);
							sprTDS26QB_Sheet1.Cells[i, 15].Value = ITR5T.HeadOfIncome;
							sprTDS26QB_Sheet1.Cells[i, 16].Text = Conversions.ToString(ITR5T.AmtCarriedFwd);
							sprTDS26QB_Sheet1.Cells[i, 17].Value = ITR5T.TDSSection;
							i = checked(i + 1);
						}
					}
					finally
					{
					}
				}

				txtTotalTDS3.Text = Conversions.ToString(ITR5.ScheduleTDS3.TotalTDS3OnOthThanSal);
			}

			sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
			if (!Information.IsNothing(ITR5.ScheduleTCS))
			{
				i = 0;
				if (!Information.IsNothing(ITR5.ScheduleTCS.TCSDetails))
				{
					try
					{
						foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleTCSJson.TCSDetailsJson ITR5T in ITR5.ScheduleTCS.TCSDetails)
						{
							if (i >= checked(sprTCS_Sheet1.RowCount - 1))
							{
								sprTCS_Sheet1.RowCount += 1;
							}

							if (Operators.CompareString(ITR5T.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false) == 0)
							{
								sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
							}
							else if (Operators.CompareString(ITR5T.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false) == 0)
							{
								sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";
							}
							sprTCS_Sheet1.Cells[i, 1].Text = ITR5T.EmployerOrDeductorOrCollectDetl.TAN;
							sprTCS_Sheet1.Cells[i, 2].Text = ITR5T.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
							if (!Information.IsNothing(ITR5T.DeductedYr))
							{
								if (Conversion.Val(ITR5T.DeductedYr) > 0d)
								{
									sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR5T.DeductedYr);
								}
							}

							sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR5T.BroughtFwdTCSAmt);
							sprTCS_Sheet1.Cells[i, 5].Value = ITR5T.TCSCurrFYDtls.TCSAmtCollOwnHands;
							sprTCS_Sheet1.Cells[i, 6].Value = ITR5T.TCSCurrFYDtls.TCSAmtCollOthrHands;
							sprTCS_Sheet1.Cells[i, 7].Value = ITR5T.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
							sprTCS_Sheet1.Cells[i, 8].Value = ITR5T.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
							sprTCS_Sheet1.Cells[i, 9].Text = ITR5T.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
							sprTCS_Sheet1.Cells[i, 10].Value = ITR5T.AmtCarriedFwd;
							i = checked(i + 1);
						}
					}
					finally
					{
					}
				}
				txtTotalTCS.Text = Conversions.ToString(ITR5.ScheduleTCS.TotalSchTCS);
			}

			sprTCS_Change(null, null);

			k = 0;
			string BusinessName, BusinessPAN;
			if (!Information.IsNothing(ITR5.SchedulePTI))
			{
				try
				{
					foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.SchedulePTIJson.SchedulePTIDtlsJson ITR5T in ITR5.SchedulePTI.SchedulePTIDtls)
						{
						if (k >= sprPTI_Sheet1.RowCount)
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						BusinessName = ITR5T.BusinessName;
						BusinessPAN = ITR5T.BusinessPAN;

							if (k >= checked(sprPTI_Sheet1.RowCount - 1))
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						if (!Information.IsNothing(ITR5T.IncFromHP))
						{
							if (Conversion.Val(ITR5T.IncFromHP.AmountOfInc) != 0d)
							{
								sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "House Property";
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.IncFromHP.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 6].Text = Conversions.ToString(ITR5T.IncFromHP.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.IncFromHP.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.IncFromHP.TDSAmount);
								k = checked((short)(k + 1));
							}
						}


						if (!Information.IsNothing(ITR5T.CapitalGainsPTI.STCG_Sec111A))
						{
							if (Conversion.Val(ITR5T.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0d)
							{
									if (k >= checked(sprPTI_Sheet1.RowCount - 1))
								{
									sprPTI_Sheet1.RowCount += 1;
								}

								sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "STCG_Sec111A";
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 6].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
								k = checked((short)(k + 1));
							}
						}

						if (!Information.IsNothing(ITR5T.CapitalGainsPTI.STCG_Others))
						{
							if (Conversion.Val(ITR5T.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0d)
							{
									if (k >= checked(sprPTI_Sheet1.RowCount - 1))
								{
									sprPTI_Sheet1.RowCount += 1;
								}

								sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "STCG_Others";
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.STCG_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 6].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.STCG_Others.TDSAmount);
								k = checked((short)(k + 1));
							}
						}

						if (!Information.IsNothing(ITR5T.CapitalGainsPTI.LTCG_Sec112A))
						{
							if (k >= checked(sprPTI_Sheet1.RowCount - 1))
							{
								sprPTI_Sheet1.RowCount += 1;
							}

							if (Conversion.Val(ITR5T.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0d)
							{
								sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "LTCG_Sec112A";
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 6].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
								k = checked((short)(k + 1));
							}
						}

						if (!Information.IsNothing(ITR5T.CapitalGainsPTI.LTCG_Others))
						{
							if (k >= checked(sprPTI_Sheet1.RowCount - 1))
							{
								sprPTI_Sheet1.RowCount += 1;
							}

							if (Conversion.Val(ITR5T.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0d)
							{
									sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "LTCG_Sec112A";
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.LTCG_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 6].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.CapitalGainsPTI.LTCG_Others.TDSAmount);
								k = checked((short)(k + 1));
							}
						}

						if (!Information.IsNothing(ITR5T.IncClmdPTI.Sec23FBB))
						{
							if (Conversion.Val(ITR5T.IncClmdPTI.Sec23FBB.AmountOfInc) != 0d)
							{
									if (k >= checked(sprPTI_Sheet1.RowCount - 1))
								{
									sprPTI_Sheet1.RowCount += 1;
								}

								sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "Sec23FBB";
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.IncClmdPTI.Sec23FBB.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.IncClmdPTI.Sec23FBB.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.IncClmdPTI.Sec23FBB.TDSAmount);
								k = checked((short)(k + 1));
							}
						}

						if (!Information.IsNothing(ITR5T.IncClmdPTI.SecBIncExmptDtl))
						{
							if (Conversion.Val(ITR5T.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
							{
									if (k >= checked(sprPTI_Sheet1.RowCount - 1))
								{
									sprPTI_Sheet1.RowCount += 1;
								}

								sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "SectionBIncomeExmptDetails";
								sprPTI_Sheet1.Cells[k, 4].Text = ITR5T.IncClmdPTI.SecBIncExmptDtl.SectionCode;
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 6].Text = Conversions.ToString(ITR5T.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
								k = checked((short)(k + 1));
							}
						}

						if (ITR5T.IncClmdPTI.SecCIncExmptDtl != null)
						{
							if (Conversion.Val(ITR5T.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
							{
									if (k >= checked(sprPTI_Sheet1.RowCount - 1))
								{
									sprPTI_Sheet1.RowCount += 1;
								}

								sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "SectionCIncomeExmptDetails";
								sprPTI_Sheet1.Cells[k, 4].Text = ITR5T.IncClmdPTI.SecCIncExmptDtl.SectionCode;
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 6].Text = Conversions.ToString(ITR5T.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
								k = checked((short)(k + 1));
							}
						}

						if (ITR5T.OS_Dividend != null)
						{
							if (Conversion.Val(ITR5T.OS_Dividend.AmountOfInc) != 0d)
							{
									if (k >= checked(sprPTI_Sheet1.RowCount - 1))
								{
									sprPTI_Sheet1.RowCount += 1;
								}

								sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "Dividend";
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.OS_Dividend.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.OS_Dividend.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.OS_Dividend.TDSAmount);
								k = checked((short)(k + 1));
							}
						}

						if (ITR5T.OS_Others != null)
						{
							if (Conversion.Val(ITR5T.OS_Others.AmountOfInc) != 0d)
							{
								if (k >= checked(sprPTI_Sheet1.RowCount - 1))
								{
									sprPTI_Sheet1.RowCount += 1;
								}

									sprPTI_Sheet1.Cells[k, 0].Value = ITR5T.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[k, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[k, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[k, 3].Text = "Others";
								sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(ITR5T.OS_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(ITR5T.OS_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(ITR5T.OS_Others.TDSAmount);
								k = checked((short)(k + 1));
							}
						}

					}
				}
				finally
				{
				}
			}

			sprPTI_Change(null, null);
		}
	}
}
