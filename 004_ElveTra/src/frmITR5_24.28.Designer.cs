using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
namespace ElveTra
{
	public partial class frmITR5_24 : System.Windows.Forms.Form
	{
		private void ImportScheduleFA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
		{
			short emp;
			if (!Information.IsNothing(ITR5.ScheduleFA))
			{
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DetailsForiegnBank))
				{
					foreach (var v in ITR5.ScheduleFA.DetailsForiegnBank)
					{
						if (emp >= checked(sprSchITR2FAA_Sheet1.RowCount - 1))
						{
							sprSchITR2FAA_Sheet1.RowCount = checked(sprSchITR2FAA_Sheet1.RowCount + 1);
						}
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 0].Text = v.CountryName;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 1].Text = v.CountryCodeExcludingIndia;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 2].Text = v.Bankname;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 3].Text = v.AddressOfBank;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 4].Text = v.ZipCode;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 5].Text = v.ForeignAccountNumber;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 6].Value = v.OwnerStatus;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 7].Text = v.AccOpenDate;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 8].Value = v.PeakBalanceDuringYear;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 9].Value = v.ClosingBalance;
						sprSchITR2FAA_Sheet1.Cells[(int)emp, 10].Value = v.IntrstAccured;
						emp = checked((short)(emp + 1));
					}
				}
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DtlsForeignCustodialAcc))
				{
					foreach (var v2 in ITR5.ScheduleFA.DtlsForeignCustodialAcc)
					{
						if (emp >= checked(sprSchITR2FA2_Sheet1.RowCount - 1))
						{
							sprSchITR2FA2_Sheet1.RowCount = checked(sprSchITR2FA2_Sheet1.RowCount + 1);
						}
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 0].Text = v2.CountryName;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 1].Text = v2.CountryCodeExcludingIndia;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 2].Text = v2.FinancialInstName;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 3].Text = v2.FinancialInstAddress;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 4].Text = v2.ZipCode;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 5].Text = v2.AccountNumber;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 6].Text = v2.Status;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 7].Text = v2.AccOpenDate;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 8].Value = v2.PeakBalanceDuringPeriod;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 9].Value = v2.ClosingBalance;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 10].Value = v2.GrossAmtPaidCredited;
						sprSchITR2FA2_Sheet1.Cells[(int)emp, 11].Value = v2.NatureOfAmount;
						emp = checked((short)(emp + 1));
					}
				}
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DtlsForeignEquityDebtInterest))
				{
					foreach (var v3 in ITR5.ScheduleFA.DtlsForeignEquityDebtInterest)
					{
						if (emp >= checked(sprSchITR2FA3_Sheet1.RowCount - 1))
						{
							sprSchITR2FA3_Sheet1.RowCount = checked(sprSchITR2FA3_Sheet1.RowCount + 1);
						}
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 0].Text = v3.CountryName;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 1].Text = v3.CountryCodeExcludingIndia;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 2].Text = v3.NameOfEntity;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 3].Text = v3.AddressOfEntity;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 4].Text = v3.ZipCode;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 5].Text = v3.NatureOfEntity;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 6].Text = v3.InterestAcquiringDate;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 7].Text = Conversions.ToString(v3.InitialValOfInvstmnt);
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 8].Value = v3.PeakBalanceDuringPeriod;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 9].Value = v3.ClosingBalance;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 10].Value = v3.TotGrossAmtPaidCredited;
						sprSchITR2FA3_Sheet1.Cells[(int)emp, 11].Value = v3.TotGrossProceeds;
						emp = checked((short)(emp + 1));
					}
				}
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DtlsForeignCashValueInsurance))
				{
					foreach (var v4 in ITR5.ScheduleFA.DtlsForeignCashValueInsurance)
					{
						if (emp >= checked(sprSchITR2FA4_Sheet1.RowCount - 1))
						{
							sprSchITR2FA4_Sheet1.RowCount = checked(sprSchITR2FA4_Sheet1.RowCount + 1);
						}
						sprSchITR2FA4_Sheet1.Cells[(int)emp, 0].Text = v4.CountryName;
						sprSchITR2FA4_Sheet1.Cells[(int)emp, 1].Text = Conversions.ToString(v4.GetHashCode());
						sprSchITR2FA4_Sheet1.Cells[(int)emp, 2].Text = v4.FinancialInstName;
						sprSchITR2FA4_Sheet1.Cells[(int)emp, 3].Text = v4.FinancialInstAddress;
						sprSchITR2FA4_Sheet1.Cells[(int)emp, 4].Text = v4.ZipCode;
						sprSchITR2FA4_Sheet1.Cells[(int)emp, 5].Text = v4.ContractDate;
						sprSchITR2FA4_Sheet1.Cells[(int)emp, 6].Text = Conversions.ToString(v4.CashValOrSurrenderVal);
						sprSchITR2FA4_Sheet1.Cells[(int)emp, 7].Text = Conversions.ToString(v4.TotGrossAmtPaidCredited);
						emp = checked((short)(emp + 1));
					}
				}
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DetailsFinancialInterest))
				{
					foreach (var current in ITR5.ScheduleFA.DetailsFinancialInterest)
					{
						if (emp >= checked(sprITR2SchFAB_Sheet1.RowCount - 1))
						{
							sprITR2SchFAB_Sheet1.RowCount = checked(sprITR2SchFAB_Sheet1.RowCount + 1);
						}
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 0].Text = current.CountryName;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 1].Text = current.CountryCodeExcludingIndia;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 13].Text = current.ZipCode;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 2].Text = current.NatureOfEntity;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 3].Text = current.NameOfEntity;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 4].Text = current.AddressOfEntity;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 5].Value = current.NatureOfInt;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 6].Text = current.DateHeld;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 7].Value = current.TotalInvestment;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 8].Value = current.IncFromInt;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 9].Value = current.NatureOfInc;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 10].Value = current.IncTaxAmt;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 11].Value = current.IncTaxSch;
						sprITR2SchFAB_Sheet1.Cells[(int)emp, 12].Text = current.IncTaxSchNo;
						emp = checked((short)(emp + 1));
					}
				}
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DetailsImmovableProperty))
				{
					foreach (var current2 in ITR5.ScheduleFA.DetailsImmovableProperty)
					{
						if (emp >= checked(sprITR2SchFAC_Sheet1.RowCount - 1))
						{
							sprITR2SchFAC_Sheet1.RowCount = checked(sprITR2SchFAC_Sheet1.RowCount + 1);
						}
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 0].Text = current2.CountryName;
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 1].Text = current2.CountryCodeExcludingIndia;
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 11].Text = current2.ZipCode;
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 2].Text = current2.AddressOfProperty;
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 3].Value = current2.Ownership;
						if (Information.IsDate(current2.DateOfAcq))
						{
							sprITR2SchFAC_Sheet1.Cells[(int)emp, 4].Text = Strings.Format(Conversions.ToDate(current2.DateOfAcq), "dd/MM/yyyy");
						}
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 5].Value = current2.TotalInvestment;
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 6].Value = current2.IncDrvProperty;
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 7].Text = current2.NatureOfInc;
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 8].Value = current2.IncTaxAmt;
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 9].Value = current2.IncTaxSch;
						sprITR2SchFAC_Sheet1.Cells[(int)emp, 10].Text = current2.IncTaxSchNo;
						emp = checked((short)(emp + 1));
					}
				}
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOthAssets))
				{
					foreach (var current3 in ITR5.ScheduleFA.DetailsOthAssets)
					{
						if (emp >= checked(sprITR2SchFAD_Sheet1.RowCount - 1))
						{
							sprITR2SchFAD_Sheet1.RowCount = checked(sprITR2SchFAD_Sheet1.RowCount + 1);
						}
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 0].Text = current3.CountryName;
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 1].Text = current3.CountryCodeExcludingIndia;
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 11].Text = current3.ZipCode;
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 2].Text = current3.NatureOfAsset;
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 3].Value = current3.Ownership;
						if (Information.IsDate(current3.DateOfAcq))
						{
							sprITR2SchFAD_Sheet1.Cells[(int)emp, 4].Text = Strings.Format(Conversions.ToDate(current3.DateOfAcq), "dd/MM/yyyy");
						}
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 5].Value = current3.TotalInvestment;
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 6].Value = current3.IncDrvAsset;
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 7].Text = current3.NatureOfInc;
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 8].Value = current3.IncTaxAmt;
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 9].Value = current3.IncTaxSch;
						sprITR2SchFAD_Sheet1.Cells[(int)emp, 10].Text = current3.IncTaxSchNo;
						emp = checked((short)(emp + 1));
					}
				}
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
				{
					foreach (var current4 in ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
					{
						if (emp >= checked(sprITR2SchFAE_Sheet1.RowCount - 1))
						{
							sprITR2SchFAE_Sheet1.RowCount = checked(sprITR2SchFAE_Sheet1.RowCount + 1);
						}
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 0].Text = current4.NameOfInstitution;
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 1].Text = current4.AddressOfInstitution;
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 10].Text = current4.CountryName;
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 11].Text = current4.CountryCodeExcludingIndia;
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 12].Text = current4.ZipCode;
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 2].Text = current4.NameMentionedInAccnt;
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 3].Text = current4.InstitutionAccountNumber;
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 4].Value = current4.PeakBalanceOrInvestment;
						if (Operators.CompareString(current4.IncAccuredTaxFlag, "Y", false) == 0)
						{
							sprITR2SchFAE_Sheet1.Cells[(int)emp, 5].Text = "Yes";
						}
						else
						{
							sprITR2SchFAE_Sheet1.Cells[(int)emp, 5].Text = "No";
						}
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 6].Text = Conversions.ToString(current4.IncAccuredInAcc);
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 7].Text = Conversions.ToString(current4.IncOfferedAmt);
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 8].Value = current4.IncOfferedSch;
						sprITR2SchFAE_Sheet1.Cells[(int)emp, 9].Text = current4.IncOfferedSchNo;
						emp = checked((short)(emp + 1));
					}
				}
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
				{
					foreach (var current5 in ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
					{
						if (emp >= checked(sprITR2SchFAF_Sheet1.RowCount - 1))
						{
							sprITR2SchFAF_Sheet1.RowCount = checked(sprITR2SchFAF_Sheet1.RowCount + 1);
						}
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 0].Text = current5.CountryName;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 1].Text = Conversions.ToString(current5.GetHashCode());
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 16].Text = current5.ZipCode;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 2].Text = current5.NameOfTrust;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 3].Text = current5.AddressOfTrust;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 4].Text = current5.NameOfOtherTrustees;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 5].Text = current5.AddressOfOtherTrustees;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 6].Text = current5.NameOfSettlor;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 7].Text = current5.AddressOfSettlor;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 8].Text = current5.NameOfBeneficiaries;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 9].Text = current5.AddressOfBeneficiaries;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 10].Text = current5.DateHeld;
						if (Operators.CompareString(current5.IncDrvTaxFlag, "Y", false) == 0)
						{
							sprITR2SchFAF_Sheet1.Cells[(int)emp, 11].Text = "Yes";
						}
						else if (Operators.CompareString(current5.IncDrvTaxFlag, "N", false) == 0)
						{
							sprITR2SchFAF_Sheet1.Cells[(int)emp, 11].Text = "No";
						}
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 12].Text = Conversions.ToString(current5.IncDrvFromTrust);
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 13].Text = Conversions.ToString(current5.IncOfferedAmt);
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 14].Value = current5.IncOfferedSch;
						sprITR2SchFAF_Sheet1.Cells[(int)emp, 15].Text = current5.IncOfferedSchNo;
						emp = checked((short)(emp + 1));
					}
				}
				emp = 0;
				if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
				{
					foreach (var current6 in ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
					{
						if (emp >= checked(sprITR2SchFAG_Sheet1.RowCount - 1))
						{
							sprITR2SchFAG_Sheet1.RowCount = checked(sprITR2SchFAG_Sheet1.RowCount + 1);
						}
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 0].Text = current6.CountryName;
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 1].Text = current6.CountryCodeExcludingIndia;
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 10].Text = current6.ZipCode;
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 2].Text = current6.NameOfPerson;
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 3].Text = current6.AddressOfPerson;
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 4].Text = Conversions.ToString(current6.IncDerived);
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 5].Text = current6.NatureOfInc;
						if (Operators.CompareString(current6.IncDrvTaxFlag, "Y", false) == 0)
						{
							sprITR2SchFAG_Sheet1.Cells[(int)emp, 6].Text = "Yes";
						}
						else if (Operators.CompareString(current6.IncDrvTaxFlag, "N", false) == 0)
						{
							sprITR2SchFAG_Sheet1.Cells[(int)emp, 6].Text = "No";
						}
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 7].Text = Conversions.ToString(current6.IncOfferedAmt);
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 8].Value = current6.IncOfferedSch;
						sprITR2SchFAG_Sheet1.Cells[(int)emp, 9].Text = current6.IncOfferedSchNo;
						emp = checked((short)(emp + 1));
					}
				}
			}
		}
		private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSchBA_Sheet1.RowCount = checked(sprSchBA_Sheet1.RowCount + 1);
			}
		}
		private void btnPrev_Click(object sender, EventArgs e)
		{
			if (TabControl1.SelectedIndex > 0)
			{
				TabControl1.SelectTab(checked(TabControl1.SelectedIndex - 1));
			}
		}
		private void btnNext_Click(object sender, EventArgs e)
		{
			if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
			{
				TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
				return;
			}
			TabControl1.SelectTab(checked(TabControl1.SelectedIndex - (TabControl1.TabCount - 1)));
		}
	}
}
