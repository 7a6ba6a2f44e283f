/*
 * Copies an already-parsed ITR-3 return object into this form's text boxes, combo boxes and spread
 * sheets, so a saved return can be shown and edited. ImportScheduleAL fills the asset and
 * liability grids. ImportPartB_TI_TTI fills the income totals, tax computation, taxes paid, refund
 * bank details, the outside-India answer and the director list. Both methods only read from the
 * object passed by ref and write to form controls. Each grid is filled from row 0 by a counter
 * that adds one row whenever it reaches the last row. Cells below the imported items are not
 * cleared here.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Fills the Schedule AL area from ITR3.ScheduleAL. The immovable-asset grid gets one row
        /// per entry, a fixed block of movable-asset cells is set, and the firm/AOP interest grid
        /// gets one row per entry. Nothing happens when ScheduleAL is null.
        /// </summary>
        private void ImportScheduleAL(ref ITR3JSon ITR3)
        {
            // Row index into sprImmovableAsset_Sheet1. It is a short incremented by one per asset,
            // starting at 0.
            short I2 = 0;
            if (!Information.IsNothing(ITR3.ScheduleAL))
            {
                I2 = 0;
                // The movable-asset cells and txtScheduleAL are also set inside this block. When
                // ImmovableDetails is null, those fields keep whatever they held before.
                if (!Information.IsNothing(ITR3.ScheduleAL.ImmovableDetails))
                {
                    foreach (var I in ITR3.ScheduleAL.ImmovableDetails)
                    {
                        {
                            var withBlock = sprImmovableAsset_Sheet1;
                            // This keeps one spare row below the data. For example, with RowCount
                            // 3, rows 0 and 1 are written as they are, but at I2 = 2 the test 2 >=
                            // 2 raises RowCount to 4 before row 2 is written.
                            if (I2 >= withBlock.RowCount - 1)
                            {
                                withBlock.RowCount = withBlock.RowCount + 1;
                            }

                            withBlock.Cells[I2, 0].Text = I.Description;
                            withBlock.Cells[I2, 1].Text = I.AddressAL.ResidenceNo;
                            withBlock.Cells[I2, 2].Text = I.AddressAL.ResidenceName;
                            withBlock.Cells[I2, 3].Text = I.AddressAL.RoadOrStreet;
                            withBlock.Cells[I2, 4].Text = I.AddressAL.LocalityOrArea;
                            withBlock.Cells[I2, 5].Text = I.AddressAL.CityOrTownOrDistrict;
                            // The state code is shown through TPITRMod1.DecodeState rather than as
                            // the raw code.
                            withBlock.Cells[I2, 6].Text = TPITRMod1.DecodeState(I.AddressAL.StateCode);
                            // The comparison is binary and case-sensitive, so only the exact
                            // string "91" takes the fixed "INDIA-91" label. Any other code is
                            // shown as the looked-up name, a hyphen and the trimmed code.
                            if (Operators.CompareString(I.AddressAL.CountryCode, "91", false) == 0)
                            {
                                withBlock.Cells[I2, 7].Text = "INDIA-91";
                            }
                            else
                            {
                                withBlock.Cells[I2, 7].Text = TPITRMod1.GetCountryName(I.AddressAL.CountryCode) + "-" + Strings.Trim(I.AddressAL.CountryCode);
                            }

                            // The PIN code is written first and then replaced by the ZIP code for
                            // any country other than "91". The column ends up holding PinCode for
                            // Indian addresses and ZipCode otherwise.
                            withBlock.Cells[I2, 8].Text = Conversions.ToString(I.AddressAL.PinCode);
                            if (Operators.CompareString(I.AddressAL.CountryCode, "91", false) != 0)
                            {
                                withBlock.Cells[I2, 8].Text = I.AddressAL.ZipCode;
                            }

                            withBlock.Cells[I2, 9].Text = Conversions.ToString(I.Amount);
                        }

                        I2 = (short)(I2 + 1);
                    }

                    if (!Information.IsNothing(ITR3.ScheduleAL.MovableAsset))
                    {
                        {
                            // The movable-asset sheet has fixed row positions in column 1. Rows
                            // 1–3 get jewellery, art and vehicles, and rows 5–9 get deposits,
                            // shares, insurance, loans and cash. Rows 0 and 4 are not written
                            // here.
                            var withBlock1 = sprSchAlMobable_Sheet1;
                            withBlock1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.DepositsInBank);
                            withBlock1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.SharesAndSecurities);
                            withBlock1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.InsurancePolicies);
                            withBlock1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.LoansAndAdvancesGiven);
                            withBlock1.Cells[9, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.CashInHand);
                            withBlock1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.JewelleryBullionEtc);
                            withBlock1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt);
                            withBlock1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts);
                        }
                    }

                    txtScheduleAL.Text = Conversions.ToString(ITR3.ScheduleAL.LiabilityInRelatAssets);
                }

                // The firm/AOP interest grid is filled whether or not ImmovableDetails was
                // present. It uses the counter i, reset to 0, instead of I2.
                if (!Information.IsNothing(ITR3.ScheduleAL.InterestHeldInaAsset))
                {
                    i = 0;
                    foreach (var I in ITR3.ScheduleAL.InterestHeldInaAsset)
                    {
                        {
                            var withBlock2 = sprAOPDetails_Sheet1;
                            // This uses the same spare-row growth rule as the immovable-asset
                            // grid: RowCount goes up by one when the index reaches the last row.
                            if (i >= withBlock2.RowCount - 1)
                            {
                                withBlock2.RowCount = withBlock2.RowCount + 1;
                            }

                            withBlock2.Cells[i, 0].Text = I.NameOfFirm;
                            withBlock2.Cells[i, 1].Text = I.PanOfFirm;
                            withBlock2.Cells[i, 2].Text = I.AddressAL.ResidenceNo;
                            withBlock2.Cells[i, 3].Text = I.AddressAL.ResidenceName;
                            withBlock2.Cells[i, 4].Text = I.AddressAL.RoadOrStreet;
                            withBlock2.Cells[i, 5].Text = I.AddressAL.LocalityOrArea;
                            withBlock2.Cells[i, 6].Text = I.AddressAL.CityOrTownOrDistrict;
                            withBlock2.Cells[i, 7].Text = TPITRMod1.DecodeState(I.AddressAL.StateCode);
                            // Unlike the immovable-asset grid, there is no "91" special case here.
                            // Every country is shown as GetCountryName(code) + "-" + the trimmed
                            // code, and it is set through Value rather than Text.
                            withBlock2.Cells[i, 8].Value = TPITRMod1.GetCountryName(I.AddressAL.CountryCode) + "-" + Strings.Trim(I.AddressAL.CountryCode);
                            // Only PinCode is written in this grid. ZipCode is never substituted
                            // for non-Indian addresses here.
                            withBlock2.Cells[i, 9].Text = Conversions.ToString(I.AddressAL.PinCode);
                            // AssesseInvestment is assigned through Value, so the cell receives
                            // the object as it is rather than a converted string.
                            withBlock2.Cells[i, 10].Value = I.AssesseInvestment;
                        }

                        i = i + 1;
                    }
                }
            }
        }

        /// <summary>
        /// Loads Part B-TI (total income) and Part B-TTI (tax liability, interest, taxes paid,
        /// refund banks), the outside-India flag and the director list into their controls. Each
        /// scalar is shown with Conversions.ToString. Only GrossTaxPay, TaxRelief, BankAccountDtls,
        /// its two bank lists and CompDirectorPrvYr are tested for null first. Every other nested
        /// section is read directly.
        /// </summary>
        private void ImportPartB_TI_TTI(ref ITR3JSon ITR3)
        {
            // Income heads are read in form order: salary, house property, then business profits
            // split into non-speculative, speculative, specified and 115BBF parts, with their
            // total.
            txtSalIncome.Text = Conversions.ToString(ITR3.PartB_TI.Salaries);
            txtHPIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncomeFromHP);
            txtPGFromBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecBus);
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecifiedBus);
            txtBP115BBF.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfIncome115BBF);
            txtBusinessIncome.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.TotProfBusGain);
            // Short-term gains are shown per rate bucket (15%, 20%, 30%, applicable rate, DTAA
            // rate) and then as their total. Long-term gains follow the same pattern below.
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
            // txtBTI4d and txtBTI4e receive the 115BBH gains at 30% and the overall capital-gains
            // total.
            txtBTI4d.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.CapGains30Per115BBH);
            txtBTI4e.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.TotalCapGains);
            txtOtherIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse);
            txtIncSplRate.Text = Conversions.ToString(ITR3.PartB_TI.IncFromOS.IncChargblSplRate);
            txtRaceHorseIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncFromOS.FromOwnRaceHorse);
            txtTotalOtherSourceIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncFromOS.TotIncFromOS);
            txtTotal.Text = Conversions.ToString(ITR3.PartB_TI.TotalTI);
            // These fields follow the set-off sequence from the return: current-year losses, the
            // balance after set-off, brought-forward losses set off, and then gross total income.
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
            // The deemed-income (115JC) tax block comes from
            // PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI, not from PartB_TI.
            txtdeemedIncome.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JC);
            txtDeemedSurcharge.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.SurchargeOnAboveCrore);
            txtdeemedEducation.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess);
            txtdeemedTax.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax);
            // GrossTaxPay is optional in the object. When it is null, txtTaxDeferredPayableCY,
            // txtTaxInc17 and txtTaxDeferred17 keep their previous contents.
            if (!Information.IsNothing(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay))
            {
                txtTaxDeferredPayableCY.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferredPayableCY);
            }

            // Normal-rate tax, special-rate tax, rebates, surcharges before and after marginal
            // relief, cess and gross liability are all copied as stored. None of them is
            // recalculated here.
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
            if (!Information.IsNothing(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay))
            {
                txtTaxInc17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17);
                txtTaxDeferred17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17);
            }

            txtTaxPayable115JD.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD);
            // The reliefs under sections 89, 90 and 91 and their total are only written when
            // TaxRelief is present.
            if (!Information.IsNothing(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief))
            {
                txtRelief89.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section89);
                txtRelief90.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
                txtRelief91.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
                txtTotalRelief.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
            }

            txtNetTaxLiability.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
            // The 234A, 234B and 234C interest, the 234F late fee and their total come from
            // IntrstPay.
            txtInt234A.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
            txtInt234B.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
            txtInt234C.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
            txtInt234F.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
            txtTotalInterest.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
            txtAggregateLiability.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);
            // Taxes paid (advance tax, TDS, TCS, self-assessment tax) and their total are followed
            // by the balance payable.
            txtAdvTaxPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
            txtTDSPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.TDS);
            txtTCSPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.TCS);
            txtSATaxPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
            txtTotalTaxesPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
            txtTaxPayable.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.BalTaxPayable);
            // This one counter is shared by the Indian bank, foreign bank and director grids. It
            // is reset to 0 before each grid so that every grid starts at row 0.
            short I2 = 0;
            // Refund itself is read without a null test. Only BankAccountDtls is checked before
            // the bank flag and both bank grids are filled.
            if (!Information.IsNothing(ITR3.PartB_TTI.Refund.BankAccountDtls))
            {
                // Only an exact, case-sensitive "Y" shows "Yes". Any other flag value shows "No".
                cboBankFlag.Text = Conversions.ToString(Interaction.IIf(Strings.StrComp(ITR3.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "Y", Microsoft.VisualBasic.Constants.vbBinaryCompare) == 0, "Yes", "No"));

                if (!Information.IsNothing(ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
                {
                    foreach (var I in ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        {
                            var withBlock3 = sprSchBA_Sheet1;
                            // The Indian bank grid grows with the same spare-row rule as the
                            // Schedule AL grids.
                            if (I2 >= withBlock3.RowCount - 1)
                            {
                                withBlock3.RowCount = withBlock3.RowCount + 1;
                            }

                            withBlock3.Cells[I2, 0].Text = I.IFSCCode;
                            withBlock3.Cells[I2, 1].Text = I.BankName;
                            withBlock3.Cells[I2, 2].Text = I.BankAccountNo;
                            // UseForRefund and AccountType are set through Value, while IFSC, bank
                            // name and account number go in as Text.
                            withBlock3.Cells[I2, 3].Value = I.UseForRefund;
                            withBlock3.Cells[I2, 4].Value = I.AccountType;
                        }

                        I2 = (short)(I2 + 1);
                    }
                }

                I2 = 0;
                if (!Information.IsNothing(ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
                {
                    // Foreign bank rows are written in column order 0, 1, 3, 2. Column 2 holds the
                    // country as name + "-" + trimmed code, and column 3 holds the IBAN.
                    foreach (var I in ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        {
                            var withBlock4 = sprBankForeign_Sheet1;
                            if (I2 >= withBlock4.RowCount - 1)
                            {
                                withBlock4.RowCount = withBlock4.RowCount + 1;
                            }

                            withBlock4.Cells[I2, 0].Text = I.SWIFTCode;
                            withBlock4.Cells[I2, 1].Text = I.BankName;
                            withBlock4.Cells[I2, 3].Text = I.IBAN;
                            withBlock4.Cells[I2, 2].Text = TPITRMod1.GetCountryName(I.CountryCode) + "-" + Strings.Trim(I.CountryCode);
                        }

                        I2 = (short)(I2 + 1);
                    }
                }
            }

            // The flag must equal "YES" exactly, since the binary comparison is case-sensitive.
            // Any other value, including "Yes", sets the combo to "No".
            if (Operators.CompareString(ITR3.PartB_TTI.AssetOutIndiaFlag, "YES", false) == 0)
            {
                cboYNOutsideIndia.Text = "Yes";
            }
            else
            {
                cboYNOutsideIndia.Text = "No";
            }

            I2 = 0;
            // Director details come from PartA_GEN1.FilingStatus. Only CompDirectorPrvYr is tested
            // for null before its CompDirectorPrvYrDtls list is iterated.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
            {
                foreach (var I in ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    {
                        var withBlock5 = sprDirector_Sheet1;
                        if (I2 >= withBlock5.RowCount - 1)
                        {
                            withBlock5.RowCount = withBlock5.RowCount + 1;
                        }

                        // Company name, company type and share type are set through Value. PAN and
                        // DIN are set as Text.
                        withBlock5.Cells[I2, 0].Value = I.NameOfCompany;
                        withBlock5.Cells[I2, 1].Value = I.CompanyType;
                        withBlock5.Cells[I2, 2].Text = I.PAN;
                        withBlock5.Cells[I2, 3].Value = I.SharesTypes;
                        withBlock5.Cells[I2, 4].Text = I.DIN;
                    }

                    I2 = (short)(I2 + 1);
                }
            }
        }
    }
}
