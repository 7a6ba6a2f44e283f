using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using static BriteRex.API21.ITR5U_24MainJson;

namespace ElveTra
{
	public partial class frmITR5U_24 : Form
	{
        private void ImportScheduleFA(ref ITRJson.ITR5Json ITR5)
        {
            short i = 0;

            #region "1.1 - FA Foreign Bank A/C"
            /// <summary>
            /// 1.1 - DetailsForiegnBank"
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsForiegnBank))
                {
                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DetailsForiegnBankJson objForiegnArray in ITR5.ScheduleFA.DetailsForiegnBank)
                    {
                        if (i >= sprSchITR2FAA_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        }

                        {
                            sprSchITR2FAA_Sheet1.Cells[i, 0].Text = objForiegnArray.CountryName;
                            sprSchITR2FAA_Sheet1.Cells[i, 1].Text = objForiegnArray.CountryCodeExcludingIndia;
                            sprSchITR2FAA_Sheet1.Cells[i, 2].Text = objForiegnArray.Bankname;
                            sprSchITR2FAA_Sheet1.Cells[i, 3].Text = objForiegnArray.AddressOfBank;
                            sprSchITR2FAA_Sheet1.Cells[i, 4].Text = objForiegnArray.ZipCode;
                            sprSchITR2FAA_Sheet1.Cells[i, 5].Text = objForiegnArray.ForeignAccountNumber;
                            sprSchITR2FAA_Sheet1.Cells[i, 6].Value = objForiegnArray.OwnerStatus;
                            sprSchITR2FAA_Sheet1.Cells[i, 7].Text = objForiegnArray.AccOpenDate;
                            sprSchITR2FAA_Sheet1.Cells[i, 8].Value = objForiegnArray.PeakBalanceDuringYear;
                            sprSchITR2FAA_Sheet1.Cells[i, 9].Value = objForiegnArray.ClosingBalance;
                            sprSchITR2FAA_Sheet1.Cells[i, 10].Value = objForiegnArray.IntrstAccured;
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        }
                       
                    }
                }
            }
            #endregion

            #region "1.2 - FA Assets held outside India FA2"
            /// <summary>
            /// 1.2 - Assets held outside India" data => Data FA Assets held in an account outside India not being the entity listed in 1 or FA3 or FA4
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DtlsForeignCustodialAcc))
                {
                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DtlsForeignCustodialAccJson objFr2 in ITR5.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (i >= sprSchITR2FA2_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        }

                        {
                            sprSchITR2FA2_Sheet1.Cells[i, 0].Text = objFr2.CountryName;
                            sprSchITR2FA2_Sheet1.Cells[i, 1].Text = objFr2.CountryCodeExcludingIndia;
                            sprSchITR2FA2_Sheet1.Cells[i, 2].Text = objFr2.FinancialInstName;
                            sprSchITR2FA2_Sheet1.Cells[i, 3].Text = objFr2.FinancialInstAddress;
                            sprSchITR2FA2_Sheet1.Cells[i, 4].Text = objFr2.ZipCode;
                            sprSchITR2FA2_Sheet1.Cells[i, 5].Text = objFr2.AccountNumber;
                            sprSchITR2FA2_Sheet1.Cells[i, 6].Text = objFr2.Status;
                            sprSchITR2FA2_Sheet1.Cells[i, 7].Text = objFr2.AccOpenDate;
                            sprSchITR2FA2_Sheet1.Cells[i, 8].Value = objFr2.PeakBalanceDuringPeriod;
                            sprSchITR2FA2_Sheet1.Cells[i, 9].Value = objFr2.ClosingBalance;
                            sprSchITR2FA2_Sheet1.Cells[i, 10].Value = objFr2.GrossAmtPaidCredited;
                            sprSchITR2FA2_Sheet1.Cells[i, 11].Value = objFr2.NatureOfAmount;
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        }
                       
                    }
                }
            }
            #endregion

            #region "1.3 - FA Financial Interest Income FA3"
            /// <summary>
            /// 1.3 - Financial Interest Income:-Data Foreign equity and debt interest
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DtlsForeignEquityDebtInterest))
                {
                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DtlsForeignEquityDebtInterestJson objFr3 in ITR5.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (i >= sprSchITR2FA3_Sheet1.RowCount - 1)
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        {
                            sprSchITR2FA3_Sheet1.Cells[i, 0].Text = objFr3.CountryName;
                            sprSchITR2FA3_Sheet1.Cells[i, 1].Text = objFr3.CountryCodeExcludingIndia;
                            sprSchITR2FA3_Sheet1.Cells[i, 2].Text = objFr3.NameOfEntity;
                            sprSchITR2FA3_Sheet1.Cells[i, 3].Text = objFr3.AddressOfEntity;
                            sprSchITR2FA3_Sheet1.Cells[i, 4].Text = objFr3.ZipCode;
                            sprSchITR2FA3_Sheet1.Cells[i, 5].Text = objFr3.NatureOfEntity;
                            sprSchITR2FA3_Sheet1.Cells[i, 6].Text = objFr3.InterestAcquiringDate;
                            sprSchITR2FA3_Sheet1.Cells[i, 7].Text = Conversions.ToString(objFr3.InitialValOfInvstmnt);
                            sprSchITR2FA3_Sheet1.Cells[i, 8].Value = objFr3.PeakBalanceDuringPeriod;
                            sprSchITR2FA3_Sheet1.Cells[i, 9].Value = objFr3.ClosingBalance;
                            sprSchITR2FA3_Sheet1.Cells[i, 10].Value = objFr3.TotGrossAmtPaidCredited;
                            sprSchITR2FA3_Sheet1.Cells[i, 11].Value = objFr3.TotGrossProceeds;
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        }                        
                    }
                }
            }
            #endregion

            #region "1.4 - FA Insurancet Contract FA4"
            /// <summary>
            /// 1.4 - Insurancet Contract:-Foreign Cash Value of Insurance
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DtlsForeignCashValueInsurance))
                {
                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DtlsForeignCashValueInsuranceJson objFr4 in ITR5.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (i >= sprSchITR2FA4_Sheet1.RowCount - 1)
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        {
                            sprSchITR2FA4_Sheet1.Cells[i, 0].Text = objFr4.CountryName;
                            sprSchITR2FA4_Sheet1.Cells[i, 1].Text = Conversions.ToString(objFr4.GetHashCode());
                            sprSchITR2FA4_Sheet1.Cells[i, 2].Text = objFr4.FinancialInstName;
                            sprSchITR2FA4_Sheet1.Cells[i, 3].Text = objFr4.FinancialInstAddress;
                            sprSchITR2FA4_Sheet1.Cells[i, 4].Text = objFr4.ZipCode;
                            sprSchITR2FA4_Sheet1.Cells[i, 5].Text = objFr4.ContractDate;
                            sprSchITR2FA4_Sheet1.Cells[i, 6].Text = Conversions.ToString(objFr4.CashValOrSurrenderVal);
                            sprSchITR2FA4_Sheet1.Cells[i, 7].Text = Conversions.ToString(objFr4.TotGrossAmtPaidCredited);
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        }                        
                    }
                }
            }
            #endregion

            #region "1.5 - FA Information about Financial Details"
            /// <summary>
            /// 1.5 - Financial Details" data => Data Detail of entity owned in which Interest held
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsFinancialInterest))
                {
                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DetailsFinancialInterestJson objSchFa in ITR5.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (i >= sprITR2SchFAB_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        }

                        {
                            sprITR2SchFAB_Sheet1.Cells[i, 0].Text = objSchFa.CountryName;
                            sprITR2SchFAB_Sheet1.Cells[i, 1].Text = objSchFa.CountryCodeExcludingIndia;
                            sprITR2SchFAB_Sheet1.Cells[i, 13].Text = objSchFa.ZipCode;
                            sprITR2SchFAB_Sheet1.Cells[i, 2].Text = objSchFa.NatureOfEntity;
                            sprITR2SchFAB_Sheet1.Cells[i, 3].Text = objSchFa.NameOfEntity;
                            sprITR2SchFAB_Sheet1.Cells[i, 4].Text = objSchFa.AddressOfEntity;
                            sprITR2SchFAB_Sheet1.Cells[i, 5].Value = objSchFa.NatureOfInt;
                            sprITR2SchFAB_Sheet1.Cells[i, 6].Text = objSchFa.DateHeld;
                            sprITR2SchFAB_Sheet1.Cells[i, 7].Value = objSchFa.TotalInvestment;
                            sprITR2SchFAB_Sheet1.Cells[i, 8].Value = objSchFa.IncFromInt;
                            sprITR2SchFAB_Sheet1.Cells[i, 9].Value = objSchFa.NatureOfInc;
                            sprITR2SchFAB_Sheet1.Cells[i, 10].Value = objSchFa.IncTaxAmt;
                            sprITR2SchFAB_Sheet1.Cells[i, 11].Value = objSchFa.IncTaxSch;
                            sprITR2SchFAB_Sheet1.Cells[i, 12].Text = objSchFa.IncTaxSchNo;
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        }
                    }
                }
            }
            #endregion

            #region "1.6 - FA Immovable Property FA5 End"
            /// <summary>
            /// 1.6 - Information about Immovable Property" data => Immovable property held as an asset
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsImmovableProperty))
                {
                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DetailsImmovablePropertyJson objScha in ITR5.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (i >= sprITR2SchFAC_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        }

                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 0].Text = objScha.CountryName;
                            sprITR2SchFAC_Sheet1.Cells[i, 1].Text = objScha.CountryCodeExcludingIndia;
                            sprITR2SchFAC_Sheet1.Cells[i, 11].Text = objScha.ZipCode;
                            sprITR2SchFAC_Sheet1.Cells[i, 2].Text = objScha.AddressOfProperty;
                            sprITR2SchFAC_Sheet1.Cells[i, 3].Value = objScha.Ownership;
                            if (Information.IsDate(objScha.DateOfAcq))
                            {
                                sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(objScha.DateOfAcq), "dd/MM/yyyy");
                            }

                            sprITR2SchFAC_Sheet1.Cells[i, 5].Value = objScha.TotalInvestment;
                            sprITR2SchFAC_Sheet1.Cells[i, 6].Value = objScha.IncDrvProperty;
                            sprITR2SchFAC_Sheet1.Cells[i, 7].Text = objScha.NatureOfInc;
                            sprITR2SchFAC_Sheet1.Cells[i, 8].Value = objScha.IncTaxAmt;
                            sprITR2SchFAC_Sheet1.Cells[i, 9].Value = objScha.IncTaxSch;
                            sprITR2SchFAC_Sheet1.Cells[i, 10].Text = objScha.IncTaxSchNo;
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        }
                    }
                }
            }
            #endregion

            #region "1.7 - FA Other Assets FA6 End"
            /// <summary>
            /// 1.7 - Information about Other assets held" data => Any other asset
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOthAssets))
                {

                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DetailsOthAssetsJson objDetailOthe in ITR5.ScheduleFA.DetailsOthAssets)
                    {
                        if (i >= sprITR2SchFAD_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        }

                        {
                            sprITR2SchFAD_Sheet1.Cells[i, 0].Text = objDetailOthe.CountryName;
                            sprITR2SchFAD_Sheet1.Cells[i, 1].Text = objDetailOthe.CountryCodeExcludingIndia;
                            sprITR2SchFAD_Sheet1.Cells[i, 11].Text = objDetailOthe.ZipCode;
                            sprITR2SchFAD_Sheet1.Cells[i, 2].Text = objDetailOthe.NatureOfAsset;
                            sprITR2SchFAD_Sheet1.Cells[i, 3].Value = objDetailOthe.Ownership;
                            if (Information.IsDate(objDetailOthe.DateOfAcq))
                            {
                                sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(objDetailOthe.DateOfAcq), "dd/MM/yyyy");
                            }

                            sprITR2SchFAD_Sheet1.Cells[i, 5].Value = objDetailOthe.TotalInvestment;
                            sprITR2SchFAD_Sheet1.Cells[i, 6].Value = objDetailOthe.IncDrvAsset;
                            sprITR2SchFAD_Sheet1.Cells[i, 7].Text = objDetailOthe.NatureOfInc;
                            sprITR2SchFAD_Sheet1.Cells[i, 8].Value = objDetailOthe.IncTaxAmt;
                            sprITR2SchFAD_Sheet1.Cells[i, 9].Value = objDetailOthe.IncTaxSch;
                            sprITR2SchFAD_Sheet1.Cells[i, 10].Text = objDetailOthe.IncTaxSchNo;
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        }
                    }
                }
            }
            #endregion

            #region "1.8 - FA Account held as Signing Authority FA7 End"
            /// <summary>
            /// 1.8 - Details of Account in which you have signing authority" data => Account in which you signing authority
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson objSigningArray in ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (i >= sprITR2SchFAE_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        }

                        {
                            sprITR2SchFAE_Sheet1.Cells[i, 0].Text = objSigningArray.NameOfInstitution;
                            sprITR2SchFAE_Sheet1.Cells[i, 1].Text = objSigningArray.AddressOfInstitution;
                            sprITR2SchFAE_Sheet1.Cells[i, 10].Text = objSigningArray.CountryName;
                            sprITR2SchFAE_Sheet1.Cells[i, 11].Text = objSigningArray.CountryCodeExcludingIndia;
                            sprITR2SchFAE_Sheet1.Cells[i, 12].Text = objSigningArray.ZipCode;
                            sprITR2SchFAE_Sheet1.Cells[i, 2].Text = objSigningArray.NameMentionedInAccnt;
                            sprITR2SchFAE_Sheet1.Cells[i, 3].Text = objSigningArray.InstitutionAccountNumber;
                            sprITR2SchFAE_Sheet1.Cells[i, 4].Value = objSigningArray.PeakBalanceOrInvestment;
                            if (objSigningArray.IncAccuredTaxFlag == "Y")
                            {
                                sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "Yes";
                            }
                            else
                            {
                                sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "No";
                            }

                            sprITR2SchFAE_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSigningArray.IncAccuredInAcc);
                            sprITR2SchFAE_Sheet1.Cells[i, 7].Text = Conversions.ToString(objSigningArray.IncOfferedAmt);
                            sprITR2SchFAE_Sheet1.Cells[i, 8].Value = objSigningArray.IncOfferedSch;
                            sprITR2SchFAE_Sheet1.Cells[i, 9].Text = objSigningArray.IncOfferedSchNo;
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        }
                    }
                }
            }

            #endregion

            #region "1.9 - FA Trust & Settlor FA8 End"
            /// <summary>
            /// 1.9 - Details of Trust in which you are a Trustee, Beneficiary or Settlor but not listed in Schedule AL or in FA3 above" data => Trust in which you are a Trustee, Beneficiary or Settlor but not listed in Schedule AL or in FA3 above
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson objTrusteeFa in ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (i >= sprITR2SchFAF_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        }

                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 0].Text = objTrusteeFa.CountryName;
                            sprITR2SchFAF_Sheet1.Cells[i, 1].Text = Conversions.ToString(objTrusteeFa.GetHashCode());
                            sprITR2SchFAF_Sheet1.Cells[i, 16].Text = objTrusteeFa.ZipCode;
                            sprITR2SchFAF_Sheet1.Cells[i, 2].Text = objTrusteeFa.NameOfTrust;
                            sprITR2SchFAF_Sheet1.Cells[i, 3].Text = objTrusteeFa.AddressOfTrust;
                            sprITR2SchFAF_Sheet1.Cells[i, 4].Text = objTrusteeFa.NameOfOtherTrustees;
                            sprITR2SchFAF_Sheet1.Cells[i, 5].Text = objTrusteeFa.AddressOfOtherTrustees;
                            sprITR2SchFAF_Sheet1.Cells[i, 6].Text = objTrusteeFa.NameOfSettlor;
                            sprITR2SchFAF_Sheet1.Cells[i, 7].Text = objTrusteeFa.AddressOfSettlor;
                            sprITR2SchFAF_Sheet1.Cells[i, 8].Text = objTrusteeFa.NameOfBeneficiaries;
                            sprITR2SchFAF_Sheet1.Cells[i, 9].Text = objTrusteeFa.AddressOfBeneficiaries;
                            sprITR2SchFAF_Sheet1.Cells[i, 10].Text = objTrusteeFa.DateHeld;
                            if (objTrusteeFa.IncDrvTaxFlag == "Y")
                            {
                                sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "Yes";
                            }
                            else if (objTrusteeFa.IncDrvTaxFlag == "N")
                            {
                                sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "No";
                            }

                            sprITR2SchFAF_Sheet1.Cells[i, 12].Text = Conversions.ToString(objTrusteeFa.IncDrvFromTrust);
                            sprITR2SchFAF_Sheet1.Cells[i, 13].Text = Conversions.ToString(objTrusteeFa.IncOfferedAmt);
                            sprITR2SchFAF_Sheet1.Cells[i, 14].Value = objTrusteeFa.IncOfferedSch;
                            sprITR2SchFAF_Sheet1.Cells[i, 15].Text = objTrusteeFa.IncOfferedSchNo;
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        } 
                    }  
                }
            }
            #endregion

            #region "1.10 - FA Other Source of Income FA9"
            /// <summary>
            /// 1.10 - FA Other Source of Income
            /// </summary>
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    foreach (ITRJson.ITR5Json.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson objIncome in ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (i >= sprITR2SchFAG_Sheet1.RowCount - 1)
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        {
                            sprITR2SchFAG_Sheet1.Cells[i, 0].Text = objIncome.CountryName;
                            sprITR2SchFAG_Sheet1.Cells[i, 1].Text = objIncome.CountryCodeExcludingIndia;
                            sprITR2SchFAG_Sheet1.Cells[i, 10].Text = objIncome.ZipCode;
                            sprITR2SchFAG_Sheet1.Cells[i, 2].Text = objIncome.NameOfPerson;
                            sprITR2SchFAG_Sheet1.Cells[i, 3].Text = objIncome.AddressOfPerson;
                            sprITR2SchFAG_Sheet1.Cells[i, 4].Text = Conversions.ToString(objIncome.IncDerived);
                            sprITR2SchFAG_Sheet1.Cells[i, 5].Text = objIncome.NatureOfInc;
                            if (objIncome.IncDrvTaxFlag == "Y")
                            {
                                sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "Yes";
                            }
                            else if (objIncome.IncDrvTaxFlag == "N")
                            {
                                sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "No";
                            }
                            sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(objIncome.IncOfferedAmt);
                            sprITR2SchFAG_Sheet1.Cells[i, 8].Value = objIncome.IncOfferedSch;
                            sprITR2SchFAG_Sheet1.Cells[i, 9].Text = objIncome.IncOfferedSchNo;
                            i = Conversions.ToShort(Operators.AddObject(i, 1));
                        }
                    }
                }
            }
            #endregion

        }

        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
            {
				sprSchBA_Sheet1.RowCount += 1;
            }
		}

		private void btnPrev_Click(object sender, EventArgs e)
        {
			if (TabControl1.SelectedIndex > 0)
			{
				TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
			}
		}

		private void btnNext_Click(object sender, EventArgs e)
        {
			if (TabControl1.SelectedIndex < TabControl1.TabCount - 1)
			{
				TabControl1.SelectTab(TabControl1.SelectedIndex + 1);
			}
			else
			{
				TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1));
			}
		}
	}
}
