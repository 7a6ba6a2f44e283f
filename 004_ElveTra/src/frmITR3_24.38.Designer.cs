using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System;
using System.Windows.Forms;
using System.Net.Mail;
using FarPoint.Win.Spread;
using BriteRex.API21;
using System.Data.OleDb; 
using Newtonsoft.Json;
using System.Net.NetworkInformation;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleFA(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short Pos;
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA))
            {
                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsForiegnBank))
                {
                    foreach (var ScheduleFADetlsForeignBank in ITR3.ScheduleFA.DetailsForiegnBank)
                    {
                        if (Pos >= sprSchITR2FAA_Sheet1.RowCount - 1)
                        {
                            var withBlock = sprSchITR2FAA_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 1;
                        }

                        sprSchITR2FAA_Sheet1.Cells[Pos, 0].Text = ScheduleFADetlsForeignBank.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[Pos, 1].Text = ScheduleFADetlsForeignBank.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[Pos, 2].Text = ScheduleFADetlsForeignBank.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[Pos, 3].Text = ScheduleFADetlsForeignBank.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[Pos, 4].Text = ScheduleFADetlsForeignBank.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[Pos, 5].Text = ScheduleFADetlsForeignBank.ForeignAccountNumber;
                        sprSchITR2FAA_Sheet1.Cells[Pos, 6].Value = ScheduleFADetlsForeignBank.OwnerStatus;
                        if (!Microsoft.VisualBasic.Information.IsNothing(ScheduleFADetlsForeignBank.AccOpenDate) && Microsoft.VisualBasic.Information.IsDate(ScheduleFADetlsForeignBank.AccOpenDate))
                            sprSchITR2FAA_Sheet1.Cells[Pos, 7].Text = Strings.Format(Conversions.ToDate(ScheduleFADetlsForeignBank.AccOpenDate), "dd/MM/yyyy");
                        sprSchITR2FAA_Sheet1.Cells[Pos, 8].Value = Conversion.Val(ScheduleFADetlsForeignBank.PeakBalanceDuringYear);
                        sprSchITR2FAA_Sheet1.Cells[Pos, 9].Value = Conversion.Val(ScheduleFADetlsForeignBank.ClosingBalance);
                        sprSchITR2FAA_Sheet1.Cells[Pos, 10].Value = Conversion.Val(ScheduleFADetlsForeignBank.IntrstAccured);
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }

                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DtlsForeignCustodialAcc))
                {
                    foreach (var ScheduleFADtlsForeignCustodialAcc in ITR3.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (Pos >= sprSchITR2FA2_Sheet1.RowCount - 1)
                        {
                            var withBlock1 = sprSchITR2FA2_Sheet1;
                            withBlock1.RowCount = withBlock1.RowCount + 1;
                        }

                        sprSchITR2FA2_Sheet1.Cells[Pos, 0].Text = ScheduleFADtlsForeignCustodialAcc.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[Pos, 1].Text = ScheduleFADtlsForeignCustodialAcc.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[Pos, 2].Text = ScheduleFADtlsForeignCustodialAcc.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[Pos, 3].Text = ScheduleFADtlsForeignCustodialAcc.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[Pos, 4].Text = ScheduleFADtlsForeignCustodialAcc.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[Pos, 5].Text = ScheduleFADtlsForeignCustodialAcc.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[Pos, 6].Value = ScheduleFADtlsForeignCustodialAcc.Status;
                        if (!Microsoft.VisualBasic.Information.IsNothing(ScheduleFADtlsForeignCustodialAcc.AccOpenDate) && Microsoft.VisualBasic.Information.IsDate(ScheduleFADtlsForeignCustodialAcc.AccOpenDate))
                            sprSchITR2FA2_Sheet1.Cells[Pos, 7].Text = Strings.Format(Conversions.ToDate(ScheduleFADtlsForeignCustodialAcc.AccOpenDate), "dd/MM/yyyy");
                        sprSchITR2FA2_Sheet1.Cells[Pos, 8].Value = Conversion.Val(ScheduleFADtlsForeignCustodialAcc.PeakBalanceDuringPeriod);
                        sprSchITR2FA2_Sheet1.Cells[Pos, 9].Value = Conversion.Val(ScheduleFADtlsForeignCustodialAcc.ClosingBalance);
                        sprSchITR2FA2_Sheet1.Cells[Pos, 10].Value = Conversion.Val(ScheduleFADtlsForeignCustodialAcc.GrossAmtPaidCredited);
                        sprSchITR2FA2_Sheet1.Cells[Pos, 11].Value = ScheduleFADtlsForeignCustodialAcc.NatureOfAmount;
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }

                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DtlsForeignEquityDebtInterest))
                {
                    foreach (var ScheduleFADtlsForeignEquityDebtInterest in ITR3.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (Pos >= sprSchITR2FA3_Sheet1.RowCount - 1)
                        {
                            var withBlock2 = sprSchITR2FA3_Sheet1;
                            withBlock2.RowCount = withBlock2.RowCount + 1;
                        }

                        sprSchITR2FA3_Sheet1.Cells[Pos, 0].Text = ScheduleFADtlsForeignEquityDebtInterest.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[Pos, 1].Text = ScheduleFADtlsForeignEquityDebtInterest.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[Pos, 2].Text = ScheduleFADtlsForeignEquityDebtInterest.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[Pos, 3].Text = ScheduleFADtlsForeignEquityDebtInterest.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[Pos, 4].Text = ScheduleFADtlsForeignEquityDebtInterest.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[Pos, 5].Text = ScheduleFADtlsForeignEquityDebtInterest.NatureOfEntity;
                        if (!Microsoft.VisualBasic.Information.IsNothing(ScheduleFADtlsForeignEquityDebtInterest.InterestAcquiringDate) && Microsoft.VisualBasic.Information.IsDate(ScheduleFADtlsForeignEquityDebtInterest.InterestAcquiringDate))
                            sprSchITR2FA3_Sheet1.Cells[Pos, 6].Text = Strings.Format(Conversions.ToDate(ScheduleFADtlsForeignEquityDebtInterest.InterestAcquiringDate), "dd/MM/yyyy");
                        sprSchITR2FA3_Sheet1.Cells[Pos, 7].Text = Conversions.ToString(ScheduleFADtlsForeignEquityDebtInterest.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[Pos, 8].Value = Conversion.Val(ScheduleFADtlsForeignEquityDebtInterest.PeakBalanceDuringPeriod);
                        sprSchITR2FA3_Sheet1.Cells[Pos, 9].Value = Conversion.Val(ScheduleFADtlsForeignEquityDebtInterest.ClosingBalance);
                        sprSchITR2FA3_Sheet1.Cells[Pos, 10].Value = Conversion.Val(ScheduleFADtlsForeignEquityDebtInterest.TotGrossAmtPaidCredited);
                        sprSchITR2FA3_Sheet1.Cells[Pos, 11].Value = ScheduleFADtlsForeignEquityDebtInterest.TotGrossProceeds;
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }

                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DtlsForeignCashValueInsurance))
                {
                    foreach (var ScheduleFADtlsForeignCashValueInsurance in ITR3.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (Pos >= sprSchITR2FA4_Sheet1.RowCount - 1)
                        {
                            var withBlock3 = sprSchITR2FA4_Sheet1;
                            withBlock3.RowCount = withBlock3.RowCount + 1;
                        }

                        sprSchITR2FA4_Sheet1.Cells[Pos, 0].Text = ScheduleFADtlsForeignCashValueInsurance.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[Pos, 1].Text = ScheduleFADtlsForeignCashValueInsurance.CountryCodeExcludingIndia;
                        sprSchITR2FA4_Sheet1.Cells[Pos, 2].Text = ScheduleFADtlsForeignCashValueInsurance.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[Pos, 3].Text = ScheduleFADtlsForeignCashValueInsurance.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[Pos, 4].Text = ScheduleFADtlsForeignCashValueInsurance.ZipCode;
                        if (!Microsoft.VisualBasic.Information.IsNothing(ScheduleFADtlsForeignCashValueInsurance.ContractDate) && Microsoft.VisualBasic.Information.IsDate(ScheduleFADtlsForeignCashValueInsurance.ContractDate))
                            sprSchITR2FA4_Sheet1.Cells[Pos, 5].Text = Strings.Format(Conversions.ToDate(ScheduleFADtlsForeignCashValueInsurance.ContractDate), "dd/MM/yyyy");
                        sprSchITR2FA4_Sheet1.Cells[Pos, 6].Text = Conversions.ToString(ScheduleFADtlsForeignCashValueInsurance.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[Pos, 7].Text = Conversions.ToString(ScheduleFADtlsForeignCashValueInsurance.TotGrossAmtPaidCredited);
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }

                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsFinancialInterest))
                {
                    foreach (var DetailsFinancialInterest in ITR3.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (Pos >= sprITR2SchFAB_Sheet1.RowCount - 1)
                        {
                            var withBlock4 = sprITR2SchFAB_Sheet1;
                            withBlock4.RowCount = withBlock4.RowCount + 1;
                        }

                        sprITR2SchFAB_Sheet1.Cells[Pos, 0].Text = DetailsFinancialInterest.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[Pos, 1].Text = DetailsFinancialInterest.CountryCodeExcludingIndia;
                        sprITR2SchFAB_Sheet1.Cells[Pos, 13].Text = DetailsFinancialInterest.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[Pos, 2].Text = DetailsFinancialInterest.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[Pos, 3].Text = DetailsFinancialInterest.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[Pos, 4].Text = DetailsFinancialInterest.AddressOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[Pos, 5].Value = DetailsFinancialInterest.NatureOfInt;
                        if (!Microsoft.VisualBasic.Information.IsNothing(DetailsFinancialInterest.DateHeld) && Microsoft.VisualBasic.Information.IsDate(DetailsFinancialInterest.DateHeld))
                            sprITR2SchFAB_Sheet1.Cells[Pos, 6].Text = Strings.Format(Conversions.ToDate(DetailsFinancialInterest.DateHeld), "dd/MM/yyyy");
                        sprITR2SchFAB_Sheet1.Cells[Pos, 7].Value = Conversion.Val(DetailsFinancialInterest.TotalInvestment);
                        sprITR2SchFAB_Sheet1.Cells[Pos, 8].Value = Conversion.Val(DetailsFinancialInterest.IncFromInt);
                        sprITR2SchFAB_Sheet1.Cells[Pos, 9].Text = DetailsFinancialInterest.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[Pos, 10].Value = Conversion.Val(DetailsFinancialInterest.IncTaxAmt);
                        sprITR2SchFAB_Sheet1.Cells[Pos, 11].Value = DetailsFinancialInterest.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[Pos, 12].Text = DetailsFinancialInterest.IncTaxSchNo;
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }

                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsImmovableProperty))
                {
                    foreach (var ScheduleFADetailsImmovableProperty in ITR3.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (Pos >= sprITR2SchFAC_Sheet1.RowCount - 1)
                        {
                            var withBlock5 = sprITR2SchFAC_Sheet1;
                            withBlock5.RowCount = withBlock5.RowCount + 1;
                        }

                        sprITR2SchFAC_Sheet1.Cells[Pos, 0].Text = ScheduleFADetailsImmovableProperty.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[Pos, 1].Text = ScheduleFADetailsImmovableProperty.CountryCodeExcludingIndia;
                        sprITR2SchFAC_Sheet1.Cells[Pos, 2].Text = ScheduleFADetailsImmovableProperty.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[Pos, 3].Value = ScheduleFADetailsImmovableProperty.Ownership;
                        if (!Microsoft.VisualBasic.Information.IsNothing(ScheduleFADetailsImmovableProperty.DateOfAcq) && Microsoft.VisualBasic.Information.IsDate(ScheduleFADetailsImmovableProperty.DateOfAcq))
                            sprITR2SchFAC_Sheet1.Cells[Pos, 4].Text = Strings.Format(Conversions.ToDate(ScheduleFADetailsImmovableProperty.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[Pos, 5].Value = Conversion.Val(ScheduleFADetailsImmovableProperty.TotalInvestment);
                        sprITR2SchFAC_Sheet1.Cells[Pos, 6].Value = Conversion.Val(ScheduleFADetailsImmovableProperty.IncDrvProperty);
                        sprITR2SchFAC_Sheet1.Cells[Pos, 7].Text = ScheduleFADetailsImmovableProperty.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[Pos, 8].Value = Conversion.Val(ScheduleFADetailsImmovableProperty.IncTaxAmt);
                        sprITR2SchFAC_Sheet1.Cells[Pos, 9].Value = ScheduleFADetailsImmovableProperty.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[Pos, 10].Text = ScheduleFADetailsImmovableProperty.IncTaxSchNo;
                        sprITR2SchFAC_Sheet1.Cells[Pos, 11].Text = ScheduleFADetailsImmovableProperty.ZipCode;
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }

                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsOthAssets))
                {
                    foreach (var ScheduleFADetailsOthAssets in ITR3.ScheduleFA.DetailsOthAssets)
                    {
                        if (Pos >= sprITR2SchFAD_Sheet1.RowCount - 1)
                        {
                            var withBlock6 = sprITR2SchFAD_Sheet1;
                            withBlock6.RowCount = withBlock6.RowCount + 1;
                        }

                        sprITR2SchFAD_Sheet1.Cells[Pos, 0].Text = ScheduleFADetailsOthAssets.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[Pos, 1].Text = ScheduleFADetailsOthAssets.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[Pos, 11].Text = ScheduleFADetailsOthAssets.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[Pos, 2].Text = ScheduleFADetailsOthAssets.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[Pos, 3].Value = ScheduleFADetailsOthAssets.Ownership;
                        if (!Microsoft.VisualBasic.Information.IsNothing(ScheduleFADetailsOthAssets.DateOfAcq) && Microsoft.VisualBasic.Information.IsDate(ScheduleFADetailsOthAssets.DateOfAcq))
                            sprITR2SchFAD_Sheet1.Cells[Pos, 4].Text = Strings.Format(Conversions.ToDate(ScheduleFADetailsOthAssets.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[Pos, 5].Value = Conversion.Val(ScheduleFADetailsOthAssets.TotalInvestment);
                        sprITR2SchFAD_Sheet1.Cells[Pos, 6].Value = Conversion.Val(ScheduleFADetailsOthAssets.IncDrvAsset);
                        sprITR2SchFAD_Sheet1.Cells[Pos, 7].Text = ScheduleFADetailsOthAssets.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[Pos, 8].Value = Conversion.Val(ScheduleFADetailsOthAssets.IncTaxAmt);
                        sprITR2SchFAD_Sheet1.Cells[Pos, 9].Value = ScheduleFADetailsOthAssets.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[Pos, 10].Text = ScheduleFADetailsOthAssets.IncTaxSchNo;
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }

                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    foreach (var DetailsOfAccntsHvngSigningAuth in ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (Pos >= sprITR2SchFAE_Sheet1.RowCount - 1)
                        {
                            var withBlock7 = sprITR2SchFAE_Sheet1;
                            withBlock7.RowCount = withBlock7.RowCount + 1;
                        }

                        sprITR2SchFAE_Sheet1.Cells[Pos, 0].Text = DetailsOfAccntsHvngSigningAuth.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[Pos, 1].Text = DetailsOfAccntsHvngSigningAuth.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[Pos, 10].Text = DetailsOfAccntsHvngSigningAuth.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[Pos, 11].Text = DetailsOfAccntsHvngSigningAuth.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[Pos, 12].Text = DetailsOfAccntsHvngSigningAuth.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[Pos, 2].Text = DetailsOfAccntsHvngSigningAuth.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[Pos, 3].Text = DetailsOfAccntsHvngSigningAuth.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[Pos, 4].Value = Conversion.Val(DetailsOfAccntsHvngSigningAuth.PeakBalanceOrInvestment);
                        sprITR2SchFAE_Sheet1.Cells[Pos, 5].Value = DetailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag;
                        sprITR2SchFAE_Sheet1.Cells[Pos, 6].Text = Conversions.ToString(DetailsOfAccntsHvngSigningAuth.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[Pos, 7].Text = Conversions.ToString(DetailsOfAccntsHvngSigningAuth.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[Pos, 8].Value = DetailsOfAccntsHvngSigningAuth.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[Pos, 9].Text = DetailsOfAccntsHvngSigningAuth.IncOfferedSchNo;
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }

                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    foreach (var DetailsOfTrust in ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (Pos >= sprITR2SchFAF_Sheet1.RowCount - 1)
                        {
                            var withBlock8 = sprITR2SchFAF_Sheet1;
                            withBlock8.RowCount = withBlock8.RowCount + 1;
                        }

                        sprITR2SchFAF_Sheet1.Cells[Pos, 0].Text = DetailsOfTrust.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 1].Text = DetailsOfTrust.CountryCodeExcludingIndia;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 16].Text = DetailsOfTrust.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 2].Text = DetailsOfTrust.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 3].Text = DetailsOfTrust.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 4].Text = DetailsOfTrust.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 5].Text = DetailsOfTrust.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 6].Text = DetailsOfTrust.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 7].Text = DetailsOfTrust.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 8].Text = DetailsOfTrust.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 9].Text = DetailsOfTrust.AddressOfBeneficiaries;
                        if (!Microsoft.VisualBasic.Information.IsNothing(DetailsOfTrust.DateHeld) && Microsoft.VisualBasic.Information.IsDate(DetailsOfTrust.DateHeld))
                            sprITR2SchFAF_Sheet1.Cells[Pos, 10].Text = Strings.Format(Conversions.ToDate(DetailsOfTrust.DateHeld), "dd/MM/yyyy");
                        sprITR2SchFAF_Sheet1.Cells[Pos, 11].Value = DetailsOfTrust.IncDrvTaxFlag;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 12].Text = Conversions.ToString(DetailsOfTrust.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[Pos, 13].Text = Conversions.ToString(DetailsOfTrust.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[Pos, 14].Value = DetailsOfTrust.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[Pos, 15].Text = DetailsOfTrust.IncOfferedSchNo;
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }

                Pos = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    foreach (var DetailsOfOthSourcesIncOutsideIndia in ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (Pos >= sprITR2SchFAG_Sheet1.RowCount - 1)
                        {
                            var withBlock9 = sprITR2SchFAG_Sheet1;
                            withBlock9.RowCount = withBlock9.RowCount + 1;
                        }

                        sprITR2SchFAG_Sheet1.Cells[Pos, 0].Text = DetailsOfOthSourcesIncOutsideIndia.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[Pos, 1].Text = DetailsOfOthSourcesIncOutsideIndia.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[Pos, 10].Text = DetailsOfOthSourcesIncOutsideIndia.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[Pos, 2].Text = DetailsOfOthSourcesIncOutsideIndia.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[Pos, 3].Text = DetailsOfOthSourcesIncOutsideIndia.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[Pos, 4].Text = Conversions.ToString(DetailsOfOthSourcesIncOutsideIndia.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[Pos, 5].Text = DetailsOfOthSourcesIncOutsideIndia.NatureOfInc;
                        sprITR2SchFAG_Sheet1.Cells[Pos, 6].Value = DetailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag;
                        sprITR2SchFAG_Sheet1.Cells[Pos, 7].Text = Conversions.ToString(DetailsOfOthSourcesIncOutsideIndia.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[Pos, 8].Value = DetailsOfOthSourcesIncOutsideIndia.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[Pos, 9].Text = DetailsOfOthSourcesIncOutsideIndia.IncOfferedSchNo;
                        Pos = Convert.ToInt16(Pos + 1);
                    }
                }
            }
        }
    }
}
