using System.Windows.Forms;
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        private void ImportScheduleFA(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short row;

            if (!Information.IsNothing(ITR6.ScheduleFA))
            {
                row = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsForiegnBank))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DetailsForiegnBankJSon fieldset in ITR6.ScheduleFA.DetailsForiegnBank)
                    {
                        if (row >= sprSchITR2FAA_Sheet1.RowCount - 1)
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        sprSchITR2FAA_Sheet1.Cells[row, 0].Text = fieldset.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[row, 1].Text = fieldset.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[row, 2].Text = fieldset.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[row, 3].Text = fieldset.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[row, 4].Text = fieldset.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[row, 5].Text = fieldset.ForeignAccountNumber;
                        sprSchITR2FAA_Sheet1.Cells[row, 6].Value = fieldset.OwnerStatus;
                        sprSchITR2FAA_Sheet1.Cells[row, 7].Text = fieldset.AccOpenDate;
                        sprSchITR2FAA_Sheet1.Cells[row, 8].Value = fieldset.PeakBalanceDuringYear;
                        sprSchITR2FAA_Sheet1.Cells[row, 9].Value = fieldset.ClosingBalance;
                        sprSchITR2FAA_Sheet1.Cells[row, 10].Value = fieldset.IntrstAccured;
                        row = (short)(row + 1);
                    }
                }

                row = 0;

                if (!Information.IsNothing(ITR6.ScheduleFA.DtlsForeignCustodialAcc))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DtlsForeignCustodialAccJSon fieldset in ITR6.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (row >= sprSchITR2FA2_Sheet1.RowCount - 1)
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        sprSchITR2FA2_Sheet1.Cells[row, 0].Text = fieldset.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[row, 1].Text = fieldset.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[row, 2].Text = fieldset.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[row, 3].Text = fieldset.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[row, 4].Text = fieldset.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[row, 5].Text = fieldset.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[row, 6].Text = fieldset.Status;
                        sprSchITR2FA2_Sheet1.Cells[row, 7].Text = fieldset.AccOpenDate;
                        sprSchITR2FA2_Sheet1.Cells[row, 8].Value = fieldset.PeakBalanceDuringPeriod;
                        sprSchITR2FA2_Sheet1.Cells[row, 9].Value = fieldset.ClosingBalance;
                        sprSchITR2FA2_Sheet1.Cells[row, 10].Value = fieldset.GrossAmtPaidCredited;
                        sprSchITR2FA2_Sheet1.Cells[row, 11].Value = fieldset.NatureOfAmount;
                        row = (short)(row + 1);
                    }
                }

                row = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DtlsForeignEquityDebtInterest))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DtlsForeignEquityDebtInterestJSon fieldset in ITR6.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (row >= sprSchITR2FA3_Sheet1.RowCount - 1)
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        sprSchITR2FA3_Sheet1.Cells[row, 0].Text = fieldset.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[row, 1].Text = fieldset.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[row, 2].Text = fieldset.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[row, 3].Text = fieldset.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[row, 4].Text = fieldset.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[row, 5].Text = fieldset.NatureOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[row, 6].Text = fieldset.InterestAcquiringDate;
                        sprSchITR2FA3_Sheet1.Cells[row, 7].Text = Conversions.ToString(fieldset.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[row, 8].Value = fieldset.PeakBalanceDuringPeriod;
                        sprSchITR2FA3_Sheet1.Cells[row, 9].Value = fieldset.ClosingBalance;
                        sprSchITR2FA3_Sheet1.Cells[row, 10].Value = fieldset.TotGrossAmtPaidCredited;
                        sprSchITR2FA3_Sheet1.Cells[row, 11].Value = fieldset.TotGrossProceeds;
                        row = (short)(row + 1);
                    }
                }

                row = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DtlsForeignCashValueInsurance))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DtlsForeignCashValueInsuranceJSon fieldset in ITR6.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (row >= sprSchITR2FA4_Sheet1.RowCount - 1)
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        sprSchITR2FA4_Sheet1.Cells[row, 0].Text = fieldset.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[row, 1].Text = Conversions.ToString(fieldset.GetHashCode());
                        sprSchITR2FA4_Sheet1.Cells[row, 2].Text = fieldset.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[row, 3].Text = fieldset.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[row, 4].Text = fieldset.ZipCode;
                        sprSchITR2FA4_Sheet1.Cells[row, 5].Text = fieldset.ContractDate;
                        sprSchITR2FA4_Sheet1.Cells[row, 6].Text = Conversions.ToString(fieldset.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[row, 7].Text = Conversions.ToString(fieldset.TotGrossAmtPaidCredited);
                        row = (short)(row + 1);
                    }
                }

                row = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsFinancialInterest))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DetailsFinancialInterestJSon fieldset in ITR6.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (row >= sprITR2SchFAB_Sheet1.RowCount - 1)
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        sprITR2SchFAB_Sheet1.Cells[row, 0].Text = fieldset.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[row, 1].Text = fieldset.CountryCodeExcludingIndia;
                        sprITR2SchFAB_Sheet1.Cells[row, 13].Text = fieldset.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[row, 2].Text = fieldset.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[row, 3].Text = fieldset.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[row, 4].Text = fieldset.AddressOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[row, 5].Value = fieldset.NatureOfInt;
                        sprITR2SchFAB_Sheet1.Cells[row, 6].Text = fieldset.DateHeld;
                        sprITR2SchFAB_Sheet1.Cells[row, 7].Value = fieldset.TotalInvestment;
                        sprITR2SchFAB_Sheet1.Cells[row, 8].Value = fieldset.IncFromInt;
                        sprITR2SchFAB_Sheet1.Cells[row, 9].Value = fieldset.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[row, 10].Value = fieldset.IncTaxAmt;
                        sprITR2SchFAB_Sheet1.Cells[row, 11].Value = fieldset.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[row, 12].Text = fieldset.IncTaxSchNo;
                        row = (short)(row + 1);
                    }
                }

                row = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsImmovableProperty))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DetailsImmovablePropertyJSon fieldset in ITR6.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (row >= sprITR2SchFAC_Sheet1.RowCount - 1)
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        sprITR2SchFAC_Sheet1.Cells[row, 0].Text = fieldset.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[row, 1].Text = fieldset.CountryCode;
                        sprITR2SchFAC_Sheet1.Cells[row, 11].Text = fieldset.ZipCode;
                        sprITR2SchFAC_Sheet1.Cells[row, 2].Text = fieldset.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[row, 3].Value = fieldset.Ownership;
                        sprITR2SchFAC_Sheet1.Cells[row, 4].Text = Strings.Format(Conversions.ToDate(fieldset.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[row, 5].Value = fieldset.TotalInvestment;
                        sprITR2SchFAC_Sheet1.Cells[row, 6].Value = fieldset.IncDrvProperty;
                        sprITR2SchFAC_Sheet1.Cells[row, 7].Text = fieldset.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[row, 8].Value = fieldset.IncTaxAmt;
                        sprITR2SchFAC_Sheet1.Cells[row, 9].Value = fieldset.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[row, 10].Text = fieldset.IncTaxSchNo;
                        row = (short)(row + 1);
                    }
                }

                row = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOthAssets))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DetailsOthAssetsJSon fieldset in ITR6.ScheduleFA.DetailsOthAssets)
                    {
                        if (row >= sprITR2SchFAD_Sheet1.RowCount - 1)
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        sprITR2SchFAD_Sheet1.Cells[row, 0].Text = fieldset.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[row, 1].Text = fieldset.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[row, 11].Text = fieldset.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[row, 2].Text = fieldset.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[row, 3].Value = fieldset.Ownership;
                        sprITR2SchFAD_Sheet1.Cells[row, 4].Text = Strings.Format(Conversions.ToDate(fieldset.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[row, 5].Value = fieldset.TotalInvestment;
                        sprITR2SchFAD_Sheet1.Cells[row, 6].Value = fieldset.IncDrvAsset;
                        sprITR2SchFAD_Sheet1.Cells[row, 7].Text = fieldset.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[row, 8].Value = fieldset.IncTaxAmt;
                        sprITR2SchFAD_Sheet1.Cells[row, 9].Value = fieldset.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[row, 10].Text = fieldset.IncTaxSchNo;

                        row = (short)(row + 1);
                    }
                }

                row = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DetailsOfAccntsHvngSigningAuthJSon fieldset in ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (row >= sprITR2SchFAE_Sheet1.RowCount - 1)
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        sprITR2SchFAE_Sheet1.Cells[row, 0].Text = fieldset.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[row, 1].Text = fieldset.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[row, 10].Text = fieldset.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[row, 11].Text = fieldset.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[row, 12].Text = fieldset.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[row, 2].Text = fieldset.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[row, 3].Text = fieldset.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[row, 4].Value = fieldset.PeakBalanceOrInvestment;
                        if (Operators.CompareString(fieldset.IncAccuredTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAE_Sheet1.Cells[row, 5].Text = "Yes";
                        }
                        else
                        {
                            sprITR2SchFAE_Sheet1.Cells[row, 5].Text = "No";
                        }

                        sprITR2SchFAE_Sheet1.Cells[row, 6].Text = Conversions.ToString(fieldset.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[row, 7].Text = Conversions.ToString(fieldset.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[row, 8].Value = fieldset.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[row, 9].Text = fieldset.IncOfferedSchNo;
                        row = (short)(row + 1);
                    }
                }

                row = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DetailsOfTrustOutIndiaTrusteeJSon fieldset in ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (row >= sprITR2SchFAF_Sheet1.RowCount - 1)
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        sprITR2SchFAF_Sheet1.Cells[row, 0].Text = fieldset.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[row, 1].Text = Conversions.ToString(fieldset.GetHashCode());
                        sprITR2SchFAF_Sheet1.Cells[row, 16].Text = fieldset.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[row, 2].Text = fieldset.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[row, 3].Text = fieldset.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[row, 4].Text = fieldset.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[row, 5].Text = fieldset.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[row, 6].Text = fieldset.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[row, 7].Text = fieldset.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[row, 8].Text = fieldset.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[row, 9].Text = fieldset.AddressOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[row, 10].Text = fieldset.DateHeld;
                        if (Operators.CompareString(fieldset.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[row, 11].Text = "Yes";
                        }
                        else if (Operators.CompareString(fieldset.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[row, 11].Text = "No";
                        }

                        sprITR2SchFAF_Sheet1.Cells[row, 12].Text = Conversions.ToString(fieldset.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[row, 13].Text = Conversions.ToString(fieldset.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[row, 14].Value = fieldset.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[row, 15].Text = fieldset.IncOfferedSchNo;
                        row = (short)(row + 1);
                    }
                }

                row = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.DetailsOfOthSourcesIncOutsideIndiaJSon fieldset in ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (row >= sprITR2SchFAG_Sheet1.RowCount - 1)
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        sprITR2SchFAG_Sheet1.Cells[row, 0].Text = fieldset.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[row, 1].Text = fieldset.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[row, 10].Text = fieldset.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[row, 2].Text = fieldset.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[row, 3].Text = fieldset.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[row, 4].Text = Conversions.ToString(fieldset.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[row, 5].Text = fieldset.NatureOfInc;
                        if (Operators.CompareString(fieldset.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[row, 6].Text = "Yes";
                        }
                        else if (Operators.CompareString(fieldset.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[row, 6].Text = "No";
                        }

                        sprITR2SchFAG_Sheet1.Cells[row, 7].Text = Conversions.ToString(fieldset.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[row, 8].Value = fieldset.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[row, 9].Text = fieldset.IncOfferedSchNo;
                        row = (short)(row + 1);
                    }
                }
            }
        }

        private void ImportScheduleESR(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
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
