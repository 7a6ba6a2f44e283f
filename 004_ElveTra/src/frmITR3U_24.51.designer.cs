namespace ElveTra
{
    partial class frmITR3U_24
    {
        private void ImportScheduleFA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short i;
            if ((!(Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA))))
            {
                i = 0;
                if ((!(Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsForiegnBank))))
                {
                    foreach (var DetailsForiegnBankJson in ITR3.ScheduleFA.DetailsForiegnBank)
                    {
                        if (i >= (sprSchITR2FAA_Sheet1.RowCount - 1))
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = DetailsForiegnBankJson.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = DetailsForiegnBankJson.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = DetailsForiegnBankJson.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = DetailsForiegnBankJson.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = DetailsForiegnBankJson.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = DetailsForiegnBankJson.ForeignAccountNumber;
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = DetailsForiegnBankJson.OwnerStatus;
                        if ((!Microsoft.VisualBasic.Information.IsNothing(DetailsForiegnBankJson.AccOpenDate) && Microsoft.VisualBasic.Information.IsDate(DetailsForiegnBankJson.AccOpenDate)))
                        {
                            sprSchITR2FAA_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DetailsForiegnBankJson.AccOpenDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = Microsoft.VisualBasic.Conversion.Val(DetailsForiegnBankJson.PeakBalanceDuringYear);
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = Microsoft.VisualBasic.Conversion.Val(DetailsForiegnBankJson.ClosingBalance);
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = Microsoft.VisualBasic.Conversion.Val(DetailsForiegnBankJson.IntrstAccured);
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if ((!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DtlsForeignCustodialAcc)))
                {
                    foreach (var DtlsForeignCustodialAccJson in ITR3.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (i >= (sprSchITR2FA2_Sheet1.RowCount - 1))
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = DtlsForeignCustodialAccJson.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = DtlsForeignCustodialAccJson.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = DtlsForeignCustodialAccJson.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = DtlsForeignCustodialAccJson.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = DtlsForeignCustodialAccJson.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = DtlsForeignCustodialAccJson.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Value = DtlsForeignCustodialAccJson.Status;
                        if ((!Microsoft.VisualBasic.Information.IsNothing(DtlsForeignCustodialAccJson.AccOpenDate) && Microsoft.VisualBasic.Information.IsDate(DtlsForeignCustodialAccJson.AccOpenDate)))
                        {
                            sprSchITR2FA2_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsForeignCustodialAccJson.AccOpenDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = Microsoft.VisualBasic.Conversion.Val(DtlsForeignCustodialAccJson.PeakBalanceDuringPeriod);
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = Microsoft.VisualBasic.Conversion.Val(DtlsForeignCustodialAccJson.ClosingBalance);
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = Microsoft.VisualBasic.Conversion.Val(DtlsForeignCustodialAccJson.GrossAmtPaidCredited);
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = DtlsForeignCustodialAccJson.NatureOfAmount;
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if ((!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DtlsForeignEquityDebtInterest)))
                {
                    foreach (var DtlsForeignEquityDebtInterestJson in ITR3.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (i >= (sprSchITR2FA3_Sheet1.RowCount - 1))
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = DtlsForeignEquityDebtInterestJson.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = DtlsForeignEquityDebtInterestJson.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = DtlsForeignEquityDebtInterestJson.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = DtlsForeignEquityDebtInterestJson.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = DtlsForeignEquityDebtInterestJson.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = DtlsForeignEquityDebtInterestJson.NatureOfEntity;
                        if ((!Microsoft.VisualBasic.Information.IsNothing(DtlsForeignEquityDebtInterestJson.InterestAcquiringDate) && Microsoft.VisualBasic.Information.IsDate(DtlsForeignEquityDebtInterestJson.InterestAcquiringDate)))
                        {
                            sprSchITR2FA3_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsForeignEquityDebtInterestJson.InterestAcquiringDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA3_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DtlsForeignEquityDebtInterestJson.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = Microsoft.VisualBasic.Conversion.Val(DtlsForeignEquityDebtInterestJson.PeakBalanceDuringPeriod);
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = Microsoft.VisualBasic.Conversion.Val(DtlsForeignEquityDebtInterestJson.ClosingBalance);
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = Microsoft.VisualBasic.Conversion.Val(DtlsForeignEquityDebtInterestJson.TotGrossAmtPaidCredited);
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = DtlsForeignEquityDebtInterestJson.TotGrossProceeds;
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if ((!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DtlsForeignCashValueInsurance)))
                {
                    foreach (var DtlsForeignCashValueInsuranceJson in ITR3.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (i >= (sprSchITR2FA4_Sheet1.RowCount - 1))
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = DtlsForeignCashValueInsuranceJson.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = DtlsForeignCashValueInsuranceJson.CountryCodeExcludingIndia;
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = DtlsForeignCashValueInsuranceJson.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = DtlsForeignCashValueInsuranceJson.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = DtlsForeignCashValueInsuranceJson.ZipCode;
                        if ((!Microsoft.VisualBasic.Information.IsNothing(DtlsForeignCashValueInsuranceJson.ContractDate) && Microsoft.VisualBasic.Information.IsDate(DtlsForeignCashValueInsuranceJson.ContractDate)))
                        {
                            sprSchITR2FA4_Sheet1.Cells[i, 5].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsForeignCashValueInsuranceJson.ContractDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA4_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DtlsForeignCashValueInsuranceJson.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DtlsForeignCashValueInsuranceJson.TotGrossAmtPaidCredited);
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if ((!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsFinancialInterest)))
                {
                    foreach (var DetailsFinancialInterestJson in ITR3.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (i >= (sprITR2SchFAB_Sheet1.RowCount - 1))
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = DetailsFinancialInterestJson.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = DetailsFinancialInterestJson.CountryCodeExcludingIndia;
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = DetailsFinancialInterestJson.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = DetailsFinancialInterestJson.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = DetailsFinancialInterestJson.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = DetailsFinancialInterestJson.AddressOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = DetailsFinancialInterestJson.NatureOfInt;
                        if ((!Microsoft.VisualBasic.Information.IsNothing(DetailsFinancialInterestJson.DateHeld) && Microsoft.VisualBasic.Information.IsDate(DetailsFinancialInterestJson.DateHeld)))
                        {
                            sprITR2SchFAB_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DetailsFinancialInterestJson.DateHeld), "dd/MM/yyyy");
                        }
                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = Microsoft.VisualBasic.Conversion.Val(DetailsFinancialInterestJson.TotalInvestment);
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = Microsoft.VisualBasic.Conversion.Val(DetailsFinancialInterestJson.IncFromInt);
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Text = DetailsFinancialInterestJson.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = Microsoft.VisualBasic.Conversion.Val(DetailsFinancialInterestJson.IncTaxAmt);
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = DetailsFinancialInterestJson.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Text = DetailsFinancialInterestJson.IncTaxSchNo;
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if ((!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsImmovableProperty)))
                {
                    foreach (var DetailsImmovablePropertyJson in ITR3.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (i >= (sprITR2SchFAC_Sheet1.RowCount - 1))
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = DetailsImmovablePropertyJson.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = DetailsImmovablePropertyJson.CountryCodeExcludingIndia;
                        sprITR2SchFAC_Sheet1.Cells[i, 2].Text = DetailsImmovablePropertyJson.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = DetailsImmovablePropertyJson.Ownership;
                        if ((!Microsoft.VisualBasic.Information.IsNothing(DetailsImmovablePropertyJson.DateOfAcq) && Microsoft.VisualBasic.Information.IsDate(DetailsImmovablePropertyJson.DateOfAcq)))
                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DetailsImmovablePropertyJson.DateOfAcq), "dd/MM/yyyy");
                        }
                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val(DetailsImmovablePropertyJson.TotalInvestment);
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = Microsoft.VisualBasic.Conversion.Val(DetailsImmovablePropertyJson.IncDrvProperty);
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Text = DetailsImmovablePropertyJson.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = Microsoft.VisualBasic.Conversion.Val(DetailsImmovablePropertyJson.IncTaxAmt);
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = DetailsImmovablePropertyJson.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Text = DetailsImmovablePropertyJson.IncTaxSchNo;
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = DetailsImmovablePropertyJson.ZipCode;
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if ((!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsOthAssets)))
                {
                    foreach (var DetailsOthAssetsJson in ITR3.ScheduleFA.DetailsOthAssets)
                    {
                        if (i >= (sprITR2SchFAD_Sheet1.RowCount - 1))
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = DetailsOthAssetsJson.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = DetailsOthAssetsJson.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = DetailsOthAssetsJson.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = DetailsOthAssetsJson.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = DetailsOthAssetsJson.Ownership;
                        if ((!Microsoft.VisualBasic.Information.IsNothing(DetailsOthAssetsJson.DateOfAcq) && Microsoft.VisualBasic.Information.IsDate(DetailsOthAssetsJson.DateOfAcq)))
                        {
                            sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DetailsOthAssetsJson.DateOfAcq), "dd/MM/yyyy");
                        }
                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val(DetailsOthAssetsJson.TotalInvestment);
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = Microsoft.VisualBasic.Conversion.Val(DetailsOthAssetsJson.IncDrvAsset);
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Text = DetailsOthAssetsJson.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = Microsoft.VisualBasic.Conversion.Val(DetailsOthAssetsJson.IncTaxAmt);
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = DetailsOthAssetsJson.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Text = DetailsOthAssetsJson.IncTaxSchNo;
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if ((!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth)))
                {
                    foreach (var DetailsOfAccntsHvngSigningAuthJson in ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (i >= (sprITR2SchFAE_Sheet1.RowCount - 1))
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = DetailsOfAccntsHvngSigningAuthJson.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = DetailsOfAccntsHvngSigningAuthJson.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = DetailsOfAccntsHvngSigningAuthJson.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = DetailsOfAccntsHvngSigningAuthJson.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = DetailsOfAccntsHvngSigningAuthJson.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = DetailsOfAccntsHvngSigningAuthJson.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = DetailsOfAccntsHvngSigningAuthJson.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val(DetailsOfAccntsHvngSigningAuthJson.PeakBalanceOrInvestment);
                        sprITR2SchFAE_Sheet1.Cells[i, 5].Value = DetailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag;
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DetailsOfAccntsHvngSigningAuthJson.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DetailsOfAccntsHvngSigningAuthJson.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = DetailsOfAccntsHvngSigningAuthJson.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = DetailsOfAccntsHvngSigningAuthJson.IncOfferedSchNo;
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if ((!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee)))
                {
                    foreach (var DetailsOfTrustOutIndiaTrusteeJson in ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (i >= (sprITR2SchFAF_Sheet1.RowCount - 1))
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = DetailsOfTrustOutIndiaTrusteeJson.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = DetailsOfTrustOutIndiaTrusteeJson.CountryCodeExcludingIndia;
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = DetailsOfTrustOutIndiaTrusteeJson.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = DetailsOfTrustOutIndiaTrusteeJson.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = DetailsOfTrustOutIndiaTrusteeJson.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = DetailsOfTrustOutIndiaTrusteeJson.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = DetailsOfTrustOutIndiaTrusteeJson.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = DetailsOfTrustOutIndiaTrusteeJson.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = DetailsOfTrustOutIndiaTrusteeJson.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = DetailsOfTrustOutIndiaTrusteeJson.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = DetailsOfTrustOutIndiaTrusteeJson.AddressOfBeneficiaries;
                        if ((!Microsoft.VisualBasic.Information.IsNothing(DetailsOfTrustOutIndiaTrusteeJson.DateHeld) && Microsoft.VisualBasic.Information.IsDate(DetailsOfTrustOutIndiaTrusteeJson.DateHeld)))
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 10].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DetailsOfTrustOutIndiaTrusteeJson.DateHeld), "dd/MM/yyyy");
                        }
                        sprITR2SchFAF_Sheet1.Cells[i, 11].Value = DetailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag;
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DetailsOfTrustOutIndiaTrusteeJson.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DetailsOfTrustOutIndiaTrusteeJson.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = DetailsOfTrustOutIndiaTrusteeJson.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = DetailsOfTrustOutIndiaTrusteeJson.IncOfferedSchNo;
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if ((!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)))
                {
                    foreach (var DetailsOfOthSourcesIncOutsideIndiaJson in ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (i >= (sprITR2SchFAG_Sheet1.RowCount - 1))
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = DetailsOfOthSourcesIncOutsideIndiaJson.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = DetailsOfOthSourcesIncOutsideIndiaJson.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = DetailsOfOthSourcesIncOutsideIndiaJson.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = DetailsOfOthSourcesIncOutsideIndiaJson.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = DetailsOfOthSourcesIncOutsideIndiaJson.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DetailsOfOthSourcesIncOutsideIndiaJson.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Text = DetailsOfOthSourcesIncOutsideIndiaJson.NatureOfInc;
                        sprITR2SchFAG_Sheet1.Cells[i, 6].Value = DetailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag;
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DetailsOfOthSourcesIncOutsideIndiaJson.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = DetailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = DetailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSchNo;
                        i = (short)(i + 1);
                    }
                }
            }
        }
    }
}
