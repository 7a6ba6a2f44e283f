/*
 * Two private form methods copy an already parsed ITR-3 return object into the form's controls:
 * text boxes, combo boxes and FarPoint Spread sheets. ImportScheduleAL fills the immovable-asset
 * grid, the movable-asset cells, the liability box and the interest-held grid. ImportPartB_TI_TTI
 * fills the income and tax-computation boxes, then the domestic and foreign bank grids, the
 * outside-India combo and the director grid. Every grid loop uses the same pattern: a counter
 * starts at row 0 and the sheet grows by one row whenever the counter reaches its last row. Most
 * values are written through Conversions.ToString, and countries are shown as name, hyphen,
 * trimmed code.
 */
using System;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon.PartB_TTIJson;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleALJson;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon.PartB_TTIJson.RefundJSon.BankAccountDtlsJson;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR3_24 : System.Windows.Forms.Form
        {
	        /// <summary>
	        /// ITR3 is passed by reference but is only read here. Each grid is filled from row 0
	        /// downward, and cells are overwritten rather than cleared first.
	        /// </summary>
	        private void ImportScheduleAL(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
			{
				// A missing schedule skips the whole method, so none of the asset controls are
				// touched.
				if (!(ITR3.ScheduleAL == null))
				{
					// This one counter serves both grids in the method and is reset to 0 before
					// the second grid is filled.
					short RowCounter = 0;
					if (!(ITR3.ScheduleAL.ImmovableDetails == null))
					{
						foreach (var ImmovableDetailsJson in ITR3.ScheduleAL.ImmovableDetails)
						{
							// The sheet grows whenever the counter reaches its last row, so one
							// blank row always stays after the data. For example, with RowCount 3,
							// rows 0 and 1 are written as they are; at row 2 the test 2 >= 2 holds
							// and RowCount becomes 4. With RowCount 0 the test 0 >= -1 holds, so
							// the sheet grows before the first write.
							if (RowCounter >= (sprImmovableAsset_Sheet1.RowCount - 1))
							{
								// sv is only a second reference to the same sheet, so raising its
								// RowCount resizes sprImmovableAsset_Sheet1 itself.
								SheetView sv = sprImmovableAsset_Sheet1;
								sv.RowCount += 1;
							}

							// AddressAL is read without a null check on this and the following
							// lines, so an item without an address throws NullReferenceException
							// and stops the import with earlier rows already written.
							sprImmovableAsset_Sheet1.Cells[RowCounter, 0].Text = ImmovableDetailsJson.Description;
							sprImmovableAsset_Sheet1.Cells[RowCounter, 1].Text = ImmovableDetailsJson.AddressAL.ResidenceNo;
							sprImmovableAsset_Sheet1.Cells[RowCounter, 2].Text = ImmovableDetailsJson.AddressAL.ResidenceName;
							sprImmovableAsset_Sheet1.Cells[RowCounter, 3].Text = ImmovableDetailsJson.AddressAL.RoadOrStreet;
							sprImmovableAsset_Sheet1.Cells[RowCounter, 4].Text = ImmovableDetailsJson.AddressAL.LocalityOrArea;
							sprImmovableAsset_Sheet1.Cells[RowCounter, 5].Text = ImmovableDetailsJson.AddressAL.CityOrTownOrDistrict;
							sprImmovableAsset_Sheet1.Cells[RowCounter, 6].Text = TPITRMod1.DecodeState(ImmovableDetailsJson.AddressAL.StateCode);

							// CompareString with false compares exactly, so only the string "91"
							// gets the fixed INDIA label. Any other code is looked up by name and
							// has its spaces trimmed, so a code "7 " is shown as the name followed
							// by "-7".
							if (Operators.CompareString(ImmovableDetailsJson.AddressAL.CountryCode, "91", false) == 0)
							{
								sprImmovableAsset_Sheet1.Cells[RowCounter, 7].Text = "INDIA-91";
							}
							else
							{
								sprImmovableAsset_Sheet1.Cells[RowCounter, 7].Text = TPITRMod1.GetCountryName(ImmovableDetailsJson.AddressAL.CountryCode) + "-" + Strings.Trim(ImmovableDetailsJson.AddressAL.CountryCode);
							}

							// The PIN is written first and overwritten just below for non-"91"
							// codes. Column 8 therefore ends up holding the PIN for "91" and the
							// ZIP code for every other country.
							sprImmovableAsset_Sheet1.Cells[RowCounter, 8].Text = Conversions.ToString(ImmovableDetailsJson.AddressAL.PinCode);
							if (Operators.CompareString(ImmovableDetailsJson.AddressAL.CountryCode, "91", false) != 0)
							{
								sprImmovableAsset_Sheet1.Cells[RowCounter, 8].Text = ImmovableDetailsJson.AddressAL.ZipCode;
							}

							sprImmovableAsset_Sheet1.Cells[RowCounter, 9].Text = Conversions.ToString(ImmovableDetailsJson.Amount);
							RowCounter += 1;
						}

						// This block and the liability line sit inside the ImmovableDetails check,
						// so movable assets and the liability figure load only when the immovable
						// list is present.
						if (!(ITR3.ScheduleAL.MovableAsset == null))
						{
							// Each movable value goes to column 1 of a fixed row: rows 5 to 9
							// first, then rows 1 to 3. Rows 0 and 4 are never written here.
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
					// This check does not depend on ImmovableDetails, so interest-held rows load
					// even when the immovable list is absent.
					if (!(ITR3.ScheduleAL.InterestHeldInaAsset == null))
					{
						RowCounter = 0;
						foreach (var InterestHeldInAssetJson in ITR3.ScheduleAL.InterestHeldInaAsset)
						{
							if (RowCounter >= (sprAOPDetails_Sheet1.RowCount - 1))
							{
								SheetView sv = sprAOPDetails_Sheet1;
								sv.RowCount += 1;
							}

							sprAOPDetails_Sheet1.Cells[RowCounter, 0].Text = InterestHeldInAssetJson.NameOfFirm;
							sprAOPDetails_Sheet1.Cells[RowCounter, 1].Text = InterestHeldInAssetJson.PanOfFirm;
							sprAOPDetails_Sheet1.Cells[RowCounter, 2].Text = InterestHeldInAssetJson.AddressAL.ResidenceNo;
							sprAOPDetails_Sheet1.Cells[RowCounter, 3].Text = InterestHeldInAssetJson.AddressAL.ResidenceName;
							sprAOPDetails_Sheet1.Cells[RowCounter, 4].Text = InterestHeldInAssetJson.AddressAL.RoadOrStreet;
							sprAOPDetails_Sheet1.Cells[RowCounter, 5].Text = InterestHeldInAssetJson.AddressAL.LocalityOrArea;
							sprAOPDetails_Sheet1.Cells[RowCounter, 6].Text = InterestHeldInAssetJson.AddressAL.CityOrTownOrDistrict;
							sprAOPDetails_Sheet1.Cells[RowCounter, 7].Text = TPITRMod1.DecodeState(InterestHeldInAssetJson.AddressAL.StateCode);
							// Unlike the immovable grid there is no "91" special case here, so
							// every country, including "91", is shown as the looked-up name plus
							// "-" and the trimmed code. The cell's Value is set rather than its
							// Text.
							sprAOPDetails_Sheet1.Cells[RowCounter, 8].Value = TPITRMod1.GetCountryName(InterestHeldInAssetJson.AddressAL.CountryCode) + "-" + Strings.Trim(InterestHeldInAssetJson.AddressAL.CountryCode);
							sprAOPDetails_Sheet1.Cells[RowCounter, 9].Text = Conversions.ToString(InterestHeldInAssetJson.AddressAL.PinCode);
							// The investment is stored as the cell Value, keeping the object's own
							// type instead of converting it to a string.
							sprAOPDetails_Sheet1.Cells[RowCounter, 10].Value = InterestHeldInAssetJson.AssesseInvestment;

							RowCounter += 1;
						}
					}
				}
			}

	        /// <summary>
	        /// Fills the income and tax boxes from PartB_TI and PartB_TTI in one pass and then
	        /// loads three grids. PartB_TI, ProfBusGain, CapGain, IncFromOS and the deduction block
	        /// are dereferenced without checks, so any of them being null throws before later
	        /// controls are filled.
	        /// </summary>
	        private void ImportPartB_TI_TTI(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
			{
				txtSalIncome.Text = Conversions.ToString(ITR3.PartB_TI.Salaries);
				txtHPIncome.Text = Conversions.ToString(ITR3.PartB_TI.IncomeFromHP);
				txtPGFromBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
				txtPFFromSpeculativeBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecBus);
				txtPFFromSpecifiedBusiness.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfGainSpecifiedBus);
				txtBP115BBF.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.ProfIncome115BBF);
				txtBusinessIncome.Text = Conversions.ToString(ITR3.PartB_TI.ProfBusGain.TotProfBusGain);

				// The short-term and long-term boxes each end with a total box, and the combined
				// and overall capital-gain totals follow. All are copied as given, with nothing
				// recomputed.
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
				//Part B-TTI
				txtdeemedIncome.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JC);
				txtDeemedSurcharge.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.SurchargeOnAboveCrore);
				txtdeemedEducation.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess);
				txtdeemedTax.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax);
				// The null-conditional operator passes null to ToString when GrossTaxPay is absent
				// instead of throwing. The two other GrossTaxPay fields are guarded separately
				// further down.
				txtTaxDeferredPayableCY.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay?.TaxDeferredPayableCY);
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

				// When GrossTaxPay is missing, the two section-17 boxes keep whatever text they
				// already held.
				if (!(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay == null))
				{
					txtTaxInc17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17);
					txtTaxDeferred17.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17);
				}

				txtTaxPayable115JD.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD);

				// TaxRelief is optional. When it is absent, the four relief boxes are left
				// unchanged rather than set to zero.
				if (!(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief == null))
				{
					txtRelief89.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section89);
					txtRelief90.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
					txtRelief91.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
					txtTotalRelief.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
				}

				txtNetTaxLiability.Text = Conversions.ToString(ITR3.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
				// IntrstPay and, below, TaxPaid.TaxesPaid have no null checks, so a return without
				// them throws at this point.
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

				//Refund Schedule BA
				int RowCounter = 0;

				// Without BankAccountDtls, the bank flag and both bank grids are skipped entirely.
				if (!(ITR3.PartB_TTI.Refund.BankAccountDtls == null))
				{

					// Only an exact "Y" gives "Yes". Any other value gives "No", including null,
					// which CompareString treats as an empty string. IIf evaluates both branches,
					// which is harmless here because both are constants.
					cboBankFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "Y", false) == 0, "Yes", "No"));

					if (!(ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails == null))
					{
						RowCounter = 0;
						foreach (var AdditionalBankDetailTypeJson in ITR3.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
						{
							// Uses the same growth rule as the asset grids, leaving one spare row
							// at the bottom of the sheet.
							if (RowCounter >= (sprSchBA_Sheet1.RowCount - 1))
							{
								SheetView sv = sprSchBA_Sheet1;
								sv.RowCount += 1;
							}
							sprSchBA_Sheet1.Cells[RowCounter, 0].Text = AdditionalBankDetailTypeJson.IFSCCode;
							sprSchBA_Sheet1.Cells[RowCounter, 1].Text = AdditionalBankDetailTypeJson.BankName;
							sprSchBA_Sheet1.Cells[RowCounter, 2].Text = AdditionalBankDetailTypeJson.BankAccountNo;
							// Column 3 is never written. The account type is set as the cell Value
							// rather than Text.
							sprSchBA_Sheet1.Cells[RowCounter, 4].Value = AdditionalBankDetailTypeJson.AccountType;
							// AddObject boxes and adds, and ToInteger converts back, so the result
							// is simply RowCounter plus 1.
							RowCounter = Conversions.ToInteger(Operators.AddObject(RowCounter, 1));
						}
					}
					// The reset lets the foreign grid start at row 0, whatever the domestic loop
					// reached.
					RowCounter = 0;
					if (!(ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails == null))
					{
						foreach (var ForeignBankDetailsJson in ITR3.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
						{
							if (RowCounter >= (sprBankForeign_Sheet1.RowCount - 1))
							{
								SheetView sv = sprBankForeign_Sheet1;
								sv.RowCount += 1;
							}

							sprBankForeign_Sheet1.Cells[RowCounter, 0].Text = ForeignBankDetailsJson.SWIFTCode;
							sprBankForeign_Sheet1.Cells[RowCounter, 1].Text = ForeignBankDetailsJson.BankName;
							// IBAN goes to column 3 and the country to column 2. The write order
							// does not matter because each targets its own cell.
							sprBankForeign_Sheet1.Cells[RowCounter, 3].Text = ForeignBankDetailsJson.IBAN;
							sprBankForeign_Sheet1.Cells[RowCounter, 2].Text = TPITRMod1.GetCountryName(ForeignBankDetailsJson.CountryCode) + "-" + Strings.Trim(ForeignBankDetailsJson.CountryCode);
							RowCounter = Conversions.ToInteger(Operators.AddObject(RowCounter, 1));
						}
					}
				}
				// Only the exact uppercase "YES" selects "Yes". "Yes", "Y" or null all show "No".
				if (Operators.CompareString(ITR3.PartB_TTI.AssetOutIndiaFlag, "YES", false) == 0)
				{
					cboYNOutsideIndia.Text = "Yes";
				}
				else
				{
					cboYNOutsideIndia.Text = "No";
				}

				RowCounter = 0;
				// Only CompDirectorPrvYr is checked for null. A null CompDirectorPrvYrDtls list
				// makes the foreach throw, and a null PartA_GEN1 or FilingStatus throws at this
				// check.
				if (!(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr == null))
				{
					foreach (var CompDirectorPrvYrDtlsJson in ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
					{
						if (RowCounter >= (sprDirector_Sheet1.RowCount - 1))
						{
							SheetView sv = sprDirector_Sheet1;
							sv.RowCount += 1;
						}
						// Company name, company type and share type are set as cell Values, while
						// PAN and DIN are written as Text.
						sprDirector_Sheet1.Cells[RowCounter, 0].Value = CompDirectorPrvYrDtlsJson.NameOfCompany;
						sprDirector_Sheet1.Cells[RowCounter, 1].Value = CompDirectorPrvYrDtlsJson.CompanyType;
						sprDirector_Sheet1.Cells[RowCounter, 2].Text = CompDirectorPrvYrDtlsJson.PAN;
						sprDirector_Sheet1.Cells[RowCounter, 3].Value = CompDirectorPrvYrDtlsJson.SharesTypes;
						sprDirector_Sheet1.Cells[RowCounter, 4].Text = CompDirectorPrvYrDtlsJson.DIN;
						RowCounter = Conversions.ToInteger(Operators.AddObject(RowCounter, 1));
					}
				}
			}
    }
}
