/*
 * Declares the property-bag types that Newtonsoft.Json writes to, and reads from, the nested
 * objects of the ITR2_26MainJson return. They cover foreign asset rows under ScheduleFAJson, the
 * spouse income split, assets and liabilities, the income and tax computation parts, and the tax
 * payment and deduction schedules. The types hold no logic of their own. Two mechanisms decide
 * which keys reach the output. A [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
 * attribute drops a nested object or list while it is null. A public bool ShouldSerializeX()
 * method, which Json.NET finds by name, drops property X whenever it returns false.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
using System;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR2_26MainJson
    {
		public partial class ITRJson
		{
			public partial class ScheduleFAJson
			{
				public partial class DtlsForeignCustodialAccJson
				{
					public string Status { get; set; }
					/// <summary>
					/// Dates are kept as raw strings, and nothing in this type parses or checks
					/// their format.
					/// </summary>
					public string AccOpenDate { get; set; }
					/// <summary>
					/// These amounts have no ShouldSerialize method, so an unset value is written
					/// as 0 rather than left out. The JSON therefore cannot tell zero apart from
					/// missing.
					/// </summary>
					public Int64 PeakBalanceDuringPeriod { get; set; }
					public Int64 ClosingBalance { get; set; }
					public Int64 GrossAmtPaidCredited { get; set; }
					public string NatureOfAmount { get; set; }
				}

				/// <summary>
				/// One row per foreign entity interest. Every property is written unconditionally,
				/// so under default settings unset strings appear as null and unset amounts as 0.
				/// </summary>
				public class DtlsForeignEquityDebtInterestJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string NameOfEntity { get; set; }
					public string AddressOfEntity { get; set; }
					public string ZipCode { get; set; }
					public string NatureOfEntity { get; set; }
					public string InterestAcquiringDate { get; set; }
					/// <summary>
					/// Amounts are whole numbers held in Int64, so any fractional value must be
					/// rounded before it is assigned.
					/// </summary>
					public Int64 InitialValOfInvstmnt { get; set; }
					public Int64 PeakBalanceDuringPeriod { get; set; }
					public Int64 ClosingBalance { get; set; }
					public Int64 TotGrossAmtPaidCredited { get; set; }
					public Int64 TotGrossProceeds { get; set; }
				}

				public class DtlsForeignCashValueInsuranceJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string FinancialInstName { get; set; }
					public string FinancialInstAddress { get; set; }
					public string ZipCode { get; set; }
					public string ContractDate { get; set; }
					public Int64 CashValOrSurrenderVal { get; set; }
					public Int64 TotGrossAmtPaidCredited { get; set; }
				}

				/// <summary>
				/// This class pairs income amounts with schedule name and number strings. Unlike
				/// the signing-authority, trust and other-source rows below, none of these fields
				/// is suppressed when empty.
				/// </summary>
				public class DetailsFinancialInterestJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string ZipCode { get; set; }
					public string NatureOfEntity { get; set; }
					public string NameOfEntity { get; set; }
					public string AddressOfEntity { get; set; }
					public string NatureOfInt { get; set; }
					public string DateHeld { get; set; }
					public Int64 TotalInvestment { get; set; }
					public Int64 IncFromInt { get; set; }
					public string NatureOfInc { get; set; }
					public Int64 IncTaxAmt { get; set; }
					public string IncTaxSch { get; set; }
					public string IncTaxSchNo { get; set; }
				}

				/// <summary>
				/// Same shape as the financial-interest row, but keyed by property address and
				/// ownership. All fields are always written.
				/// </summary>
				public class DetailsImmovablePropertyJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string ZipCode { get; set; }
					public string AddressOfProperty { get; set; }
					public string Ownership { get; set; }
					public string DateOfAcq { get; set; }
					public Int64 TotalInvestment { get; set; }
					public Int64 IncDrvProperty { get; set; }
					public string NatureOfInc { get; set; }
					public Int64 IncTaxAmt { get; set; }
					public string IncTaxSch { get; set; }
					public string IncTaxSchNo { get; set; }
				}

				/// <summary>
				/// Same shape again, with NatureOfAsset in place of the entity or property details.
				/// There is no conditional output.
				/// </summary>
				public class DetailsOthAssetsJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string ZipCode { get; set; }
					public string NatureOfAsset { get; set; }
					public string Ownership { get; set; }
					public string DateOfAcq { get; set; }
					public Int64 TotalInvestment { get; set; }
					public Int64 IncDrvAsset { get; set; }
					public string NatureOfInc { get; set; }
					public Int64 IncTaxAmt { get; set; }
					public string IncTaxSch { get; set; }
					public string IncTaxSchNo { get; set; }
				}
				/// <summary>
				/// Some fields here are conditional. The two income amounts vanish at zero and
				/// IncOfferedSchNo vanishes when null or empty. IncOfferedSch has no such method,
				/// so it is always written, even as null.
				/// </summary>
				public class DetailsOfAccntsHvngSigningAuthJson
				{
					public string NameOfInstitution { get; set; }
					public string AddressOfInstitution { get; set; }
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string ZipCode { get; set; }
					public string NameMentionedInAccnt { get; set; }
					public string InstitutionAccountNumber { get; set; }
					public Int64 PeakBalanceOrInvestment { get; set; }
					/// <summary>
					/// The flag is a plain string and no code ties it to the amounts below, so
					/// setting it does not force IncAccuredInAcc into the output.
					/// </summary>
					public string IncAccuredTaxFlag { get; set; }
					public Int64 IncAccuredInAcc { get; set; }
					/// <summary>
					/// Json.NET calls this by name before writing IncAccuredInAcc. For example, 0
					/// returns false and the key is absent, while 1500 returns true and
					/// "IncAccuredInAcc": 1500 is written. A negative amount also counts as nonzero
					/// and is written.
					/// </summary>
					public bool ShouldSerializeIncAccuredInAcc()
					{
						if (IncAccuredInAcc != 0)
							return true;
						else
							return false;
					}
					public Int64 IncOfferedAmt { get; set; }
					/// <summary>
					/// Same zero test for IncOfferedAmt, so only exactly 0 is dropped.
					/// </summary>
					public bool ShouldSerializeIncOfferedAmt()
					{
						if (IncOfferedAmt != 0)
							return true;
						else
							return false;
					}
					public string IncOfferedSch { get; set; }
					public string IncOfferedSchNo { get; set; }
					/// <summary>
					/// Null and "" are both dropped, but a whitespace-only string passes
					/// IsNullOrEmpty and is written.
					/// </summary>
					public bool ShouldSerializeIncOfferedSchNo()
					{
						if (!string.IsNullOrEmpty(IncOfferedSchNo))
							return true;
						else
							return false;
					}
				}

				/// <summary>
				/// Follows the signing-authority pattern, except that IncOfferedSch also has a
				/// ShouldSerialize method here, so both schedule strings disappear when empty.
				/// </summary>
				public class DetailsOfTrustOutIndiaTrusteeJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string ZipCode { get; set; }
					public string NameOfTrust { get; set; }
					public string AddressOfTrust { get; set; }
					public string NameOfOtherTrustees { get; set; }
					public string AddressOfOtherTrustees { get; set; }
					public string NameOfSettlor { get; set; }
					public string AddressOfSettlor { get; set; }
					public string NameOfBeneficiaries { get; set; }
					public string AddressOfBeneficiaries { get; set; }
					public string DateHeld { get; set; }
					public string IncDrvTaxFlag { get; set; }
					public Int64 IncDrvFromTrust { get; set; }
					/// <summary>
					/// Drops IncDrvFromTrust when it is 0, whatever IncDrvTaxFlag says.
					/// </summary>
					public bool ShouldSerializeIncDrvFromTrust()
					{
						if (IncDrvFromTrust != 0)
							return true;
						else
							return false;
					}
					public Int64 IncOfferedAmt { get; set; }
					public bool ShouldSerializeIncOfferedAmt()
					{
						if (IncOfferedAmt != 0)
							return true;
						else
							return false;
					}
					/// <summary>
					/// The expanded get/set block behaves exactly like the one-line auto-properties
					/// elsewhere.
					/// </summary>
					public string IncOfferedSch
					{
						get; set;
					}

					/// <summary>
					/// An empty schedule name and a null one are both left out of the JSON.
					/// </summary>
					public bool ShouldSerializeIncOfferedSch()
					{
						if (!string.IsNullOrEmpty(IncOfferedSch))
							return true;
						else
							return false;
					}

					public string IncOfferedSchNo
					{
						get; set;
					}

					public bool ShouldSerializeIncOfferedSchNo()
					{
						if (!string.IsNullOrEmpty(IncOfferedSchNo))
							return true;
						else
							return false;
					}
				}

				/// <summary>
				/// IncDerived and IncOfferedAmt vanish at 0, and both schedule strings vanish when
				/// null or empty. The country, person, nature and flag fields are always written.
				/// </summary>
				public class DetailsOfOthSourcesIncOutsideIndiaJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string ZipCode { get; set; }
					public string NameOfPerson { get; set; }
					public string AddressOfPerson { get; set; }
					public Int64 IncDerived { get; set; }
					public bool ShouldSerializeIncDerived()
					{
						if (IncDerived != 0)
							return true;
						else
							return false;
					}
					public string NatureOfInc { get; set; }
					public string IncDrvTaxFlag { get; set; }
					public Int64 IncOfferedAmt { get; set; }
					public bool ShouldSerializeIncOfferedAmt()
					{
						if (IncOfferedAmt != 0)
							return true;
						else
							return false;
					}
					public string IncOfferedSch
					{
						get; set;
					}

					public bool ShouldSerializeIncOfferedSch()
					{
						if (!string.IsNullOrEmpty(IncOfferedSch))
							return true;
						else
							return false;
					}
					public string IncOfferedSchNo
					{
						get; set;
					}

					public bool ShouldSerializeIncOfferedSchNo()
					{
						if (!string.IsNullOrEmpty(IncOfferedSchNo))
							return true;
						else
							return false;
					}
				}
			}
			/// <summary>
			/// Each head-of-income object is optional, and a null one is omitted entirely rather
			/// than written as null. A caller leaves a head out by not setting it, not by filling
			/// it with zeros.
			/// </summary>
			public class Schedule5A2014Json
			{
				public string NameOfSpouse { get; set; }
				public string PANOfSpouse { get; set; }
				public string AadhaarOfSpouse { get; set; }
				/// <summary>
				/// Only the Aadhaar value is optional in the output. NameOfSpouse and PANOfSpouse
				/// are always written, as null if unset.
				/// </summary>
				public bool ShouldSerializeAadhaarOfSpouse()
				{
					if (!string.IsNullOrEmpty(AadhaarOfSpouse))
						return true;
					else
						return false;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson HPHeadIncome { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson TotalHeadIncome { get; set; }

				/// <summary>
				/// Holds four Int64 amounts per head with no ShouldSerialize methods, so any head
				/// that is present writes all four, zeros included.
				/// </summary>
				public class Sch5AIncTypeJson
				{
					public Int64 IncRecvdUndHead { get; set; }
					public Int64 AmtApprndOfSpouse { get; set; }
					public Int64 AmtTDSDeducted { get; set; }
					public Int64 TDSApprndOfSpouse { get; set; }
				}
			}

			/// <summary>
			/// ImmovableDetails is dropped only when null, so an empty list still serializes as [].
			/// </summary>
			public class ScheduleALJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public MovableAssetJson MovableAsset { get; set; }
				/// <summary>
				/// Has no null handling or ShouldSerialize method, so it is always written, 0
				/// included.
				/// </summary>
				public Int64 LiabilityInRelatAssets { get; set; }
				public class ImmovableDetailsJson
				{
					public string Description { get; set; }
					/// <summary>
					/// AddressAL carries no NullValueHandling attribute, so a null address
					/// serializes as null instead of being omitted.
					/// </summary>
					public AddressALJson AddressAL { get; set; }
					public Int64 Amount { get; set; }
					public class AddressALJson
					{
						public string ResidenceNo { get; set; }
						public string ResidenceName { get; set; }
						public bool ShouldSerializeResidenceName()
						{
							if (!string.IsNullOrEmpty(ResidenceName))
								return true;
							else
								return false;
						}
						public string RoadOrStreet { get; set; }
						public bool ShouldSerializeRoadOrStreet()
						{
							if (!string.IsNullOrEmpty(RoadOrStreet))
								return true;
							else
								return false;
						}
						public string LocalityOrArea { get; set; }
						public string CityOrTownOrDistrict { get; set; }
						public string StateCode { get; set; }
						public string CountryCode { get; set; }
						/// <summary>
						/// PinCode is dropped at 0 and ZipCode is dropped when null or empty, so an
						/// address can carry either one. Nothing here stops both from being written
						/// or both from being absent.
						/// </summary>
						public int PinCode { get; set; }
						public bool ShouldSerializePinCode()
						{
							if (PinCode != 0)
								return true;
							else
								return false;
						}
						public string ZipCode { get; set; }
						public bool ShouldSerializeZipCode()
						{
							if (!string.IsNullOrEmpty(ZipCode))
								return true;
							else
								return false;
						}
					}
				}
				/// <summary>
				/// Every movable asset category is an Int64 written unconditionally, so categories
				/// with nothing to report appear as 0.
				/// </summary>
				public class MovableAssetJson
				{
					public Int64 DepositsInBank { get; set; }
					public Int64 SharesAndSecurities { get; set; }
					public Int64 InsurancePolicies { get; set; }
					public Int64 LoansAndAdvancesGiven { get; set; }
					public Int64 CashInHand { get; set; }
					public Int64 JewelleryBullionEtc { get; set; }
					public Int64 ArchCollDrawPaintSulpArt { get; set; }
					public Int64 VehiclYachtsBoatsAircrafts { get; set; }
				}
			}

			/// <summary>
			/// Income lines sit beside totals such as TotalTI, GrossTotalIncome and
			/// AggregateIncome. Nothing in this class computes or checks those totals, so the
			/// caller must keep them consistent.
			/// </summary>
			public class PartB_TIJson
			{
				public Int64 Salaries { get; set; }
				public Int64 IncomeFromHP { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CapGainJson CapGain { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncFromOSJson IncFromOS { get; set; }
				public Int64 TotalTI { get; set; }
				public Int64 CurrentYearLoss { get; set; }
				public Int64 BalanceAfterSetoffLosses { get; set; }
				public Int64 BroughtFwdLossesSetoff { get; set; }
				public Int64 GrossTotalIncome { get; set; }
				public Int64 IncChargeTaxSplRate111A112 { get; set; }
				public Int64 DeductionsUnderScheduleVIA { get; set; }
				public Int64 TotalIncome { get; set; }
				public Int64 IncChargeableTaxSplRates { get; set; }
				public Int64 NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
				public Int64 AggregateIncome { get; set; }
				public Int64 LossesOfCurrentYearCarriedFwd { get; set; }
				public Int64 DeemedIncomeUs115JC { get; set; }

				/// <summary>
				/// ShortTerm and LongTerm are omitted when null, but the three totals beside them
				/// are always written.
				/// </summary>
				public class CapGainJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ShortTermJson ShortTerm { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public LongTermJson LongTerm { get; set; }
					public Int64 ShortTermLongTermTotal { get; set; }
					public Int64 CapGains30Per115BBH { get; set; }
					public Int64 TotalCapGains { get; set; }

					/// <summary>
					/// Each rate bucket and TotalShortTerm are stored as given, with no summing
					/// here.
					/// </summary>
					public class ShortTermJson
					{
						public Int64 ShortTerm20Per { get; set; }
						public Int64 ShortTerm30Per { get; set; }
						public Int64 ShortTermAppRate { get; set; }
						public Int64 ShortTermSplRateDTAA { get; set; }
						public Int64 TotalShortTerm { get; set; }
					}
					/// <summary>
					/// TotalLongTerm is likewise supplied by the caller, not derived from the two
					/// buckets.
					/// </summary>
					public class LongTermJson
					{
						public Int64 LongTerm12_5Per { get; set; }
						public Int64 LongTermSplRateDTAA { get; set; }
						public Int64 TotalLongTerm { get; set; }
					}
				}
				/// <summary>
				/// Likewise, TotIncFromOS is not derived from the other three amounts.
				/// </summary>
				public class IncFromOSJson
				{
					public Int64 OtherSrcThanOwnRaceHorse { get; set; }
					public Int64 IncChargblSplRate { get; set; }
					public Int64 FromOwnRaceHorse { get; set; }
					public Int64 TotIncFromOS { get; set; }
				}
			}

			/// <summary>
			/// The three nested objects are optional and vanish when null. AssetOutIndiaFlag is a
			/// plain string, written even when null.
			/// </summary>
			public class PartB_TTIJson
			{
				public Int64 TaxPayDeemedTotIncUs115JC { get; set; }
				public Int64 Surcharge { get; set; }
				public Int64 HealthEduCess { get; set; }
				public Int64 TotalTaxPayablDeemedTotInc { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TaxPaidJson TaxPaid { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public RefundJson Refund { get; set; }
				public string AssetOutIndiaFlag { get; set; }

				/// <summary>
				/// Holds tax figures exactly as the caller supplies them. Because the class does no
				/// arithmetic, rebate, surcharge, cess and liability values must already be
				/// computed and mutually consistent.
				/// </summary>
				public class ComputationOfTaxLiabilityJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
					public Int64 Rebate87A { get; set; }
					public Int64 TaxPayableOnRebate { get; set; }
					public Int64 Surcharge25ofSI { get; set; }
					public Int64 SurchargeOnAboveCrore { get; set; }
					public Int64 Surcharge25ofSIBeforeMarginal { get; set; }
					public Int64 SurchargeOnAboveCroreBeforeMarginal { get; set; }
					public Int64 TotalSurcharge { get; set; }
					public Int64 EducationCess { get; set; }
					public Int64 GrossTaxLiability { get; set; }
					public Int64 GrossTaxPayable { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public GrossTaxPayJson GrossTaxPay { get; set; }
					public Int64 CreditUS115JD { get; set; }
					public Int64 TaxPayAfterCreditUs115JD { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxReliefJson TaxRelief { get; set; }
					public Int64 NetTaxLiability { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IntrstPayJson IntrstPay { get; set; }
					public Int64 AggregateTaxInterestLiability { get; set; }

					public class TaxPayableOnTIJson
					{
						public Int64 TaxAtNormalRatesOnAggrInc { get; set; }
						public Int64 TaxAtSpecialRates { get; set; }
						public Int64 RebateOnAgriInc { get; set; }
						public Int64 TaxPayableOnTotInc { get; set; }
					}
					/// <summary>
					/// The three deferral amounts are always written once GrossTaxPay itself is
					/// present.
					/// </summary>
					public class GrossTaxPayJson
					{
						public Int64 TaxInc17 { get; set; }
						public Int64 TaxDeferred17 { get; set; }
						public Int64 TaxDeferredPayableCY { get; set; }
					}
					/// <summary>
					/// TotTaxRelief is stored, not calculated from the three section amounts.
					/// </summary>
					public class TaxReliefJson
					{
						public Int64 Section89 { get; set; }
						public Int64 Section90 { get; set; }
						public Int64 Section91 { get; set; }
						public Int64 TotTaxRelief { get; set; }
					}
					/// <summary>
					/// TotalIntrstPay is likewise stored as given alongside the individual interest
					/// and fee amounts.
					/// </summary>
					public class IntrstPayJson
					{
						public Int64 IntrstPayUs234A { get; set; }
						public Int64 IntrstPayUs234B { get; set; }
						public Int64 IntrstPayUs234C { get; set; }
						public Int64 LateFilingFee234F { get; set; }
						public Int64 FeeFurnish234I { get; set; }
						public Int64 TotalIntrstPay { get; set; }
					}
				}

				/// <summary>
				/// TaxesPaid is omitted when null, while BalTaxPayable is always written.
				/// </summary>
				public class TaxPaidJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxesPaidJson TaxesPaid { get; set; }
					public Int64 BalTaxPayable { get; set; }

					/// <summary>
					/// TotalTaxesPaid is not derived here from the four payment amounts.
					/// </summary>
					public class TaxesPaidJson
					{
						public Int64 AdvanceTax { get; set; }
						public Int64 TDS { get; set; }
						public Int64 TCS { get; set; }
						public Int64 SelfAssessmentTax { get; set; }
						public Int64 TotalTaxesPaid { get; set; }
					}
				}
				/// <summary>
				/// RefundDue is always written, and BankAccountDtls is dropped when null.
				/// </summary>
				public class RefundJson
				{
					public Int64 RefundDue { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public BankAccountDtlsJson BankAccountDtls { get; set; }

					/// <summary>
					/// Each list is dropped only when null, so an empty list is written as [].
					/// </summary>
					public class BankAccountDtlsJson
					{
						public String BankDtlsFlag { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }

					}
					public class BankDetailTypeJson
					{
						public string IFSCCode { get; set; }
						/// <summary>
						/// The branches are inverted compared with the other methods, but the
						/// effect is the same: IFSCCode is written only when it is non-null and
						/// non-empty.
						/// </summary>
						public bool ShouldSerializeIFSCCode()
						{
							if (string.IsNullOrEmpty(IFSCCode))
								return false;
							else
								return true;
						}
						public string BankName { get; set; }
						public string BankAccountNo { get; set; }
						public string AccountType { get; set; }
						public string UseForRefund { get; set; }
					}
					/// <summary>
					/// Has no ShouldSerialize methods, so every foreign bank field is written, as
					/// null if unset.
					/// </summary>
					public class ForeignBankDtlsJson
					{
						public string SWIFTCode { get; set; }
						public string BankName { get; set; }
						public string IBAN { get; set; }
						public string CountryCode { get; set; }
					}

				}
			}
			/// <summary>
			/// A null TaxPayment list is left out, but TotalTaxPayments is always written and is
			/// not summed from the rows.
			/// </summary>
			public class ScheduleITJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TaxPaymentJson> TaxPayment { get; set; }
				public Int64 TotalTaxPayments { get; set; }

				public class TaxPaymentJson
				{
					public string PaymentType { get; set; }
					/// <summary>
					/// PaymentType is left out when null or empty, and the other payment fields are
					/// always written.
					/// </summary>
					public bool ShouldSerializePaymentType()
					{
						if (string.IsNullOrEmpty(PaymentType))
							return false;
						else
							return true;
					}
					public string BSRCode { get; set; }
					public string DateDep { get; set; }
					/// <summary>
					/// The challan serial number is stored as an Int64, so any leading zeros in a
					/// source value are lost.
					/// </summary>
					public Int64 SrlNoOfChaln { get; set; }
					public Int64 Amt { get; set; }
				}
			}

			/// <summary>
			/// A null TDSonSalary list is omitted. TotalTDSonSalaries is always written and is not
			/// computed from the rows.
			/// </summary>
			public class ScheduleTDS1Json
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TDSonSalaryJson> TDSonSalary { get; set; }
				public Int64 TotalTDSonSalaries { get; set; }

				public class TDSonSalaryJson
				{
					/// <summary>
					/// The employer object is dropped when null, so a row can still carry its
					/// amounts without one.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
					public Int64 IncChrgSal { get; set; }
					public Int64 TotalTDSSal { get; set; }

					public class EmployerOrDeductorOrCollectDetlJson
					{
						public string TAN { get; set; }
						public string EmployerOrDeductorOrCollecterName { get; set; }
					}
				}
			}

			/// <summary>
			/// Holds a list omitted when null plus a total that is always written and not derived
			/// from the rows.
			/// </summary>
			public class ScheduleTDS2Json
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
				public Int64 TotalTDSonOthThanSals { get; set; }

				public class TDSOthThanSalaryDtlsJson
				{
					public string TDSCreditName { get; set; }
					public string PANofOtherPerson
					{
						get; set;
					}

					/// <summary>
					/// PAN and Aadhaar are tested independently, so a row may output either, both
					/// or neither.
					/// </summary>
					public bool ShouldSerializePANofOtherPerson()
					{
						if (!string.IsNullOrEmpty(PANofOtherPerson))
							return true;
						else
							return false;
					}

					public string AadhaarOfOtherPerson
					{
						get; set;
					}

					public bool ShouldSerializeAadhaarOfOtherPerson()
					{
						if (!string.IsNullOrEmpty(AadhaarOfOtherPerson))
							return true;
						else
							return false;
					}

					public string TANOfDeductor { get; set; }
					public string TDSSection { get; set; }
					public int DeductedYr
					{
						get; set;
					}

					/// <summary>
					/// Only a positive year is written, so both 0 (the default) and negative values
					/// remove the key. For example, DeductedYr = 0 returns false, while a
					/// four-digit year returns true.
					/// </summary>
					public bool ShouldSerializeDeductedYr()
					{
						if (DeductedYr > 0)
							return true;
						else
							return false;
					}

					public Int64 BroughtFwdTDSAmt { get; set; }
					/// <summary>
					/// The nested credit details are omitted when null, while GrossAmount below is
					/// always written.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
					public Int64 GrossAmount { get; set; }
					public string HeadOfIncome
					{
						get; set;
					}

					/// <summary>
					/// HeadOfIncome is dropped when null or empty, like the PAN and Aadhaar fields
					/// above.
					/// </summary>
					public bool ShouldSerializeHeadOfIncome()
					{
						if (!string.IsNullOrEmpty(HeadOfIncome))
							return true;
						else
							return false;
					}

					/// <summary>
					/// AmtCarriedFwd has no ShouldSerialize method, so it is always written, 0
					/// included.
					/// </summary>
					public Int64 AmtCarriedFwd { get; set; }
				}
			}
		}
    }
}
