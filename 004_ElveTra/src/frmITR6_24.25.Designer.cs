namespace ElveTra
{
    using FarPoint.Win.Spread;

    using global::Microsoft.VisualBasic;
    using global::Microsoft.VisualBasic.CompilerServices;

    using static BriteRex.API21.ITR6_24MainJson.ITRJSon;

    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleFA(ref ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.ScheduleFA))
            {
                short X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsForiegnBank))
                {
                    foreach (var objDetailsForiegnBank in ITR6.ScheduleFA.DetailsForiegnBank)
                    {
                        if (X >= (sprSchITR2FAA_Sheet1.RowCount - 1))
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        sprSchITR2FAA_Sheet1.Cells[X, 0].Text = objDetailsForiegnBank.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[X, 1].Text = objDetailsForiegnBank.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[X, 2].Text = objDetailsForiegnBank.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[X, 3].Text = objDetailsForiegnBank.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[X, 4].Text = objDetailsForiegnBank.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[X, 5].Text = objDetailsForiegnBank.ForeignAccountNumber;
                        sprSchITR2FAA_Sheet1.Cells[X, 6].Value = objDetailsForiegnBank.OwnerStatus;
                        sprSchITR2FAA_Sheet1.Cells[X, 7].Text = objDetailsForiegnBank.AccOpenDate;
                        sprSchITR2FAA_Sheet1.Cells[X, 8].Value = objDetailsForiegnBank.PeakBalanceDuringYear;
                        sprSchITR2FAA_Sheet1.Cells[X, 9].Value = objDetailsForiegnBank.ClosingBalance;
                        sprSchITR2FAA_Sheet1.Cells[X, 10].Value = objDetailsForiegnBank.IntrstAccured;
                        X = checked((short)(X + 1));
                    }
                }

                X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DtlsForeignCustodialAcc))
                {
                    foreach (var objDtlsForeignCustodialAcc in ITR6.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (X >= (sprSchITR2FA2_Sheet1.RowCount - 1))
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        sprSchITR2FA2_Sheet1.Cells[X, 0].Text = objDtlsForeignCustodialAcc.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[X, 1].Text = objDtlsForeignCustodialAcc.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[X, 2].Text = objDtlsForeignCustodialAcc.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[X, 3].Text = objDtlsForeignCustodialAcc.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[X, 4].Text = objDtlsForeignCustodialAcc.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[X, 5].Text = objDtlsForeignCustodialAcc.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[X, 6].Text = objDtlsForeignCustodialAcc.Status;
                        sprSchITR2FA2_Sheet1.Cells[X, 7].Text = objDtlsForeignCustodialAcc.AccOpenDate;
                        sprSchITR2FA2_Sheet1.Cells[X, 8].Value = objDtlsForeignCustodialAcc.PeakBalanceDuringPeriod;
                        sprSchITR2FA2_Sheet1.Cells[X, 9].Value = objDtlsForeignCustodialAcc.ClosingBalance;
                        sprSchITR2FA2_Sheet1.Cells[X, 10].Value = objDtlsForeignCustodialAcc.GrossAmtPaidCredited;
                        sprSchITR2FA2_Sheet1.Cells[X, 11].Value = objDtlsForeignCustodialAcc.NatureOfAmount;
                        X = checked((short)(X + 1));
                    }
                }

                X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DtlsForeignEquityDebtInterest))
                {
                    foreach (var dtlsForeignEquityDebtInterest in ITR6.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (X >= (sprSchITR2FA3_Sheet1.RowCount - 1))
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        sprSchITR2FA3_Sheet1.Cells[X, 0].Text = dtlsForeignEquityDebtInterest.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[X, 1].Text = dtlsForeignEquityDebtInterest.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[X, 2].Text = dtlsForeignEquityDebtInterest.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[X, 3].Text = dtlsForeignEquityDebtInterest.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[X, 4].Text = dtlsForeignEquityDebtInterest.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[X, 5].Text = dtlsForeignEquityDebtInterest.NatureOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[X, 6].Text = dtlsForeignEquityDebtInterest.InterestAcquiringDate;
                        sprSchITR2FA3_Sheet1.Cells[X, 7].Text = Conversions.ToString(dtlsForeignEquityDebtInterest.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[X, 8].Value = dtlsForeignEquityDebtInterest.PeakBalanceDuringPeriod;
                        sprSchITR2FA3_Sheet1.Cells[X, 9].Value = dtlsForeignEquityDebtInterest.ClosingBalance;
                        sprSchITR2FA3_Sheet1.Cells[X, 10].Value = dtlsForeignEquityDebtInterest.TotGrossAmtPaidCredited;
                        sprSchITR2FA3_Sheet1.Cells[X, 11].Value = dtlsForeignEquityDebtInterest.TotGrossProceeds;
                        X = checked((short)(X + 1));
                    }
                }

                X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DtlsForeignCashValueInsurance))
                {
                    foreach (var dtlsForeignCashValueInsurance in ITR6.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (X >= (sprSchITR2FA4_Sheet1.RowCount - 1))
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        sprSchITR2FA4_Sheet1.Cells[X, 0].Text = dtlsForeignCashValueInsurance.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[X, 1].Text = Conversions.ToString(dtlsForeignCashValueInsurance.GetHashCode());
                        sprSchITR2FA4_Sheet1.Cells[X, 2].Text = dtlsForeignCashValueInsurance.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[X, 3].Text = dtlsForeignCashValueInsurance.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[X, 4].Text = dtlsForeignCashValueInsurance.ZipCode;
                        sprSchITR2FA4_Sheet1.Cells[X, 5].Text = dtlsForeignCashValueInsurance.ContractDate;
                        sprSchITR2FA4_Sheet1.Cells[X, 6].Text = Conversions.ToString(dtlsForeignCashValueInsurance.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[X, 7].Text = Conversions.ToString(dtlsForeignCashValueInsurance.TotGrossAmtPaidCredited);
                        X = checked((short)(X + 1));
                    }
                }

                X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsFinancialInterest))
                {
                    foreach (var detailsFinancialInterest in ITR6.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (X >= (sprITR2SchFAB_Sheet1.RowCount - 1))
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        sprITR2SchFAB_Sheet1.Cells[X, 0].Text = detailsFinancialInterest.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[X, 1].Text = detailsFinancialInterest.CountryCodeExcludingIndia;
                        sprITR2SchFAB_Sheet1.Cells[X, 13].Text = detailsFinancialInterest.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[X, 2].Text = detailsFinancialInterest.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[X, 3].Text = detailsFinancialInterest.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[X, 4].Text = detailsFinancialInterest.AddressOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[X, 5].Value = detailsFinancialInterest.NatureOfInt;
                        sprITR2SchFAB_Sheet1.Cells[X, 6].Text = detailsFinancialInterest.DateHeld;
                        sprITR2SchFAB_Sheet1.Cells[X, 7].Value = detailsFinancialInterest.TotalInvestment;
                        sprITR2SchFAB_Sheet1.Cells[X, 8].Value = detailsFinancialInterest.IncFromInt;
                        sprITR2SchFAB_Sheet1.Cells[X, 9].Value = detailsFinancialInterest.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[X, 10].Value = detailsFinancialInterest.IncTaxAmt;
                        sprITR2SchFAB_Sheet1.Cells[X, 11].Value = detailsFinancialInterest.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[X, 12].Text = detailsFinancialInterest.IncTaxSchNo;
                        X = checked((short)(X + 1));
                    }
                }

                X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsImmovableProperty))
                {
                    foreach (var detailsImmovableProperty in ITR6.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (X >= (sprITR2SchFAC_Sheet1.RowCount - 1))
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        sprITR2SchFAC_Sheet1.Cells[X, 0].Text = detailsImmovableProperty.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[X, 1].Text = detailsImmovableProperty.CountryCode;
                        sprITR2SchFAC_Sheet1.Cells[X, 11].Text = detailsImmovableProperty.ZipCode;
                        sprITR2SchFAC_Sheet1.Cells[X, 2].Text = detailsImmovableProperty.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[X, 3].Value = detailsImmovableProperty.Ownership;
                        sprITR2SchFAC_Sheet1.Cells[X, 4].Text = Strings.Format(Conversions.ToDate(detailsImmovableProperty.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[X, 5].Value = detailsImmovableProperty.TotalInvestment;
                        sprITR2SchFAC_Sheet1.Cells[X, 6].Value = detailsImmovableProperty.IncDrvProperty;
                        sprITR2SchFAC_Sheet1.Cells[X, 7].Text = detailsImmovableProperty.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[X, 8].Value = detailsImmovableProperty.IncTaxAmt;
                        sprITR2SchFAC_Sheet1.Cells[X, 9].Value = detailsImmovableProperty.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[X, 10].Text = detailsImmovableProperty.IncTaxSchNo;
                        X = checked((short)(X + 1));
                    }
                }

                X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOthAssets))
                {
                    foreach (var detailsOthAssets in ITR6.ScheduleFA.DetailsOthAssets)
                    {
                        if (X >= (sprITR2SchFAD_Sheet1.RowCount - 1))
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        sprITR2SchFAD_Sheet1.Cells[X, 0].Text = detailsOthAssets.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[X, 1].Text = detailsOthAssets.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[X, 11].Text = detailsOthAssets.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[X, 2].Text = detailsOthAssets.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[X, 3].Value = detailsOthAssets.Ownership;
                        sprITR2SchFAD_Sheet1.Cells[X, 4].Text = Strings.Format(Conversions.ToDate(detailsOthAssets.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[X, 5].Value = detailsOthAssets.TotalInvestment;
                        sprITR2SchFAD_Sheet1.Cells[X, 6].Value = detailsOthAssets.IncDrvAsset;
                        sprITR2SchFAD_Sheet1.Cells[X, 7].Text = detailsOthAssets.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[X, 8].Value = detailsOthAssets.IncTaxAmt;
                        sprITR2SchFAD_Sheet1.Cells[X, 9].Value = detailsOthAssets.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[X, 10].Text = detailsOthAssets.IncTaxSchNo;
                        X = checked((short)(X + 1));
                    }
                }

                X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    foreach (var detailsOfAccntsHvngSigningAuth in ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (X >= (sprITR2SchFAE_Sheet1.RowCount - 1))
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        sprITR2SchFAE_Sheet1.Cells[X, 0].Text = detailsOfAccntsHvngSigningAuth.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[X, 1].Text = detailsOfAccntsHvngSigningAuth.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[X, 10].Text = detailsOfAccntsHvngSigningAuth.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[X, 11].Text = detailsOfAccntsHvngSigningAuth.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[X, 12].Text = detailsOfAccntsHvngSigningAuth.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[X, 2].Text = detailsOfAccntsHvngSigningAuth.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[X, 3].Text = detailsOfAccntsHvngSigningAuth.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[X, 4].Value = detailsOfAccntsHvngSigningAuth.PeakBalanceOrInvestment;
                        if (Operators.CompareString(detailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAE_Sheet1.Cells[X, 5].Text = "Yes";
                        }
                        else
                        {
                            sprITR2SchFAE_Sheet1.Cells[X, 5].Text = "No";
                        }

                        sprITR2SchFAE_Sheet1.Cells[X, 6].Text = Conversions.ToString(detailsOfAccntsHvngSigningAuth.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[X, 7].Text = Conversions.ToString(detailsOfAccntsHvngSigningAuth.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[X, 8].Value = detailsOfAccntsHvngSigningAuth.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[X, 9].Text = detailsOfAccntsHvngSigningAuth.IncOfferedSchNo;
                        X = checked((short)(X + 1));
                    }
                }

                X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    foreach (var detailsOfTrustOutIndiaTrustee in ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (X >= (sprITR2SchFAF_Sheet1.RowCount - 1))
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        sprITR2SchFAF_Sheet1.Cells[X, 0].Text = detailsOfTrustOutIndiaTrustee.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[X, 1].Text = Conversions.ToString(detailsOfTrustOutIndiaTrustee.GetHashCode());
                        sprITR2SchFAF_Sheet1.Cells[X, 16].Text = detailsOfTrustOutIndiaTrustee.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[X, 2].Text = detailsOfTrustOutIndiaTrustee.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[X, 3].Text = detailsOfTrustOutIndiaTrustee.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[X, 4].Text = detailsOfTrustOutIndiaTrustee.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[X, 5].Text = detailsOfTrustOutIndiaTrustee.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[X, 6].Text = detailsOfTrustOutIndiaTrustee.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[X, 7].Text = detailsOfTrustOutIndiaTrustee.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[X, 8].Text = detailsOfTrustOutIndiaTrustee.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[X, 9].Text = detailsOfTrustOutIndiaTrustee.AddressOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[X, 10].Text = detailsOfTrustOutIndiaTrustee.DateHeld;
                        if (Operators.CompareString(detailsOfTrustOutIndiaTrustee.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[X, 11].Text = "Yes";
                        }
                        else if (Operators.CompareString(detailsOfTrustOutIndiaTrustee.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[X, 11].Text = "No";
                        }

                        sprITR2SchFAF_Sheet1.Cells[X, 12].Text = Conversions.ToString(detailsOfTrustOutIndiaTrustee.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[X, 13].Text = Conversions.ToString(detailsOfTrustOutIndiaTrustee.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[X, 14].Value = detailsOfTrustOutIndiaTrustee.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[X, 15].Text = detailsOfTrustOutIndiaTrustee.IncOfferedSchNo;
                        X = checked((short)(X + 1));
                    }
                }

                X = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    foreach (var detailsOfOthSourcesIncOutsideIndia in ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (X >= (sprITR2SchFAG_Sheet1.RowCount - 1))
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        sprITR2SchFAG_Sheet1.Cells[X, 0].Text = detailsOfOthSourcesIncOutsideIndia.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[X, 1].Text = detailsOfOthSourcesIncOutsideIndia.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[X, 10].Text = detailsOfOthSourcesIncOutsideIndia.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[X, 2].Text = detailsOfOthSourcesIncOutsideIndia.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[X, 3].Text = detailsOfOthSourcesIncOutsideIndia.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[X, 4].Text = Conversions.ToString(detailsOfOthSourcesIncOutsideIndia.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[X, 5].Text = detailsOfOthSourcesIncOutsideIndia.NatureOfInc;
                        if (Operators.CompareString(detailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[X, 6].Text = "Yes";
                        }
                        else if (Operators.CompareString(detailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[X, 6].Text = "No";
                        }

                        sprITR2SchFAG_Sheet1.Cells[X, 7].Text = detailsOfOthSourcesIncOutsideIndia.IncOfferedAmt;
                        sprITR2SchFAG_Sheet1.Cells[X, 8].Value = detailsOfOthSourcesIncOutsideIndia.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[X, 9].Text = detailsOfOthSourcesIncOutsideIndia.IncOfferedSchNo;
                        X = checked((short)(X + 1));
                    }
                }
            }
        }

        private void ImportScheduleESR(ref ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.ScheduleESR))
            {
                sprDeduction35_Sheet1.Cells[0, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[0, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[0, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[1, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[1, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[1, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[2, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[2, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[2, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[3, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[3, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[3, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[4, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[4, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[4, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[5, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[6, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[7, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[8, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }
        }
    }
}
