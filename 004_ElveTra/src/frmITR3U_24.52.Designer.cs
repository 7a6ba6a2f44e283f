using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleAL(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short row;
            if ((object)ITR3.ScheduleAL != null)
            {
                row = 0;
                if ((object)ITR3.ScheduleAL.ImmovableDetails != null)
                {
                    foreach (var ImmovableDetails in ITR3.ScheduleAL.ImmovableDetails)
                    {
                        if (row >= sprImmovableAsset_Sheet1.RowCount - 1)
                            sprImmovableAsset_Sheet1.RowCount += 1;
                        sprImmovableAsset_Sheet1.Cells[row, 0].Text = ImmovableDetails.Description;
                        sprImmovableAsset_Sheet1.Cells[row, 1].Text = ImmovableDetails.AddressAL.ResidenceNo;
                        sprImmovableAsset_Sheet1.Cells[row, 2].Text = ImmovableDetails.AddressAL.ResidenceName;
                        sprImmovableAsset_Sheet1.Cells[row, 3].Text = ImmovableDetails.AddressAL.RoadOrStreet;
                        sprImmovableAsset_Sheet1.Cells[row, 4].Text = ImmovableDetails.AddressAL.LocalityOrArea;
                        sprImmovableAsset_Sheet1.Cells[row, 5].Text = ImmovableDetails.AddressAL.CityOrTownOrDistrict;
                        sprImmovableAsset_Sheet1.Cells[row, 6].Text = TPITRMod1.DecodeState(ImmovableDetails.AddressAL.StateCode);
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ImmovableDetails.AddressAL.CountryCode, "91", TextCompare: false) == 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[row, 7].Text = "INDIA-91";
                        }
                        else
                        {
                            sprImmovableAsset_Sheet1.Cells[row, 7].Text = TPITRMod1.GetCountryName(ImmovableDetails.AddressAL.CountryCode) + "-" + Strings.Trim(ImmovableDetails.AddressAL.CountryCode);
                        }
                        sprImmovableAsset_Sheet1.Cells[row, 8].Text = Conversions.ToString(ImmovableDetails.AddressAL.PinCode);
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ImmovableDetails.AddressAL.CountryCode, "91", TextCompare: false) != 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[row, 8].Text = ImmovableDetails.AddressAL.ZipCode;
                        }
                        sprImmovableAsset_Sheet1.Cells[row, 9].Text = Conversions.ToString(ImmovableDetails.Amount);
                        row = (short)unchecked(row + 1);
                    }
                    if ((object)ITR3.ScheduleAL.MovableAsset != null)
                    {
                        sprSchAlMobable_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.DepositsInBank);
                        sprSchAlMobable_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.SharesAndSecurities);
                        sprSchAlMobable_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.InsurancePolicies);
                        sprSchAlMobable_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.LoansAndAdvancesGiven);
                        sprSchAlMobable_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.CashInHand);
                        sprSchAlMobable_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.JewelleryBullionEtc);
                        sprSchAlMobable_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt);
                        sprSchAlMobable_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts);
                    }
                    txtScheduleAL.Text = Conversions.ToString(ITR3.ScheduleAL.LiabilityInRelatAssets);
                }
                if ((object)ITR3.ScheduleAL.InterestHeldInaAsset != null)
                {
                    i = 0;
                    foreach (var item in ITR3.ScheduleAL.InterestHeldInaAsset)
                    {
                        if (i >= sprAOPDetails_Sheet1.RowCount - 1)
                            sprAOPDetails_Sheet1.RowCount += 1;
                        sprAOPDetails_Sheet1.Cells[i, 0].Text = item.NameOfFirm;
                        sprAOPDetails_Sheet1.Cells[i, 1].Text = item.PanOfFirm;
                        sprAOPDetails_Sheet1.Cells[i, 2].Text = item.AddressAL.ResidenceNo;
                        sprAOPDetails_Sheet1.Cells[i, 3].Text = item.AddressAL.ResidenceName;
                        sprAOPDetails_Sheet1.Cells[i, 4].Text = item.AddressAL.RoadOrStreet;
                        sprAOPDetails_Sheet1.Cells[i, 5].Text = item.AddressAL.LocalityOrArea;
                        sprAOPDetails_Sheet1.Cells[i, 6].Text = item.AddressAL.CityOrTownOrDistrict;
                        sprAOPDetails_Sheet1.Cells[i, 7].Text = TPITRMod1.DecodeState(item.AddressAL.StateCode);
                        sprAOPDetails_Sheet1.Cells[i, 8].Value = TPITRMod1.GetCountryName(item.AddressAL.CountryCode) + "-" + Strings.Trim(item.AddressAL.CountryCode);
                        sprAOPDetails_Sheet1.Cells[i, 9].Text = Conversions.ToString(item.AddressAL.PinCode);
                        sprAOPDetails_Sheet1.Cells[i, 10].Value = item.AssesseInvestment;
                        i += 1;
                    }
                }
            }
        }

        private void ImportPartB_TI_TTI(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            txtSalIncome.Text = Conversions.ToString(ITR3.PartB_TI.Salaries);
            txtHPIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncomeFromHP);
            txtPGFromBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecBus);
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecifiedBus);
            txtBP115BBF.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfIncome115BBF);
            txtBusinessIncome.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.TotProfBusGain);
            txtSTCG15Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTerm15Per);
            txtSTCG30Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
            txtSTCGAppRate.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
            txtSTCGDTAARate.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
            txtTotalSTCG.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.TotalShortTerm);
            txtLTCG10Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.LongTerm.LongTerm10Per);
            txtLTCG20Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.LongTerm.LongTerm20Per);
            txtLTCGDTAARate.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
            txtLTCG.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.LongTerm.TotalLongTerm);
            txtCGIncome.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTermLongTermTotal);
            txtBTI4d.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.CapGains30Per115BBH);
            txtBTI4e.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.TotalCapGains);
            txtOtherIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse);
            txtIncSplRate.Text = Conversions.ToString(ITR3.PartB_TI.IncFromOS.IncChargblSplRate);
            txtRaceHorseIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncFromOS.FromOwnRaceHorse);
            txtTotalOtherSourceIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncFromOS.TotIncFromOS);
            txtTotal.Text = Conversions.ToString(ITR3.PartB_TI.TotalTI);
            txtLossesOfCurrentYear.Text = Conversions.ToString(ITR3.PartB_TI.CurrentYearLoss);
            txtBalanceAftSetOff.Text = Conversions.ToString(ITR3.PartB_TI.BalanceAfterSetoffLosses);
            txtBfLossesSetOff.Text = Conversions.ToString(ITR3.PartB_TI.BroughtFwdLossesSetoff);
            txtGrossTotalIncome.Text = Conversions.ToString(ITR3.PartB_TI.GrossTotalIncome);
            txtSplIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncChargeTaxSplRate111A112);
            txtDeductVIAI.Text = Conversions.ToString(ITR3.PartB_TI.DeductionsUndSchVIADtl.PartBchapterVIA);
            txtDeductVIAII.Text = Conversions.ToString(ITR3.PartB_TI.DeductionsUndSchVIADtl.PartCchapterVIA);
            txtDeductionChapVIA.Text = Conversions.ToString(ITR3.PartB_TI.DeductionsUndSchVIADtl.TotDeductUndSchVIA);
            txtDeduction10A.Text = Conversions.ToString(ITR3.PartB_TI.DeductionsUnder10Aor10AA);
            txtBalanceTotalIncome.Text = Conversions.ToString(ITR3.PartB_TI.TotalIncome);
            txtSchSITotalIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncChargeableTaxSplRates);
            txtAgriIncome.Text = Conversions.ToString(ITR3.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate);
            txtAggregateIncome.Text = Conversions.ToString(ITR3.PartB_TI.AggregateIncome);
            txtLossesOfCrYear.Text = Conversions.ToString(ITR3.PartB_TI.LossesOfCurrentYearCarriedFwd);
            txtDeemedTot115JC.Text = Conversions.ToString(ITR3.PartB_TI.DeemedIncomeUs115JC);
            txtdeemedIncome.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JC);
            txtDeemedSurcharge.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.SurchargeOnAboveCrore);
            txtdeemedEducation.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess);
            txtdeemedTax.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax);
            txtTaxDeferredPayableCY.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferredPayableCY);
            txtNormalRateTax.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRatesOnAggrInc);
            txtSplRateTax.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates);
            txtRebate.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgriInc);
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc);
            txtRebate87A.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Rebate87A);
            txtTaxPybleOnRebate.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnRebate);
            txtSurcharge25ofSIBeforeMarginal.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Surcharge25ofSIBeforeMarginal);
            txtSurchargeOnAboveCroreBeforeMarginal.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.SurchargeOnAboveCroreBeforeMarginal);
            txtSurcharge25per.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Surcharge25ofSI);
            txtSurcharge.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.SurchargeOnAboveCrore);
            txtTotSurcharge.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TotalSurcharge);
            txtEduCess.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.EducationCess);
            txtGrossTaxLiability.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.GrossTaxLiability);
            txtGrossTaxPayable.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable);
            txtTaxPaid115JD.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.CreditUS115JD);
            if ((object)ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay != null)
            {
                txtTaxInc17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17);
                txtTaxDeferred17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17);
            }
            txtTaxPayable115JD.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD);
            if ((object)ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief != null)
            {
                txtRelief89.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section89);
                txtRelief90.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
                txtRelief91.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
                txtTotalRelief.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
            }
            txtNetTaxLiability.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
            txtInt234A.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
            txtInt234B.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
            txtInt234C.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
            txtInt234F.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
            txtTotalInterest.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
            txtAggregateLiability.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);
            txtAdvTaxPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
            txtTDSPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.TDS);
            txtTCSPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.TCS);
            txtSATaxPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
            txtTotalTaxesPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
            txtTaxPayable.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.BalTaxPayable);

            int i = 0;

            if ((object)ITR3.PartB_TTI.Refund.BankAccountDtls != null)
            {
                cboBankFlag.Text = Conversions.ToString(Interaction.IIf(Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ITR3.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "Y", TextCompare: false) == 0, "Yes", "No"));
                if ((object)ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails != null)
                {
                    foreach (var banks in ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        if (i >= sprSchBA_Sheet1.RowCount - 1)
                            sprSchBA_Sheet1.RowCount += 1;
                        sprSchBA_Sheet1.Cells[i, 0].Text = banks.IFSCCode;
                        sprSchBA_Sheet1.Cells[i, 1].Text = banks.BankName;
                        sprSchBA_Sheet1.Cells[i, 2].Text = banks.BankAccountNo;
                        sprSchBA_Sheet1.Cells[i, 4].Value = banks.AccountType;

                        i = (short)unchecked(i + 1);
                    }
                }

                i = 0;
                if ((object)ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails != null)
                {
                    foreach (var banks in ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        if (i >= sprBankForeign_Sheet1.RowCount - 1)
                            sprBankForeign_Sheet1.RowCount += 1;
                        sprBankForeign_Sheet1.Cells[i, 0].Text = banks.SWIFTCode;
                        sprBankForeign_Sheet1.Cells[i, 1].Text = banks.BankName;
                        sprBankForeign_Sheet1.Cells[i, 3].Text = banks.IBAN;
                        sprBankForeign_Sheet1.Cells[i, 2].Text = TPITRMod1.GetCountryName(banks.CountryCode) + "-" + Strings.Trim(banks.CountryCode);

                        i = (short)unchecked(i + 1);
                    }
                }
            }

            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ITR3.PartB_TTI.AssetOutIndiaFlag, "YES", TextCompare: false) == 0)
            {
                cboYNOutsideIndia.Text = "Yes";
            }
            else
            {
                cboYNOutsideIndia.Text = "No";
            }

            i = 0;
            if ((object)ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr != null)
            {
                foreach (var Part in ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    if (i >= sprDirector_Sheet1.RowCount - 1)
                        sprDirector_Sheet1.RowCount += 1;
                    sprDirector_Sheet1.Cells[i, 0].Value = Part.NameOfCompany;
                    sprDirector_Sheet1.Cells[i, 1].Value = Part.CompanyType;
                    sprDirector_Sheet1.Cells[i, 2].Text = Part.PAN;
                    sprDirector_Sheet1.Cells[i, 3].Value = Part.SharesTypes;
                    sprDirector_Sheet1.Cells[i, 4].Text = Part.DIN;

                    i = (short)unchecked(i + 1);
                }
            }
        }
    }
}
