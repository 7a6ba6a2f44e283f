using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra;

public partial class frmITR7U_24 : Form
{
	private void GenerateSchedule_TR1_FA(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
	{
		checked
		{
			if (sprITR2SchdTR_Sheet1.NonEmptyRowCount != 0)
			{
				ITR7.ScheduleTR1 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTR1Json();
				ITR7.ScheduleTR1.ScheduleTR = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson>();
				int num = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson scheduleTRJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson();
					scheduleTRJson.CountryName = sprITR2SchdTR_Sheet1.Cells[i, 0].Text;
					scheduleTRJson.CountryCode = sprITR2SchdTR_Sheet1.Cells[i, 1].Text;
					scheduleTRJson.TaxIdentificationNo = Strings.Trim(sprITR2SchdTR_Sheet1.Cells[i, 2].Text);
					scheduleTRJson.TaxPaidOutsideIndia = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 3].Value))));
					scheduleTRJson.TaxReliefOutsideIndia = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value))));
					scheduleTRJson.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[i, 5].Text;
					ITR7.ScheduleTR1.ScheduleTR.Add(scheduleTRJson);
				}
				ITR7.ScheduleTR1.TotalTaxOutsideIndia = (long)Math.Round(Conversion.Val(txtTotTaxOnFSI.Text));
				ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTAAppl.Text));
				ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text));
				if (Operators.CompareString(cboTR.Text, "Yes", TextCompare: false) == 0)
				{
					ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
					ITR7.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(txtTotalTaxRefund.Text);
					ITR7.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
				}
				else
				{
					ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
				}
			}
			if (sprSchITR2FAA_Sheet1.NonEmptyRowCount <= 0 && sprSchITR2FA4_Sheet1.NonEmptyRowCount <= 0 && sprSchITR2FA3_Sheet1.NonEmptyRowCount <= 0 && sprSchITR2FA2_Sheet1.NonEmptyRowCount <= 0 && sprITR2SchFAB_Sheet1.NonEmptyRowCount <= 0 && sprITR2SchFAC_Sheet1.NonEmptyRowCount <= 0 && sprITR2SchFAD_Sheet1.NonEmptyRowCount <= 0 && sprITR2SchFAE_Sheet1.NonEmptyRowCount <= 0 && sprITR2SchFAF_Sheet1.NonEmptyRowCount <= 0 && sprITR2SchFAG_Sheet1.NonEmptyRowCount <= 0)
			{
				return;
			}
			ITR7.ScheduleFA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFAJson();
			if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleFA.DetailsForiegnBank = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsForiegnBankJson>();
				int num = sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsForiegnBankJson detailsForiegnBankJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsForiegnBankJson();
					if (sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						detailsForiegnBankJson.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Split('-')[0];
					}
					else
					{
						detailsForiegnBankJson.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text;
					}
					detailsForiegnBankJson.CountryCode = sprSchITR2FAA_Sheet1.Cells[i, 1].Text;
					detailsForiegnBankJson.Bankname = sprSchITR2FAA_Sheet1.Cells[i, 2].Text.Trim();
					detailsForiegnBankJson.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[i, 3].Text.Trim();
					detailsForiegnBankJson.ZipCode = sprSchITR2FAA_Sheet1.Cells[i, 4].Text;
					detailsForiegnBankJson.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[i, 5].Text;
					detailsForiegnBankJson.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i, 6].Value);
					if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text))
					{
						detailsForiegnBankJson.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						detailsForiegnBankJson.AccOpenDate = "";
					}
					detailsForiegnBankJson.PeakBalanceDuringYear = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[i, 8].Value)));
					detailsForiegnBankJson.ClosingBalance = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[i, 9].Value)));
					detailsForiegnBankJson.IntrstAccured = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[i, 10].Value)));
					ITR7.ScheduleFA.DetailsForiegnBank.Add(detailsForiegnBankJson);
				}
			}
			if (sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleFA.DtlsForeignCustodialAcc = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DtlsForeignCustodialAccJson>();
				int num = sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.DtlsForeignCustodialAccJson dtlsForeignCustodialAccJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DtlsForeignCustodialAccJson();
					if (sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						dtlsForeignCustodialAccJson.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Split('-')[0];
					}
					else
					{
						dtlsForeignCustodialAccJson.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text;
					}
					dtlsForeignCustodialAccJson.CountryCode = sprSchITR2FA2_Sheet1.Cells[i, 1].Text;
					dtlsForeignCustodialAccJson.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[i, 2].Text.Trim();
					dtlsForeignCustodialAccJson.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[i, 3].Text.Trim();
					dtlsForeignCustodialAccJson.ZipCode = sprSchITR2FA2_Sheet1.Cells[i, 4].Text;
					dtlsForeignCustodialAccJson.AccountNumber = sprSchITR2FA2_Sheet1.Cells[i, 5].Text;
					dtlsForeignCustodialAccJson.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 6].Value);
					if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text))
					{
						dtlsForeignCustodialAccJson.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						dtlsForeignCustodialAccJson.AccOpenDate = "";
					}
					dtlsForeignCustodialAccJson.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[i, 8].Value)));
					dtlsForeignCustodialAccJson.ClosingBalance = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[i, 9].Value)));
					dtlsForeignCustodialAccJson.GrossAmtPaidCredited = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[i, 10].Value)));
					dtlsForeignCustodialAccJson.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 11].Value);
					ITR7.ScheduleFA.DtlsForeignCustodialAcc.Add(dtlsForeignCustodialAccJson);
				}
			}
			if (sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleFA.DtlsForeignEquityDebtInterest = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson>();
				int num = sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson dtlsForeignEquityDebtInterestJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson();
					if (sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						dtlsForeignEquityDebtInterestJson.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Split('-')[0];
					}
					else
					{
						dtlsForeignEquityDebtInterestJson.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text;
					}
					dtlsForeignEquityDebtInterestJson.CountryCode = sprSchITR2FA3_Sheet1.Cells[i, 1].Text;
					dtlsForeignEquityDebtInterestJson.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 2].Text.Trim();
					dtlsForeignEquityDebtInterestJson.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 3].Text.Trim();
					dtlsForeignEquityDebtInterestJson.ZipCode = sprSchITR2FA3_Sheet1.Cells[i, 4].Text;
					dtlsForeignEquityDebtInterestJson.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 5].Text;
					if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text))
					{
						dtlsForeignEquityDebtInterestJson.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						dtlsForeignEquityDebtInterestJson.InterestAcquiringDate = "";
					}
					dtlsForeignEquityDebtInterestJson.InitialValOfInvstmnt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 7].Value)));
					dtlsForeignEquityDebtInterestJson.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 8].Value)));
					dtlsForeignEquityDebtInterestJson.ClosingBalance = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 9].Value)));
					dtlsForeignEquityDebtInterestJson.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 10].Value)));
					dtlsForeignEquityDebtInterestJson.TotGrossProceeds = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 11].Value)));
					ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Add(dtlsForeignEquityDebtInterestJson);
				}
			}
			if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleFA.DtlsForeignCashValueInsurance = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson>();
				int num = sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson dtlsForeignCashValueInsuranceJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson();
					if (sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						dtlsForeignCashValueInsuranceJson.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Split('-')[0];
					}
					else
					{
						dtlsForeignCashValueInsuranceJson.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text;
					}
					dtlsForeignCashValueInsuranceJson.CountryCode = sprSchITR2FA4_Sheet1.Cells[i, 1].Text;
					dtlsForeignCashValueInsuranceJson.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[i, 2].Text.Trim();
					dtlsForeignCashValueInsuranceJson.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[i, 3].Text.Trim();
					dtlsForeignCashValueInsuranceJson.ZipCode = sprSchITR2FA4_Sheet1.Cells[i, 4].Text;
					if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text))
					{
						dtlsForeignCashValueInsuranceJson.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						dtlsForeignCashValueInsuranceJson.ContractDate = "";
					}
					dtlsForeignCashValueInsuranceJson.CashValOrSurrenderVal = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA4_Sheet1.Cells[i, 6].Value)));
					dtlsForeignCashValueInsuranceJson.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA4_Sheet1.Cells[i, 7].Value)));
					ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Add(dtlsForeignCashValueInsuranceJson);
				}
			}
			if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleFA.DetailsFinancialInterest = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsFinancialInterestJson>();
				int num = sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsFinancialInterestJson detailsFinancialInterestJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsFinancialInterestJson();
					if (sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						detailsFinancialInterestJson.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Split('-')[0];
					}
					else
					{
						detailsFinancialInterestJson.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text;
					}
					detailsFinancialInterestJson.CountryCode = sprITR2SchFAB_Sheet1.Cells[i, 1].Text;
					detailsFinancialInterestJson.ZipCode = sprITR2SchFAB_Sheet1.Cells[i, 13].Text;
					if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i, 2].Text, "", TextCompare: false) != 0)
					{
						detailsFinancialInterestJson.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 2].Text;
					}
					detailsFinancialInterestJson.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 3].Text;
					detailsFinancialInterestJson.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 4].Text;
					detailsFinancialInterestJson.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 5].Value);
					if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text))
					{
						detailsFinancialInterestJson.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						detailsFinancialInterestJson.DateHeld = "";
					}
					detailsFinancialInterestJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[i, 7].Value))));
					detailsFinancialInterestJson.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[i, 8].Value))));
					detailsFinancialInterestJson.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 9].Text);
					detailsFinancialInterestJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[i, 10].Value))));
					detailsFinancialInterestJson.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 11].Value);
					detailsFinancialInterestJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 12].Text);
					ITR7.ScheduleFA.DetailsFinancialInterest.Add(detailsFinancialInterestJson);
				}
			}
			if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleFA.DetailsImmovableProperty = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsImmovablePropertyJson>();
				int num = sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsImmovablePropertyJson detailsImmovablePropertyJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsImmovablePropertyJson();
					if (sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						detailsImmovablePropertyJson.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Split('-')[0];
					}
					else
					{
						detailsImmovablePropertyJson.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text;
					}
					detailsImmovablePropertyJson.CountryCode = sprITR2SchFAC_Sheet1.Cells[i, 1].Text;
					detailsImmovablePropertyJson.ZipCode = sprITR2SchFAC_Sheet1.Cells[i, 11].Text;
					if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i, 2].Text, "", TextCompare: false) != 0)
					{
						detailsImmovablePropertyJson.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[i, 2].Text;
					}
					detailsImmovablePropertyJson.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 3].Value);
					if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text))
					{
						detailsImmovablePropertyJson.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						detailsImmovablePropertyJson.DateOfAcq = "";
					}
					detailsImmovablePropertyJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[i, 5].Value))));
					detailsImmovablePropertyJson.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[i, 6].Value))));
					detailsImmovablePropertyJson.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 7].Text);
					detailsImmovablePropertyJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[i, 8].Value))));
					detailsImmovablePropertyJson.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 9].Value);
					detailsImmovablePropertyJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 10].Text);
					ITR7.ScheduleFA.DetailsImmovableProperty.Add(detailsImmovablePropertyJson);
				}
			}
			if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleFA.DetailsOthAssets = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOthAssetsJson>();
				int num = sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOthAssetsJson detailsOthAssetsJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOthAssetsJson();
					if (sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						detailsOthAssetsJson.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Split('-')[0];
					}
					else
					{
						detailsOthAssetsJson.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text;
					}
					detailsOthAssetsJson.CountryCode = sprITR2SchFAD_Sheet1.Cells[i, 1].Text;
					detailsOthAssetsJson.ZipCode = sprITR2SchFAD_Sheet1.Cells[i, 11].Text;
					detailsOthAssetsJson.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[i, 2].Text;
					string text = sprITR2SchFAD_Sheet1.Cells[i, 3].Text;
					if (!(Operators.CompareString(text, "Direct", TextCompare: false) == 0))
					{
						if (!(Operators.CompareString(text, "Beneficial owner", TextCompare: false) == 0))
						{
							if (!(Operators.CompareString(text, "Beneficiary", TextCompare: false) == 0))
							{
								detailsOthAssetsJson.Ownership = "";
							}
							else
							{
								detailsOthAssetsJson.Ownership = "BENIFICIARY";
							}
						}
						else
						{
							detailsOthAssetsJson.Ownership = "BENEFICIAL_OWNER";
						}
					}
					else
					{
						detailsOthAssetsJson.Ownership = "DIRECT";
					}
					if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text))
					{
						detailsOthAssetsJson.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						detailsOthAssetsJson.DateOfAcq = "";
					}
					detailsOthAssetsJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[i, 5].Value))));
					detailsOthAssetsJson.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[i, 6].Value))));
					detailsOthAssetsJson.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 7].Text);
					detailsOthAssetsJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[i, 8].Value))));
					detailsOthAssetsJson.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i, 9].Value);
					detailsOthAssetsJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 10].Text);
					ITR7.ScheduleFA.DetailsOthAssets.Add(detailsOthAssetsJson);
				}
			}
			if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson>();
				int num = sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson detailsOfAccntsHvngSigningAuthJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson();
					if (sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Contains("-"))
					{
						detailsOfAccntsHvngSigningAuthJson.CountryName = sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Split('-')[0];
					}
					else
					{
						detailsOfAccntsHvngSigningAuthJson.CountryName = sprITR2SchFAE_Sheet1.Cells[i, 10].Text;
					}
					detailsOfAccntsHvngSigningAuthJson.CountryCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 11].Text);
					detailsOfAccntsHvngSigningAuthJson.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 12].Text);
					detailsOfAccntsHvngSigningAuthJson.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 0].Text);
					detailsOfAccntsHvngSigningAuthJson.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 1].Text);
					detailsOfAccntsHvngSigningAuthJson.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 2].Text);
					detailsOfAccntsHvngSigningAuthJson.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 3].Text);
					detailsOfAccntsHvngSigningAuthJson.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[i, 4].Value))));
					if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i, 5].Text, "Yes", TextCompare: false) == 0)
					{
						detailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag = "Y";
					}
					else
					{
						detailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag = "N";
					}
					detailsOfAccntsHvngSigningAuthJson.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[i, 6].Value))));
					detailsOfAccntsHvngSigningAuthJson.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[i, 7].Value))));
					detailsOfAccntsHvngSigningAuthJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i, 8].Value);
					detailsOfAccntsHvngSigningAuthJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 9].Text);
					ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(detailsOfAccntsHvngSigningAuthJson);
				}
			}
			if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson>();
				int num = sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= num; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson detailsOfTrustOutIndiaTrusteeJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson();
					if (sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						detailsOfTrustOutIndiaTrusteeJson.CountryName = sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Split('-')[0];
					}
					else
					{
						detailsOfTrustOutIndiaTrusteeJson.CountryName = sprITR2SchFAF_Sheet1.Cells[i, 0].Text;
					}
					detailsOfTrustOutIndiaTrusteeJson.CountryCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 1].Text);
					detailsOfTrustOutIndiaTrusteeJson.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 16].Text);
					detailsOfTrustOutIndiaTrusteeJson.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 2].Text);
					detailsOfTrustOutIndiaTrusteeJson.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 3].Text);
					detailsOfTrustOutIndiaTrusteeJson.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 4].Text);
					detailsOfTrustOutIndiaTrusteeJson.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 5].Text);
					detailsOfTrustOutIndiaTrusteeJson.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 6].Text);
					detailsOfTrustOutIndiaTrusteeJson.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 7].Text);
					detailsOfTrustOutIndiaTrusteeJson.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 8].Text);
					detailsOfTrustOutIndiaTrusteeJson.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 9].Text);
					if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text))
					{
						detailsOfTrustOutIndiaTrusteeJson.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						detailsOfTrustOutIndiaTrusteeJson.DateHeld = "";
					}
					if (Operators.CompareString(Strings.UCase(sprITR2SchFAF_Sheet1.Cells[i, 11].Text), "YES", TextCompare: false) == 0)
					{
						detailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag = "Y";
					}
					else
					{
						detailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag = "N";
					}
					detailsOfTrustOutIndiaTrusteeJson.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAF_Sheet1.Cells[i, 12].Value))));
					detailsOfTrustOutIndiaTrusteeJson.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAF_Sheet1.Cells[i, 13].Value))));
					detailsOfTrustOutIndiaTrusteeJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i, 14].Value);
					detailsOfTrustOutIndiaTrusteeJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 15].Text);
					ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(detailsOfTrustOutIndiaTrusteeJson);
				}
			}
			if (sprITR2SchFAG_Sheet1.NonEmptyRowCount <= 0)
			{
				return;
			}
			ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson>();
			int num2 = sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num2; i++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson detailsOfOthSourcesIncOutsideIndiaJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson();
				if (sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Contains("-"))
				{
					detailsOfOthSourcesIncOutsideIndiaJson.CountryName = sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Split('-')[0];
				}
				else
				{
					detailsOfOthSourcesIncOutsideIndiaJson.CountryName = sprITR2SchFAG_Sheet1.Cells[i, 0].Text;
				}
				detailsOfOthSourcesIncOutsideIndiaJson.CountryCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 1].Text);
				detailsOfOthSourcesIncOutsideIndiaJson.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 10].Text);
				detailsOfOthSourcesIncOutsideIndiaJson.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 2].Text);
				detailsOfOthSourcesIncOutsideIndiaJson.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 3].Text);
				detailsOfOthSourcesIncOutsideIndiaJson.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAG_Sheet1.Cells[i, 4].Value))));
				detailsOfOthSourcesIncOutsideIndiaJson.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 5].Text);
				if (Operators.CompareString(Strings.UCase(sprITR2SchFAG_Sheet1.Cells[i, 6].Text), "YES", TextCompare: false) == 0)
				{
					detailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag = "Y";
				}
				else
				{
					detailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag = "N";
				}
				detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedAmt = Conversions.ToLong(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 7].Text));
				detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i, 8].Value);
				detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 9].Text);
				ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(detailsOfOthSourcesIncOutsideIndiaJson);
			}
		}
	}
}
