using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        #region ImportScheduleFA
        private void ImportScheduleFA(ref ITR2_24MainJson objJSon)
        {
            short i;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA))
            {
                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson val in objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson ForiegnBankDetail = val;
                        if (i >= checked(sprSchITR2FAA_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj = sprSchITR2FAA_Sheet1;
                            obj.RowCount = checked(obj.RowCount + 1);
                        }

                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = ForiegnBankDetail.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = ForiegnBankDetail.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = ForiegnBankDetail.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = ForiegnBankDetail.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = ForiegnBankDetail.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = ForiegnBankDetail.ForeignAccountNumber;
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = ForiegnBankDetail.OwnerStatus;
                        if (!Information.IsNothing(ForiegnBankDetail.AccOpenDate) && Information.IsDate(ForiegnBankDetail.AccOpenDate))
                        {
                            sprSchITR2FAA_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(ForiegnBankDetail.AccOpenDate), "dd/MM/yyyy");
                        }

                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = Conversion.Val(ForiegnBankDetail.PeakBalanceDuringYear);
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = Conversion.Val(ForiegnBankDetail.ClosingBalance);
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = Conversion.Val(ForiegnBankDetail.IntrstAccured);
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson val2 in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson FACustodialAccDetail = val2;
                        if (i >= checked(sprSchITR2FA2_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj2 = sprSchITR2FA2_Sheet1;
                            obj2.RowCount = checked(obj2.RowCount + 1);
                        }

                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = FACustodialAccDetail.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = FACustodialAccDetail.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = FACustodialAccDetail.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = FACustodialAccDetail.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = FACustodialAccDetail.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = FACustodialAccDetail.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Value = FACustodialAccDetail.Status;
                        if (!Information.IsNothing(FACustodialAccDetail.AccOpenDate) && Information.IsDate(FACustodialAccDetail.AccOpenDate))
                        {
                            sprSchITR2FA2_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(FACustodialAccDetail.AccOpenDate), "dd/MM/yyyy");
                        }

                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = Conversion.Val(FACustodialAccDetail.PeakBalanceDuringPeriod);
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = Conversion.Val(FACustodialAccDetail.ClosingBalance);
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = Conversion.Val(FACustodialAccDetail.GrossAmtPaidCredited);
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = FACustodialAccDetail.NatureOfAmount;
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson val3 in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson FAEquityDebitInterestDetail = val3;
                        if (i >= checked(sprSchITR2FA3_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj3 = sprSchITR2FA3_Sheet1;
                            obj3.RowCount = checked(obj3.RowCount + 1);
                        }

                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = FAEquityDebitInterestDetail.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = FAEquityDebitInterestDetail.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = FAEquityDebitInterestDetail.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = FAEquityDebitInterestDetail.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = FAEquityDebitInterestDetail.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = FAEquityDebitInterestDetail.NatureOfEntity;
                        if (!Information.IsNothing(FAEquityDebitInterestDetail.InterestAcquiringDate) && Information.IsDate(FAEquityDebitInterestDetail.InterestAcquiringDate))
                        {
                            sprSchITR2FA3_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(FAEquityDebitInterestDetail.InterestAcquiringDate), "dd/MM/yyyy");
                        }

                        sprSchITR2FA3_Sheet1.Cells[i, 7].Text = Conversions.ToString(FAEquityDebitInterestDetail.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = Conversion.Val(FAEquityDebitInterestDetail.PeakBalanceDuringPeriod);
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = Conversion.Val(FAEquityDebitInterestDetail.ClosingBalance);
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = Conversion.Val(FAEquityDebitInterestDetail.TotGrossAmtPaidCredited);
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = FAEquityDebitInterestDetail.TotGrossProceeds;
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson val5 in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson FACashValueInsuranceDetail = val5;
                        if (i >= checked(sprSchITR2FA4_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj5 = sprSchITR2FA4_Sheet1;
                            obj5.RowCount = checked(obj5.RowCount + 1);
                        }

                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = FACashValueInsuranceDetail.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = FACashValueInsuranceDetail.CountryCodeExcludingIndia;
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = FACashValueInsuranceDetail.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = FACashValueInsuranceDetail.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = FACashValueInsuranceDetail.ZipCode;
                        if (!Information.IsNothing(FACashValueInsuranceDetail.ContractDate) && Information.IsDate(FACashValueInsuranceDetail.ContractDate))
                        {
                            sprSchITR2FA4_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(FACashValueInsuranceDetail.ContractDate), "dd/MM/yyyy");
                        }

                        sprSchITR2FA4_Sheet1.Cells[i, 6].Text = Conversions.ToString(FACashValueInsuranceDetail.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Text = Conversions.ToString(FACashValueInsuranceDetail.TotGrossAmtPaidCredited);
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson val7 in objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson AssetDetail = val7;
                        if (i >= checked(sprITR2SchFAB_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj7 = sprITR2SchFAB_Sheet1;
                            obj7.RowCount = checked(obj7.RowCount + 1);
                        }

                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = AssetDetail.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = AssetDetail.CountryCodeExcludingIndia;
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = AssetDetail.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = AssetDetail.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = AssetDetail.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = AssetDetail.AddressOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = AssetDetail.NatureOfInt;
                        if (!Information.IsNothing(AssetDetail.DateHeld) && Information.IsDate(AssetDetail.DateHeld))
                        {
                            sprITR2SchFAB_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(AssetDetail.DateHeld), "dd/MM/yyyy");
                        }

                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = Conversion.Val(AssetDetail.TotalInvestment);
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = Conversion.Val(AssetDetail.IncFromInt);
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Text = AssetDetail.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = Conversion.Val(AssetDetail.IncTaxAmt);
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = AssetDetail.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Text = AssetDetail.IncTaxSchNo;
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson val9 in objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson AssetDetail2 = val9;
                        if (i >= checked(sprITR2SchFAC_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj9 = sprITR2SchFAC_Sheet1;
                            obj9.RowCount = checked(obj9.RowCount + 1);
                        }

                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = AssetDetail2.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = AssetDetail2.CountryCodeExcludingIndia;
                        sprITR2SchFAC_Sheet1.Cells[i, 2].Text = AssetDetail2.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = AssetDetail2.Ownership;
                        if (!Information.IsNothing(AssetDetail2.DateOfAcq) && Information.IsDate(AssetDetail2.DateOfAcq))
                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(AssetDetail2.DateOfAcq), "dd/MM/yyyy");
                        }

                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = Conversion.Val(AssetDetail2.TotalInvestment);
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = Conversion.Val(AssetDetail2.IncDrvProperty);
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Text = AssetDetail2.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = Conversion.Val(AssetDetail2.IncTaxAmt);
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = AssetDetail2.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Text = AssetDetail2.IncTaxSchNo;
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = AssetDetail2.ZipCode;
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson val11 in objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson AssetDetail3 = val11;
                        if (i >= checked(sprITR2SchFAD_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj11 = sprITR2SchFAD_Sheet1;
                            obj11.RowCount = checked(obj11.RowCount + 1);
                        }

                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = AssetDetail3.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = AssetDetail3.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = AssetDetail3.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = AssetDetail3.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = AssetDetail3.Ownership;
                        if (!Information.IsNothing(AssetDetail3.DateOfAcq) && Information.IsDate(AssetDetail3.DateOfAcq))
                        {
                            sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(AssetDetail3.DateOfAcq), "dd/MM/yyyy");
                        }

                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = Conversion.Val(AssetDetail3.TotalInvestment);
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = Conversion.Val(AssetDetail3.IncDrvAsset);
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Text = AssetDetail3.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = Conversion.Val(AssetDetail3.IncTaxAmt);
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = AssetDetail3.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Text = AssetDetail3.IncTaxSchNo;
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson val13 in objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson detailsOfAccntsHvngSigningAuthJson = val13;
                        if (i >= checked(sprITR2SchFAE_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj13 = sprITR2SchFAE_Sheet1;
                            obj13.RowCount = checked(obj13.RowCount + 1);
                        }

                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = detailsOfAccntsHvngSigningAuthJson.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = detailsOfAccntsHvngSigningAuthJson.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = detailsOfAccntsHvngSigningAuthJson.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = detailsOfAccntsHvngSigningAuthJson.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = detailsOfAccntsHvngSigningAuthJson.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = detailsOfAccntsHvngSigningAuthJson.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = detailsOfAccntsHvngSigningAuthJson.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = Conversion.Val(detailsOfAccntsHvngSigningAuthJson.PeakBalanceOrInvestment);
                        sprITR2SchFAE_Sheet1.Cells[i, 5].Value = detailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag;
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Text = Conversions.ToString(detailsOfAccntsHvngSigningAuthJson.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Text = Conversions.ToString(detailsOfAccntsHvngSigningAuthJson.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = detailsOfAccntsHvngSigningAuthJson.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = detailsOfAccntsHvngSigningAuthJson.IncOfferedSchNo;
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson val15 in objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson detailsOfTrustOutIndiaTrusteeJson = val15;
                        if (i >= checked(sprITR2SchFAF_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj15 = sprITR2SchFAF_Sheet1;
                            obj15.RowCount = checked(obj15.RowCount + 1);
                        }

                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = detailsOfTrustOutIndiaTrusteeJson.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = detailsOfTrustOutIndiaTrusteeJson.CountryCodeExcludingIndia;
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = detailsOfTrustOutIndiaTrusteeJson.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = detailsOfTrustOutIndiaTrusteeJson.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = detailsOfTrustOutIndiaTrusteeJson.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = detailsOfTrustOutIndiaTrusteeJson.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = detailsOfTrustOutIndiaTrusteeJson.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = detailsOfTrustOutIndiaTrusteeJson.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = detailsOfTrustOutIndiaTrusteeJson.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = detailsOfTrustOutIndiaTrusteeJson.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = detailsOfTrustOutIndiaTrusteeJson.AddressOfBeneficiaries;
                        if (!Information.IsNothing(detailsOfTrustOutIndiaTrusteeJson.DateHeld) && Information.IsDate(detailsOfTrustOutIndiaTrusteeJson.DateHeld))
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 10].Text = Strings.Format(Conversions.ToDate(detailsOfTrustOutIndiaTrusteeJson.DateHeld), "dd/MM/yyyy");
                        }

                        sprITR2SchFAF_Sheet1.Cells[i, 11].Value = detailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag;
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Text = Conversions.ToString(detailsOfTrustOutIndiaTrusteeJson.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Text = Conversions.ToString(detailsOfTrustOutIndiaTrusteeJson.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = detailsOfTrustOutIndiaTrusteeJson.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = detailsOfTrustOutIndiaTrusteeJson.IncOfferedSchNo;
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    foreach (ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson val17 in objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson IncOutSideIndia = val17;
                        if (i >= checked(sprITR2SchFAG_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView obj17 = sprITR2SchFAG_Sheet1;
                            obj17.RowCount = checked(obj17.RowCount + 1);
                        }

                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = IncOutSideIndia.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = IncOutSideIndia.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = IncOutSideIndia.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = IncOutSideIndia.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = IncOutSideIndia.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Text = Conversions.ToString(IncOutSideIndia.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Text = IncOutSideIndia.NatureOfInc;
                        sprITR2SchFAG_Sheet1.Cells[i, 6].Value = IncOutSideIndia.IncDrvTaxFlag;
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(IncOutSideIndia.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = IncOutSideIndia.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = IncOutSideIndia.IncOfferedSchNo;
                        i = checked((short)(i + 1));
                    }
                }
            }
        }
        #endregion ImportScheduleFA
    }
}
