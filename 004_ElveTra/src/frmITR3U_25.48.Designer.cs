using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using BriteRex.API21;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private void ImportScheduleAL(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short i;
            if (Information.IsNothing(ITR3.ScheduleAL) == false)
            {
                i = (short)0;
                if (Information.IsNothing(ITR3.ScheduleAL.ImmovableDetails) == false)
                {
                    foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleALJson.ImmovableDetailsJson item in ITR3.ScheduleAL.ImmovableDetails)
                    {
                        BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleALJson.ImmovableDetailsJson immovable = item;
                        if ((int)i >= checked(sprImmovableAsset_Sheet1.RowCount - 1))
                        {
                            SheetView sheetView = sprImmovableAsset_Sheet1;
                            sheetView.RowCount = checked(sheetView.RowCount + 1);
                        }

                        sprImmovableAsset_Sheet1.Cells[(int)i, 0].Text = immovable.Description;
                        sprImmovableAsset_Sheet1.Cells[(int)i, 1].Text = immovable.AddressAL.ResidenceNo;
                        sprImmovableAsset_Sheet1.Cells[(int)i, 2].Text = immovable.AddressAL.ResidenceName;
                        sprImmovableAsset_Sheet1.Cells[(int)i, 3].Text = immovable.AddressAL.RoadOrStreet;
                        sprImmovableAsset_Sheet1.Cells[(int)i, 4].Text = immovable.AddressAL.LocalityOrArea;
                        sprImmovableAsset_Sheet1.Cells[(int)i, 5].Text = immovable.AddressAL.CityOrTownOrDistrict;
                        sprImmovableAsset_Sheet1.Cells[(int)i, 6].Text = TPITRMod1.DecodeState(immovable.AddressAL.StateCode);
                        if (Operators.CompareString(immovable.AddressAL.CountryCode, "91", false) == 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[(int)i, 7].Text = "INDIA-91";
                        }
                        else
                        {
                            sprImmovableAsset_Sheet1.Cells[(int)i, 7].Text = TPITRMod1.GetCountryName(immovable.AddressAL.CountryCode) + "-" + Strings.Trim(immovable.AddressAL.CountryCode);
                        }

                        sprImmovableAsset_Sheet1.Cells[(int)i, 8].Text = Conversions.ToString(immovable.AddressAL.PinCode);
                        if (Operators.CompareString(immovable.AddressAL.CountryCode, "91", false) != 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[(int)i, 8].Text = immovable.AddressAL.ZipCode;
                        }

                        sprImmovableAsset_Sheet1.Cells[(int)i, 9].Text = Conversions.ToString(immovable.Amount);
                        i = checked((short)((int)i + 1));
                    }
                    if (Information.IsNothing(ITR3.ScheduleAL.MovableAsset) == false)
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

                if (Information.IsNothing(ITR3.ScheduleAL.InterestHeldInaAsset) == false)
                {
                    i = (short)0;
                    foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleALJson.InterestHeldInaAssetJson item in ITR3.ScheduleAL.InterestHeldInaAsset)
                    {
                        BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleALJson.InterestHeldInaAssetJson interest = item;
                        if ((int)i >= checked(sprAOPDetails_Sheet1.RowCount - 1))
                        {
                            SheetView sheetView2 = sprAOPDetails_Sheet1;
                            sheetView2.RowCount = checked(sheetView2.RowCount + 1);
                        }

                        sprAOPDetails_Sheet1.Cells[(int)i, 0].Text = interest.NameOfFirm;
                        sprAOPDetails_Sheet1.Cells[(int)i, 1].Text = interest.PanOfFirm;
                        sprAOPDetails_Sheet1.Cells[(int)i, 2].Text = interest.AddressAL.ResidenceNo;
                        sprAOPDetails_Sheet1.Cells[(int)i, 3].Text = interest.AddressAL.ResidenceName;
                        sprAOPDetails_Sheet1.Cells[(int)i, 4].Text = interest.AddressAL.RoadOrStreet;
                        sprAOPDetails_Sheet1.Cells[(int)i, 5].Text = interest.AddressAL.LocalityOrArea;
                        sprAOPDetails_Sheet1.Cells[(int)i, 6].Text = interest.AddressAL.CityOrTownOrDistrict;
                        sprAOPDetails_Sheet1.Cells[(int)i, 7].Text = TPITRMod1.DecodeState(interest.AddressAL.StateCode);
                        sprAOPDetails_Sheet1.Cells[(int)i, 8].Value = TPITRMod1.GetCountryName(interest.AddressAL.CountryCode) + "-" + Strings.Trim(interest.AddressAL.CountryCode);
                        sprAOPDetails_Sheet1.Cells[(int)i, 9].Text = Conversions.ToString(interest.AddressAL.PinCode);
                        sprAOPDetails_Sheet1.Cells[(int)i, 10].Value = interest.AssesseInvestment;
                        i = checked((short)((int)i + 1));

                    }
                }


            }
        }


        private void ImportPartB_TI_TTI(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            blnDoNotRoundChallan = true;
            txtSalIncome.Text = Conversions.ToString(ITR3.PartB_TI.Salaries);
            txtHPIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncomeFromHP);
            txtPGFromBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecBus);
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecifiedBus);
            txtBP115BBF.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfIncome115BBF);
            txtBusinessIncome.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.TotProfBusGain);
            txtSTCG15Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTerm15Per);
            txtSTCG20Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTerm20Per);
            txtSTCG30Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
            txtSTCGAppRate.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
            txtSTCGDTAARate.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
            txtTotalSTCG.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.TotalShortTerm);
            txtLTCG10Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.LongTerm.LongTerm10Per);
            txtLTCG125Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.LongTerm.LongTerm12_5Per);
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
            if (Information.IsNothing(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay) == false)
            {
                txtTaxDeferredPayableCY.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferredPayableCY);
            }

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
            if (Information.IsNothing(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay) == false)
            {
                txtTaxInc17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17);
                txtTaxDeferred17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17);
            }

            txtTaxPayable115JD.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD);
            if (Information.IsNothing(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief) == false)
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
            short i = (short)0;
            if (Information.IsNothing(ITR3.PartB_TTI.Refund.BankAccountDtls) == false)
            {
                cboBankFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "Y", false) == 0, "Yes", "No"));
                if (Information.IsNothing(ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails) == false)
                {
                    foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.BankDetailTypeJson item in ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.BankDetailTypeJson bank = item;
                        if ((int)i >= checked(sprSchBA_Sheet1.RowCount - 1))
                        {
                            SheetView sheetView = sprSchBA_Sheet1;
                            sheetView.RowCount = checked(sheetView.RowCount + 1);
                        }

                        sprSchBA_Sheet1.Cells[(int)i, 0].Text = bank.IFSCCode;
                        sprSchBA_Sheet1.Cells[(int)i, 1].Text = bank.BankName;
                        sprSchBA_Sheet1.Cells[(int)i, 2].Text = bank.BankAccountNo;
                        sprSchBA_Sheet1.Cells[(int)i, 3].Value = bank.UseForRefund;
                        sprSchBA_Sheet1.Cells[(int)i, 4].Value = bank.AccountType;
                        i = checked((short)((int)i + 1));

                    }
                }
                i = (short)0;
                if (Information.IsNothing(ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails) == false)
                {
                    foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.ForeignBankDetailsJson item in ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        BriteRex.API21.ITR3U_25MainJson.ITRJSon.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.ForeignBankDetailsJson foreignBank = item;
                        if ((int)i >= checked(sprBankForeign_Sheet1.RowCount - 1))
                        {
                            SheetView sheetView2 = sprBankForeign_Sheet1;
                            sheetView2.RowCount = checked(sheetView2.RowCount + 1);
                        }

                        sprBankForeign_Sheet1.Cells[(int)i, 0].Text = foreignBank.SWIFTCode;
                        sprBankForeign_Sheet1.Cells[(int)i, 1].Text = foreignBank.BankName;
                        sprBankForeign_Sheet1.Cells[(int)i, 3].Text = foreignBank.IBAN;
                        sprBankForeign_Sheet1.Cells[(int)i, 2].Text = TPITRMod1.GetCountryName(foreignBank.CountryCode) + "-" + Strings.Trim(foreignBank.CountryCode);
                        i = checked((short)((int)i + 1));
                    }
                }
            }
            if (Operators.CompareString(ITR3.PartB_TTI.AssetOutIndiaFlag, "YES", false) == 0)
            {
                cboYNOutsideIndia.Text = "Yes";
            }
            else
            {
                cboYNOutsideIndia.Text = "No";
            }
            i = (short)0;
            if (Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr) == false)
            {
                foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.CompDirectorPrvYrDtlsJSon item in ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    BriteRex.API21.ITR3U_25MainJson.ITRJSon.CompDirectorPrvYrDtlsJSon director = item;
                    if ((int)i >= checked(sprDirector_Sheet1.RowCount - 1))
                    {
                        SheetView sheetView3 = sprDirector_Sheet1;
                        sheetView3.RowCount = checked(sheetView3.RowCount + 1);
                    }

                    sprDirector_Sheet1.Cells[(int)i, 0].Value = director.NameOfCompany;
                    sprDirector_Sheet1.Cells[(int)i, 1].Value = director.CompanyType;
                    sprDirector_Sheet1.Cells[(int)i, 2].Text = director.PAN;
                    sprDirector_Sheet1.Cells[(int)i, 3].Value = director.SharesTypes;
                    sprDirector_Sheet1.Cells[(int)i, 4].Text = director.DIN;
                    i = checked((short)((int)i + 1));
                }
            }
        }
    }
}
