/*
 * Copies a deserialized ITR3 return object into the form's controls: Schedule AL assets and
 * liabilities, Part B income and tax figures, refund bank accounts, the assets-outside-India
 * answer and company directorships. Scalar amounts go into text boxes through
 * Conversions.ToString. Repeating groups go into FarPoint spread sheets, one item per row starting
 * at row 0. Each sheet grows by one row whenever the next index reaches its last row, so the row
 * after the last written item stays blank. State codes are turned into names by
 * TPITRMod1.DecodeState, and country codes are shown as the name from TPITRMod1.GetCountryName
 * followed by "-" and the trimmed code.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {



        /// <summary>
        /// Fills the immovable-asset sheet, the movable-asset cells, the liability text box and the
        /// firm/AOP interest sheet from ITR3.ScheduleAL. Nothing is written when ScheduleAL is
        /// null. Inside it, the ImmovableDetails, MovableAsset and InterestHeldInaAsset parts are
        /// each skipped when null. Rows are overwritten from row 0, and existing rows beyond the
        /// imported count are not cleared here.
        /// </summary>
        private void ImportScheduleAL(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Short row counter for the immovable-asset sheet; it is local and separate from the
            // form field this.i used for the interest sheet below.
            System.Int16 i = 0;
            if (!Information.IsNothing(ITR3.ScheduleAL))
            {
                i = 0;
                if (!Information.IsNothing(ITR3.ScheduleAL.ImmovableDetails))
                {
                    foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleALJson.ImmovableDetailsJson ImmovableDetails in ITR3.ScheduleAL.ImmovableDetails)
                    {
                        // Growth rule that keeps one spare row at the bottom: with RowCount 3,
                        // items 0 and 1 fit, and item 2 makes 2 >= 2 true, so RowCount becomes 4
                        // before row 2 is written; five items end with RowCount 6.
                        if (i >= (sprImmovableAsset_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsheetView = sprImmovableAsset_Sheet1;
                            argsheetView.RowCount = (System.Int32)(argsheetView.RowCount + 1);
                        }
                        // Columns 0 to 9 hold the description, the five address parts, the state,
                        // the country, the PIN or ZIP, and the amount, in that order.
                        sprImmovableAsset_Sheet1.Cells[i, 0].Text = ImmovableDetails.Description;
                        sprImmovableAsset_Sheet1.Cells[i, 1].Text = ImmovableDetails.AddressAL.ResidenceNo;
                        sprImmovableAsset_Sheet1.Cells[i, 2].Text = ImmovableDetails.AddressAL.ResidenceName;
                        sprImmovableAsset_Sheet1.Cells[i, 3].Text = ImmovableDetails.AddressAL.RoadOrStreet;
                        sprImmovableAsset_Sheet1.Cells[i, 4].Text = ImmovableDetails.AddressAL.LocalityOrArea;
                        sprImmovableAsset_Sheet1.Cells[i, 5].Text = ImmovableDetails.AddressAL.CityOrTownOrDistrict;
                        // The state column shows the decoded name from TPITRMod1.DecodeState, not
                        // the raw StateCode.
                        sprImmovableAsset_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(ImmovableDetails.AddressAL.StateCode);
                        // Only the exact string "91" is written as the fixed text "INDIA-91"
                        // without a lookup; any other code becomes the looked-up name plus "-"
                        // plus the trimmed code, for example code " 1" gives the name for it
                        // followed by "-1".
                        if (ImmovableDetails.AddressAL.CountryCode == "91")
                            sprImmovableAsset_Sheet1.Cells[i, 7].Text = "INDIA-91";
                        else
                            sprImmovableAsset_Sheet1.Cells[i, 7].Text = Conversions.ToString(TPITRMod1.GetCountryName(ImmovableDetails.AddressAL.CountryCode)) + "-" + Strings.Trim(ImmovableDetails.AddressAL.CountryCode);
                        // Column 8 first receives PinCode and is overwritten with ZipCode for
                        // non-"91" countries, so it holds the PIN for India and the ZIP for
                        // everyone else.
                        sprImmovableAsset_Sheet1.Cells[i, 8].Text = Conversions.ToString(ImmovableDetails.AddressAL.PinCode);
                        if (ImmovableDetails.AddressAL.CountryCode != "91")
                            sprImmovableAsset_Sheet1.Cells[i, 8].Text = Conversions.ToString(ImmovableDetails.AddressAL.ZipCode);
                        sprImmovableAsset_Sheet1.Cells[i, 9].Text = Conversions.ToString(ImmovableDetails.Amount);
                        // The unchecked cast back to Int16 wraps past 32767 instead of throwing.
                        i =(System.Int16)unchecked(i + 1);
                    }
                }
                if (!Information.IsNothing(ITR3.ScheduleAL.MovableAsset))
                {
                    // Movable assets fill fixed cells in column 1: bank, shares, insurance, loans
                    // and cash go to rows 5 to 9, and jewellery, art and vehicles go to rows 1 to
                    // 3. Rows 0 and 4 are not written here.
                    sprSchAlMobable_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.DepositsInBank);
                    sprSchAlMobable_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.SharesAndSecurities);
                    sprSchAlMobable_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.InsurancePolicies);
                    sprSchAlMobable_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.LoansAndAdvancesGiven);
                    sprSchAlMobable_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.CashInHand);
                    sprSchAlMobable_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.JewelleryBullionEtc);
                    sprSchAlMobable_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt);
                    sprSchAlMobable_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts);
                }
                // Sits outside the MovableAsset check, so the liability total is written whenever
                // ScheduleAL itself exists.
                txtScheduleAL.Text = Conversions.ToString(ITR3.ScheduleAL.LiabilityInRelatAssets);
                if (!Information.IsNothing(ITR3.ScheduleAL.InterestHeldInaAsset))
                {
                    // Uses the form field i rather than the local counter. After the loop the
                    // field holds the number of interest rows written, and that value stays on the
                    // form after the call.
                    this.i = 0;
                    foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleALJson.InterestHeldInaAssetJson InterestHeldInaAsset in ITR3.ScheduleAL.InterestHeldInaAsset)
                    {
                        // Same one-spare-row growth rule as the immovable sheet, applied to the
                        // AOP/firm sheet.
                        if (this.i >= (sprAOPDetails_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsheetView1 = sprAOPDetails_Sheet1;
                            argsheetView1.RowCount = (System.Int32)(argsheetView1.RowCount + 1);
                        }
                        sprAOPDetails_Sheet1.Cells[this.i, 0].Text = InterestHeldInaAsset.NameOfFirm;
                        sprAOPDetails_Sheet1.Cells[this.i, 1].Text = InterestHeldInaAsset.PanOfFirm;
                        sprAOPDetails_Sheet1.Cells[this.i, 2].Text = InterestHeldInaAsset.AddressAL.ResidenceNo;
                        sprAOPDetails_Sheet1.Cells[this.i, 3].Text = InterestHeldInaAsset.AddressAL.ResidenceName;
                        sprAOPDetails_Sheet1.Cells[this.i, 4].Text = InterestHeldInaAsset.AddressAL.RoadOrStreet;
                        sprAOPDetails_Sheet1.Cells[this.i, 5].Text = InterestHeldInaAsset.AddressAL.LocalityOrArea;
                        sprAOPDetails_Sheet1.Cells[this.i, 6].Text = InterestHeldInaAsset.AddressAL.CityOrTownOrDistrict;
                        sprAOPDetails_Sheet1.Cells[this.i, 7].Text = TPITRMod1.DecodeState(InterestHeldInaAsset.AddressAL.StateCode);
                        // Unlike the immovable-asset address, there is no "91" special case here.
                        // India is shown as the looked-up name plus "-91", and the result is set
                        // through Value instead of Text.
                        sprAOPDetails_Sheet1.Cells[this.i, 8].Value = TPITRMod1.GetCountryName(InterestHeldInaAsset.AddressAL.CountryCode) + "-" + Strings.Trim(InterestHeldInaAsset.AddressAL.CountryCode);
                        // Only PinCode is written for these rows; ZipCode is not used, whatever
                        // the country.
                        sprAOPDetails_Sheet1.Cells[this.i, 9].Text = Conversions.ToString(InterestHeldInaAsset.AddressAL.PinCode);
                        // The investment is assigned through Value, so the cell receives the
                        // object itself rather than its text form.
                        sprAOPDetails_Sheet1.Cells[this.i, 10].Value = InterestHeldInaAsset.AssesseInvestment;
                        // The increment is checked, so it throws OverflowException if the field
                        // ever overflows, unlike the unchecked Int16 counters.
                        this.i = checked(this.i + 1);
                    }
                }
            }
        }

        /// <summary>
        /// Writes Part B total income (PartB_TI) and tax computation (PartB_TTI) figures into text
        /// boxes. It then fills the domestic and foreign refund bank sheets, the
        /// assets-outside-India combo and the directorship sheet. Only GrossTaxPay, TaxRelief,
        /// BankAccountDtls with its two lists, and CompDirectorPrvYr are tested with
        /// Information.IsNothing before use. The other sections are read directly.
        /// </summary>
        private void ImportPartB_TI_TTI(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Income heads are written in the order they are totalled: salary, house property,
            // business parts and total, capital gains, other sources, then the overall total.
            txtSalIncome.Text = Conversions.ToString(ITR3.PartB_TI.Salaries);
            txtHPIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncomeFromHP);
            txtPGFromBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecBus);
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecifiedBus);
            txtBP115BBF.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfIncome115BBF);
            txtBusinessIncome.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.TotProfBusGain);
            // Short-term gains are split by rate bucket: 20%, 30%, applicable rate and DTAA rate,
            // followed by their total. Long-term gains follow with the 12.5% and DTAA buckets and
            // their total.
            txtSTCG20Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTerm20Per);
            txtSTCG30Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
            txtSTCGAppRate.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
            txtSTCGDTAARate.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
            txtTotalSTCG.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.ShortTerm.TotalShortTerm);
            txtLTCG125Per.Text = Conversions.ToString(ITR3.PartB_TI.CapGain.LongTerm.LongTerm12_5Per);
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
            // Set-off and deduction figures come next: current-year losses, balance after set-off,
            // brought-forward losses, gross total income, special-rate income and the Chapter VI-A
            // deductions.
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
            // Deemed-income tax under section 115JC is shown with its surcharge, cess and total,
            // taken from TaxPayableOnDeemedTI.
            txtdeemedIncome.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JC);
            txtDeemedSurcharge.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.SurchargeOnAboveCrore);
            txtdeemedEducation.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess);
            txtdeemedTax.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax);
            // GrossTaxPay is tested here and again further down. When it is null, the deferred-tax
            // boxes keep whatever text they already had rather than being cleared.
            if (!Information.IsNothing(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay))
                txtTaxDeferredPayableCY.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferredPayableCY);
            // Normal-rate tax, special-rate tax, the agricultural-income rebate, the 87A rebate,
            // surcharges before and after marginal relief, cess and gross liability are copied
            // straight from TaxPayableOnTI.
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
            // Second GrossTaxPay check, guarding the two section 17 tax boxes.
            if (!Information.IsNothing(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay))
            {
                txtTaxInc17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17);
                txtTaxDeferred17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17);
            }
            txtTaxPayable115JD.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD);
            // When TaxRelief is null, the section 89, 90 and 91 boxes and the total relief box are
            // left unchanged.
            if (!Information.IsNothing(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief))
            {
                txtRelief89.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section89);
                txtRelief90.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
                txtRelief91.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
                txtTotalRelief.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
            }
            txtNetTaxLiability.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
            // Interest under sections 234A, 234B and 234C, plus the 234F and 234I fees and their
            // total, are read from IntrstPay without a null test on it.
            txtInt234A.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
            txtInt234B.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
            txtInt234C.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
            txtInt234F.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
            txtInt234I.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.FeeFurnish234I);
            txtTotalInterest.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
            txtAggregateLiability.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);
            // Taxes paid are copied as advance tax, TDS, TCS, self-assessment tax and their total,
            // followed by the balance payable.
            txtAdvTaxPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
            txtTDSPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.TDS);
            txtTCSPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.TCS);
            txtSATaxPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
            txtTotalTaxesPaid.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
            txtTaxPayable.Text = Conversions.ToString(ITR3.PartB_TTI.TaxPaid.BalTaxPayable);
            // One counter is reused for three sheets: the domestic banks, the foreign banks and
            // the directorships. It is reset to 0 before each list so every sheet starts at row 0.
            System.Int16 i = 0;
            if (!Information.IsNothing(ITR3.PartB_TTI.Refund.BankAccountDtls))
            {
                // Only the exact flag "Y" shows "Yes"; any other value, including null, shows
                // "No".
                cboBankFlag.Text = Conversions.ToString(Interaction.IIf(ITR3.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag == "Y", "Yes", "No"));
                if (!Information.IsNothing(ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
                {
                    foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.BankDetailTypeJson AddtnlBankDetails in ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        // Same one-spare-row growth rule as the Schedule AL sheets, applied to the
                        // domestic bank sheet.
                        if (i >= (sprSchBA_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsheetView = sprSchBA_Sheet1;
                            argsheetView.RowCount = (System.Int32)(argsheetView.RowCount + 1);
                        }
                        sprSchBA_Sheet1.Cells[i, 0].Text = AddtnlBankDetails.IFSCCode;
                        sprSchBA_Sheet1.Cells[i, 1].Text = AddtnlBankDetails.BankName;
                        sprSchBA_Sheet1.Cells[i, 2].Text = AddtnlBankDetails.BankAccountNo;
                        // The refund choice and the account type are assigned through Value, so
                        // the cells receive the raw values rather than converted text.
                        sprSchBA_Sheet1.Cells[i, 3].Value = AddtnlBankDetails.UseForRefund;
                        sprSchBA_Sheet1.Cells[i, 4].Value = AddtnlBankDetails.AccountType;
                        i =(System.Int16)unchecked(i + 1);
                    }
                }
                // Without this reset, the foreign bank rows would start below the last domestic
                // bank index.
                i = 0;
                // Foreign bank rows are only reached when BankAccountDtls is non-null, because
                // this check sits inside that block.
                if (!Information.IsNothing(ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
                {
                    foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.ForeignBankDetailsJson ForeignBankDetails in ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        if (i >= (sprBankForeign_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsheetView = sprBankForeign_Sheet1;
                            argsheetView.RowCount = (System.Int32)(argsheetView.RowCount + 1);
                        }
                        sprBankForeign_Sheet1.Cells[i, 0].Text = ForeignBankDetails.SWIFTCode;
                        sprBankForeign_Sheet1.Cells[i, 1].Text = ForeignBankDetails.BankName;
                        // IBAN goes to column 3 and the country to column 2. The write order does
                        // not matter, since each cell is addressed directly.
                        sprBankForeign_Sheet1.Cells[i, 3].Text = ForeignBankDetails.IBAN;
                        // The foreign bank country has no "91" special case; it is always the
                        // looked-up name plus "-" plus the trimmed code.
                        sprBankForeign_Sheet1.Cells[i, 2].Text = Conversions.ToString(TPITRMod1.GetCountryName(ForeignBankDetails.CountryCode)) + "-" + Strings.Trim(ForeignBankDetails.CountryCode);
                        i =(System.Int16)unchecked(i + 1);
                    }
                }
            }
            // The comparison is exact and case-sensitive, so only "YES" selects "Yes". Values such
            // as "Yes", "Y" or null give "No".
            if (ITR3.PartB_TTI.AssetOutIndiaFlag == "YES")
                cboYNOutsideIndia.Text = "Yes";
            else
                cboYNOutsideIndia.Text = "No";
            // Resets the shared counter so the directorship rows start at row 0.
            i = 0;
            // Directorship rows come from PartA_GEN1.FilingStatus, even though the rest of this
            // method reads Part B. The loop runs only when the CompDirectorPrvYr container exists.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
            {
                foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.CompDirectorPrvYrDtlsJSon CompDirectorPrvYrDtls in ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    // Same one-spare-row growth rule, applied to the directorship sheet.
                    if (i >= (sprDirector_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView argsheetView = sprDirector_Sheet1;
                        argsheetView.RowCount = (System.Int32)(argsheetView.RowCount + 1);
                    }
                    // Company name, company type and share type are assigned through Value, while
                    // PAN and DIN go in as Text.
                    sprDirector_Sheet1.Cells[i, 0].Value = CompDirectorPrvYrDtls.NameOfCompany;
                    sprDirector_Sheet1.Cells[i, 1].Value = CompDirectorPrvYrDtls.CompanyType;
                    sprDirector_Sheet1.Cells[i, 2].Text = CompDirectorPrvYrDtls.PAN;
                    sprDirector_Sheet1.Cells[i, 3].Value = CompDirectorPrvYrDtls.SharesTypes;
                    sprDirector_Sheet1.Cells[i, 4].Text = CompDirectorPrvYrDtls.DIN;
                    i =(System.Int16)unchecked(i + 1);
                }
            }
        }


    }
}
