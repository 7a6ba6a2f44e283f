using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3_26
    {
        private void ImportScheduleFA(ref ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short i;
            if (Information.IsNothing(ITR3.ScheduleFA) == false)
            {
                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DetailsForiegnBank) == false)
                {
                    foreach (ITR3_26MainJson.ITRJSon.ScheduleFAJson.DetailsForiegnBankJson FBk in ITR3.ScheduleFA.DetailsForiegnBank)
                    {
                        if (i >= sprSchITR2FAA_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FAA_Sheet1.RowCount = sprSchITR2FAA_Sheet1.RowCount + 1;
                        }
                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = FBk.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = FBk.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = FBk.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = FBk.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = FBk.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = FBk.ForeignAccountNumber;
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = FBk.OwnerStatus;
                        if (Information.IsNothing(FBk.AccOpenDate) == false && Information.IsDate(FBk.AccOpenDate) == true)
                        {
                            sprSchITR2FAA_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(FBk.AccOpenDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = Conversion.Val(FBk.PeakBalanceDuringYear);
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = Conversion.Val(FBk.ClosingBalance);
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = Conversion.Val(FBk.IntrstAccured);
                        i += 1;
                    }
                }
                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DtlsForeignCustodialAcc) == false)
                {
                    foreach (var Sch in ITR3.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (i >= sprSchITR2FA2_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA2_Sheet1.RowCount = sprSchITR2FA2_Sheet1.RowCount + 1;
                        }
                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = Sch.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = Sch.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = Sch.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = Sch.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = Sch.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = Sch.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Value = Sch.Status;
                        if (Information.IsNothing(Sch.AccOpenDate) == false && Information.IsDate(Sch.AccOpenDate) == true)
                        {
                            sprSchITR2FA2_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(Sch.AccOpenDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = Conversion.Val(Sch.PeakBalanceDuringPeriod);
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = Conversion.Val(Sch.ClosingBalance);
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = Conversion.Val(Sch.GrossAmtPaidCredited);
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = Sch.NatureOfAmount;
                        i += 1;
                    }
                }

                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DtlsForeignEquityDebtInterest) == false)
                {
                    foreach (var Sch in ITR3.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (i >= sprSchITR2FA3_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA3_Sheet1.RowCount = sprSchITR2FA3_Sheet1.RowCount + 1;
                        }
                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = Sch.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = Sch.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = Sch.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = Sch.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = Sch.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = Sch.NatureOfEntity;
                        if (Information.IsNothing(Sch.InterestAcquiringDate) == false && Information.IsDate(Sch.InterestAcquiringDate) == true)
                        {
                            sprSchITR2FA3_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(Sch.InterestAcquiringDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA3_Sheet1.Cells[i, 7].Text = Conversions.ToString(Sch.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = Conversion.Val(Sch.PeakBalanceDuringPeriod);
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = Conversion.Val(Sch.ClosingBalance);
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = Conversion.Val(Sch.TotGrossAmtPaidCredited);
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = Sch.TotGrossProceeds;
                        i += 1;
                    }
                }

                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DtlsForeignCashValueInsurance) == false)
                {
                    foreach (var Sch in ITR3.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (i >= sprSchITR2FA4_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA4_Sheet1.RowCount = sprSchITR2FA4_Sheet1.RowCount + 1;
                        }
                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = Sch.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = Sch.CountryCodeExcludingIndia;
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = Sch.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = Sch.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = Sch.ZipCode;
                        if (Information.IsNothing(Sch.ContractDate) == false && Information.IsDate(Sch.ContractDate) == true)
                        {
                            sprSchITR2FA4_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(Sch.ContractDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA4_Sheet1.Cells[i, 6].Text = Conversions.ToString(Sch.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Text = Conversions.ToString(Sch.TotGrossAmtPaidCredited);
                        i += 1;
                    }
                }


                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DetailsFinancialInterest) == false)
                {
                    foreach (var Sch in ITR3.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (i >= sprITR2SchFAB_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAB_Sheet1.RowCount = sprITR2SchFAB_Sheet1.RowCount + 1;
                        }
                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = Sch.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = Sch.CountryCodeExcludingIndia;
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = Sch.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = Sch.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = Sch.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = Sch.AddressOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = Sch.NatureOfInt;
                        if (Information.IsNothing(Sch.DateHeld) == false && Information.IsDate(Sch.DateHeld) == true)
                        {
                            sprITR2SchFAB_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(Sch.DateHeld), "dd/MM/yyyy");
                        }
                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = Conversion.Val(Sch.TotalInvestment);
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = Conversion.Val(Sch.IncFromInt);
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Text = Sch.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = Conversion.Val(Sch.IncTaxAmt);
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = Sch.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Text = Sch.IncTaxSchNo;
                        i += 1;
                    }
                }

                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DetailsImmovableProperty) == false)
                {
                    foreach (var Sch in ITR3.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (i >= sprITR2SchFAC_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAC_Sheet1.RowCount = sprITR2SchFAC_Sheet1.RowCount + 1;
                        }
                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = Sch.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = Sch.CountryCodeExcludingIndia;
                        sprITR2SchFAC_Sheet1.Cells[i, 2].Text = Sch.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = Sch.Ownership;
                        if (Information.IsNothing(Sch.DateOfAcq) == false && Information.IsDate(Sch.DateOfAcq) == true)
                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(Sch.DateOfAcq), "dd/MM/yyyy");
                        }
                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = Conversion.Val(Sch.TotalInvestment);
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = Conversion.Val(Sch.IncDrvProperty);
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Text = Sch.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = Conversion.Val(Sch.IncTaxAmt);
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = Sch.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Text = Sch.IncTaxSchNo;
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = Sch.ZipCode;
                        i += 1;
                    }
                }

                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DetailsOthAssets) == false)
                {
                    foreach (var Sch in ITR3.ScheduleFA.DetailsOthAssets)
                    {
                        if (i >= sprITR2SchFAD_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAD_Sheet1.RowCount = sprITR2SchFAD_Sheet1.RowCount + 1;
                        }
                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = Sch.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = Sch.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = Sch.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = Sch.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = Sch.Ownership;
                        if (Information.IsNothing(Sch.DateOfAcq) == false && Information.IsDate(Sch.DateOfAcq) == true)
                        {
                            sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(Sch.DateOfAcq), "dd/MM/yyyy");
                        }
                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = Conversion.Val(Sch.TotalInvestment);
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = Conversion.Val(Sch.IncDrvAsset);
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Text = Sch.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = Conversion.Val(Sch.IncTaxAmt);
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = Sch.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Text = Sch.IncTaxSchNo;
                        i += 1;
                    }
                }

                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth) == false)
                {
                    foreach (var Sch in ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (i >= sprITR2SchFAE_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAE_Sheet1.RowCount = sprITR2SchFAE_Sheet1.RowCount + 1;
                        }
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = Sch.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = Sch.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = Sch.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = Sch.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = Sch.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = Sch.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = Sch.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = Conversion.Val(Sch.PeakBalanceOrInvestment);
                        sprITR2SchFAE_Sheet1.Cells[i, 5].Value = Sch.IncAccuredTaxFlag;
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Text = Conversions.ToString(Sch.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Text = Conversions.ToString(Sch.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = Sch.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = Sch.IncOfferedSchNo;
                        i += 1;
                    }
                }

                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee) == false)
                {
                    foreach (var Sch in ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (i >= sprITR2SchFAF_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAF_Sheet1.RowCount = sprITR2SchFAF_Sheet1.RowCount + 1;
                        }
                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = Sch.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = Sch.CountryCodeExcludingIndia;
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = Sch.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = Sch.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = Sch.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = Sch.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = Sch.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = Sch.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = Sch.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = Sch.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = Sch.AddressOfBeneficiaries;
                        if (Information.IsNothing(Sch.DateHeld) == false && Information.IsDate(Sch.DateHeld) == true)
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 10].Text = Strings.Format(Conversions.ToDate(Sch.DateHeld), "dd/MM/yyyy");
                        }
                        sprITR2SchFAF_Sheet1.Cells[i, 11].Value = Sch.IncDrvTaxFlag;
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Text = Conversions.ToString(Sch.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Text = Conversions.ToString(Sch.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = Sch.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = Sch.IncOfferedSchNo;
                        i += 1;
                    }
                }

                i = 0;
                if (Information.IsNothing(ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia) == false)
                {
                    foreach (var Sch in ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (i >= sprITR2SchFAG_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAG_Sheet1.RowCount = sprITR2SchFAG_Sheet1.RowCount + 1;
                        }
                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = Sch.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = Sch.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = Sch.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = Sch.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = Sch.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Text = Conversions.ToString(Sch.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Text = Sch.NatureOfInc;
                        sprITR2SchFAG_Sheet1.Cells[i, 6].Value = Sch.IncDrvTaxFlag;
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(Sch.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = Sch.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = Sch.IncOfferedSchNo;
                        i += 1;
                    }
                }
            }
        }
    }
}
