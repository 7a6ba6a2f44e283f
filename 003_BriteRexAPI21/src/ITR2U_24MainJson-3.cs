/*
 * Nested data types that Newtonsoft.Json writes and reads as the JSON of an ITR2U_24MainJson
 * return, covering pass-through income, foreign income and tax relief, foreign assets,
 * spouse-apportioned income, assets and liabilities, and total-income figures. The types hold only
 * properties, and two Json.NET mechanisms decide what reaches the output. A nested object or list
 * marked NullValueHandling.Ignore is left out when null, while a plain long with no condition is
 * written even when it is 0 under default settings. Where a public bool ShouldSerializeX method
 * sits beside property X, Json.NET calls it during serialization and drops X when it returns
 * false, which here means a null or empty string or a zero number.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
	public partial class ITR2U_24MainJson
	{
		public partial class ITRJson
		{
			public partial class SchedulePTIJson
			{
				public partial class SchedulePTIDtlsJson
				{
					public partial class CapitalGainsPTIJson
					{
						/// <summary>
						/// Left out of the output when null, so a capital-gains block can be
						/// written without this entry.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson LTCG_Others { get; set; }
					}

					/// <summary>
					/// Groups four optional parts, each dropped when null, so an instance with
					/// nothing set serializes as an empty object.
					/// </summary>
					public class IncClmdPTIJson
					{
						/// <summary>
						/// The total and the single entry share one type, so both carry the same
						/// three amounts and are filled the same way.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
						/// <summary>
						/// Both exempt-income details reuse one type, which carries a section code
						/// plus a nested block of the three amounts.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
					}

					/// <summary>
					/// The three amounts have no null handling or ShouldSerialize method, so each
					/// is written even when 0, and a key missing on reading leaves the long at 0.
					/// </summary>
					public class SchedulePTITypeOS23FBBJson
					{
						public long AmountOfInc { get; set; }
						public long NetIncomeLoss { get; set; }
						public long TDSAmount { get; set; }
					}

					/// <summary>
					/// SectionCode has no ignore rule, so under default settings a null code is
					/// written as null rather than left out.
					/// </summary>
					public class SchedulePTIIncExmtTypeJson
					{
						public string SectionCode { get; set; }
						/// <summary>
						/// Nests the same amount type used for the 23FBB entries, so an
						/// exempt-income detail adds a section code around those three figures.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
					}
				}
			}

			/// <summary>
			/// An empty list is still written as [] because only a null list is ignored.
			/// </summary>
			public class ScheduleFSIJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

				/// <summary>
				/// One entry per country: four income heads share one type, and the country total
				/// uses a separate type without the relief-section string.
				/// </summary>
				public class ScheduleFSIDtlsJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string TaxIdentificationNo { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ScheduleFSIIncTypeJson IncFromSal { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ScheduleFSIIncTypeJson IncFromHP { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ScheduleFSIIncTypeJson IncCapGain { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ScheduleFSIIncTypeJson IncOthSrc { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TotalScheduleFSIIncTypeJson TotalCountryWise { get; set; }

					/// <summary>
					/// The four amounts are always written; only the relief-section string is
					/// conditional.
					/// </summary>
					public class ScheduleFSIIncTypeJson
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
						public string DTAAReliefUs90or90A { get; set; }
						/// <summary>
						/// Json.NET finds this method by its name and consults it before writing
						/// DTAAReliefUs90or90A. The ternary only restates the negated IsNullOrEmpty
						/// check, so null or "" returns false and the key is dropped, while any
						/// other text, even " ", returns true and is written.
						/// </summary>
						public bool ShouldSerializeDTAAReliefUs90or90A()
						{
							return !string.IsNullOrEmpty(DTAAReliefUs90or90A) ? true : false;
						}
					}

					/// <summary>
					/// With no string member there is nothing to suppress, so all four totals
					/// appear even when they are 0.
					/// </summary>
					public class TotalScheduleFSIIncTypeJson
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
					}
				}
			}

			/// <summary>
			/// The four totals are written unconditionally, while the flag, refunded amount and
			/// assessment year each appear only when the matching ShouldSerialize method returns
			/// true.
			/// </summary>
			public class ScheduleTR1Json
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleTRJson> ScheduleTR { get; set; }
				public long TotalTaxPaidOutsideIndia { get; set; }
				public long TotalTaxReliefOutsideIndia { get; set; }
				public long TaxReliefOutsideIndiaDTAA { get; set; }
				public long TaxReliefOutsideIndiaNotDTAA { get; set; }
				public string TaxPaidOutsideIndFlg { get; set; }
				/// <summary>
				/// Null or empty flag drops the key; nothing here checks its value.
				/// </summary>
				public bool ShouldSerializeTaxPaidOutsideIndFlg() { return string.IsNullOrEmpty(TaxPaidOutsideIndFlg) ? false : true; }
				public long AmtTaxRefunded { get; set; }
				/// <summary>
				/// Only an exact 0 is dropped; a negative amount such as -5 passes the != 0 test
				/// and is written.
				/// </summary>
				public bool ShouldSerializeAmtTaxRefunded() { return (AmtTaxRefunded != 0) ? true : false; }
				public string AssmtYrTaxRelief { get; set; }
				/// <summary>
				/// IsNullOrEmpty does not treat whitespace as empty, so a value of " " is still
				/// written.
				/// </summary>
				public bool ShouldSerializeAssmtYrTaxRelief() { return string.IsNullOrEmpty(AssmtYrTaxRelief) ? false : true; }

				/// <summary>
				/// One entry per country; the two amounts are always written and only the relief
				/// section is conditional.
				/// </summary>
				public class ScheduleTRJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string TaxIdentificationNo { get; set; }
					public long TaxPaidOutsideIndia { get; set; }
					public long TaxReliefOutsideIndia { get; set; }
					public string ReliefClaimedUsSection { get; set; }
					/// <summary>
					/// Null or "" suppresses the key, any other text keeps it.
					/// </summary>
					public bool ShouldSerializeReliefClaimedUsSection()
					{
						return !string.IsNullOrEmpty(ReliefClaimedUsSection) ? true : false;
					}
				}
			}

			/// <summary>
			/// Each of the ten asset lists is left out when null, so a caller can fill only the
			/// categories that apply; an empty list is still written.
			/// </summary>
			public class ScheduleFAJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }

				/// <summary>
				/// No member here is conditional, so every string is written, as null when unset
				/// under default settings, and every amount is written even when 0.
				/// </summary>
				public class DetailsForiegnBankJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string Bankname { get; set; }
					public string AddressOfBank { get; set; }
					public string ZipCode { get; set; }
					public string ForeignAccountNumber { get; set; }
					public string OwnerStatus { get; set; }
					/// <summary>
					/// The opening date is a plain string, so no date parsing or formatting happens
					/// in this type; the text passes through as set.
					/// </summary>
					public string AccOpenDate { get; set; }
					public long PeakBalanceDuringYear { get; set; }
					public long ClosingBalance { get; set; }
					public long IntrstAccured { get; set; }
				}

				/// <summary>
				/// Same country and address fields as the bank entry, plus a gross amount and a
				/// free-text nature of that amount; nothing is conditional.
				/// </summary>
				public class DtlsForeignCustodialAccJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string FinancialInstName { get; set; }
					public string FinancialInstAddress { get; set; }
					public string ZipCode { get; set; }
					public string AccountNumber { get; set; }
					public string Status { get; set; }
					public string AccOpenDate { get; set; }
					public long PeakBalanceDuringPeriod { get; set; }
					public long ClosingBalance { get; set; }
					public long GrossAmtPaidCredited { get; set; }
					public string NatureOfAmount { get; set; }
				}

				/// <summary>
				/// The four amounts are all written, including InitialValOfInvstmnt and
				/// TotGrossProceeds when they are 0.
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
					public long InitialValOfInvstmnt { get; set; }
					public long PeakBalanceDuringPeriod { get; set; }
					public long ClosingBalance { get; set; }
					public long TotGrossAmtPaidCredited { get; set; }
					public long TotGrossProceeds { get; set; }
				}

				/// <summary>
				/// Carries one value and one gross amount per contract; the contract date stays a
				/// string.
				/// </summary>
				public class DtlsForeignCashValueInsuranceJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string FinancialInstName { get; set; }
					public string FinancialInstAddress { get; set; }
					public string ZipCode { get; set; }
					public string ContractDate { get; set; }
					public long CashValOrSurrenderVal { get; set; }
					public long TotGrossAmtPaidCredited { get; set; }
				}

				/// <summary>
				/// Holds investment, income and taxable-amount fields with the schedule name and
				/// number as strings; unlike the signing-authority and trust entries, none of these
				/// is conditional.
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
					public long TotalInvestment { get; set; }
					public long IncFromInt { get; set; }
					public string NatureOfInc { get; set; }
					public long IncTaxAmt { get; set; }
					public string IncTaxSch { get; set; }
					public string IncTaxSchNo { get; set; }
				}

				/// <summary>
				/// Follows the same income, tax-amount and schedule pattern as the
				/// financial-interest entry, with a property address and ownership in place of
				/// entity details.
				/// </summary>
				public class DetailsImmovablePropertyJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string ZipCode { get; set; }
					public string AddressOfProperty { get; set; }
					public string Ownership { get; set; }
					public string DateOfAcq { get; set; }
					public long TotalInvestment { get; set; }
					public long IncDrvProperty { get; set; }
					public string NatureOfInc { get; set; }
					public long IncTaxAmt { get; set; }
					public string IncTaxSch { get; set; }
					public string IncTaxSchNo { get; set; }
				}

				/// <summary>
				/// Shares the immovable-property layout, but the asset is described by a nature
				/// string instead of an address.
				/// </summary>
				public class DetailsOthAssetsJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string ZipCode { get; set; }
					public string NatureOfAsset { get; set; }
					public string Ownership { get; set; }
					public string DateOfAcq { get; set; }
					public long TotalInvestment { get; set; }
					public long IncDrvAsset { get; set; }
					public string NatureOfInc { get; set; }
					public long IncTaxAmt { get; set; }
					public string IncTaxSch { get; set; }
					public string IncTaxSchNo { get; set; }
				}

				/// <summary>
				/// The tax flag is always written, while the accrued and offered amounts and the
				/// schedule number are dropped when zero or empty. IncOfferedSch has no such
				/// method, so it is written even when null.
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
					public long PeakBalanceOrInvestment { get; set; }
					public string IncAccuredTaxFlag { get; set; }
					public long IncAccuredInAcc { get; set; }
					/// <summary>
					/// A zero accrued income drops the key, so the output cannot tell 0 apart from
					/// not given.
					/// </summary>
					public bool ShouldSerializeIncAccuredInAcc() { return (IncAccuredInAcc != 0) ? true : false; }
					public long IncOfferedAmt { get; set; }
					/// <summary>
					/// Same zero rule as the accrued amount above.
					/// </summary>
					public bool ShouldSerializeIncOfferedAmt() { return (IncOfferedAmt != 0) ? true : false; }
					public string IncOfferedSch { get; set; }
					public string IncOfferedSchNo { get; set; }
					/// <summary>
					/// Only the schedule number is conditional here; the schedule name beside it is
					/// not.
					/// </summary>
					public bool ShouldSerializeIncOfferedSchNo() { return !string.IsNullOrEmpty(IncOfferedSchNo) ? true : false; }
				}

				/// <summary>
				/// Names and addresses of the trust, other trustees, settlor and beneficiaries are
				/// always written; the income amount and all three offered fields are conditional.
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
					public long IncDrvFromTrust { get; set; }
					/// <summary>
					/// Dropped when exactly 0, so a trust with no derived income sends no amount
					/// key at all.
					/// </summary>
					public bool ShouldSerializeIncDrvFromTrust() { return (IncDrvFromTrust != 0) ? true : false; }
					public long IncOfferedAmt { get; set; }
					/// <summary>
					/// Same zero rule as the derived income.
					/// </summary>
					public bool ShouldSerializeIncOfferedAmt() { return (IncOfferedAmt != 0) ? true : false; }
					public string IncOfferedSch { get; set; }
					/// <summary>
					/// Unlike the signing-authority entry, the schedule name is conditional here
					/// too.
					/// </summary>
					public bool ShouldSerializeIncOfferedSch() { return !string.IsNullOrEmpty(IncOfferedSch) ? true : false; }
					public string IncOfferedSchNo { get; set; }
					/// <summary>
					/// Null or "" drops the schedule number.
					/// </summary>
					public bool ShouldSerializeIncOfferedSchNo() { return !string.IsNullOrEmpty(IncOfferedSchNo) ? true : false; }
				}

				/// <summary>
				/// Mirrors the trust entry's conditional pattern: derived income, offered amount,
				/// schedule name and schedule number are each dropped when zero or empty.
				/// </summary>
				public class DetailsOfOthSourcesIncOutsideIndiaJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string ZipCode { get; set; }
					public string NameOfPerson { get; set; }
					public string AddressOfPerson { get; set; }
					public long IncDerived { get; set; }
					/// <summary>
					/// A zero derived amount drops the key even though the nature and tax flag are
					/// still written.
					/// </summary>
					public bool ShouldSerializeIncDerived() { return (IncDerived != 0) ? true : false; }
					public string NatureOfInc { get; set; }
					public string IncDrvTaxFlag { get; set; }
					public long IncOfferedAmt { get; set; }
					/// <summary>
					/// Same zero rule as the derived amount.
					/// </summary>
					public bool ShouldSerializeIncOfferedAmt() { return (IncOfferedAmt != 0) ? true : false; }
					public string IncOfferedSch { get; set; }
					/// <summary>
					/// Null or "" drops the schedule name.
					/// </summary>
					public bool ShouldSerializeIncOfferedSch() { return !string.IsNullOrEmpty(IncOfferedSch) ? true : false; }
					public string IncOfferedSchNo { get; set; }
					/// <summary>
					/// Null or "" drops the schedule number.
					/// </summary>
					public bool ShouldSerializeIncOfferedSchNo() { return !string.IsNullOrEmpty(IncOfferedSchNo) ? true : false; }
				}
			}

			/// <summary>
			/// Spouse name and PAN are always written, the Aadhaar only when set, and each of the
			/// four income heads is left out when null.
			/// </summary>
			public class Schedule5A2014Json
			{
				public string NameOfSpouse { get; set; }
				public string PANOfSpouse { get; set; }
				public string AadhaarOfSpouse { get; set; }
				/// <summary>
				/// Null or empty Aadhaar drops the key.
				/// </summary>
				public bool ShouldSerializeAadhaarOfSpouse() { return !string.IsNullOrEmpty(AadhaarOfSpouse) ? true : false; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson HPHeadIncome { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson TotalHeadIncome { get; set; }

				/// <summary>
				/// One shape serves every head and the total: income received, the part apportioned
				/// to the spouse, TDS deducted and the TDS apportioned, all written even when 0.
				/// </summary>
				public class Sch5AIncTypeJson
				{
					public long IncRecvdUndHead { get; set; }
					public long AmtApprndOfSpouse { get; set; }
					public long AmtTDSDeducted { get; set; }
					public long TDSApprndOfSpouse { get; set; }
				}
			}

			/// <summary>
			/// The movable-asset block is optional, but LiabilityInRelatAssets is written even when
			/// 0.
			/// </summary>
			public class ScheduleALJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public MovableAssetJson MovableAsset { get; set; }
				public long LiabilityInRelatAssets { get; set; }

				public class ImmovableDetailsJson
				{
					public string Description { get; set; }
					/// <summary>
					/// Lacks an ignore rule, so a null address is written as null under default
					/// settings rather than omitted.
					/// </summary>
					public AddressALJson AddressAL { get; set; }
					public long Amount { get; set; }

					/// <summary>
					/// Holds both an integer PinCode and a string ZipCode, each written only when
					/// set, so an address can carry either one or both.
					/// </summary>
					public class AddressALJson
					{
						public string ResidenceNo { get; set; }
						public string ResidenceName { get; set; }
						public bool ShouldSerializeResidenceName() { return !string.IsNullOrEmpty(ResidenceName) ? true : false; }
						public string RoadOrStreet { get; set; }
						public bool ShouldSerializeRoadOrStreet() { return !string.IsNullOrEmpty(RoadOrStreet) ? true : false; }
						public string LocalityOrArea { get; set; }
						public string CityOrTownOrDistrict { get; set; }
						public string StateCode { get; set; }
						public string CountryCode { get; set; }
						public int PinCode { get; set; }
						/// <summary>
						/// An int defaults to 0, so a pin code never assigned is treated as absent
						/// and dropped.
						/// </summary>
						public bool ShouldSerializePinCode() { return (PinCode != 0) ? true : false; }
						public string ZipCode { get; set; }
						/// <summary>
						/// Null or "" drops the zip code.
						/// </summary>
						public bool ShouldSerializeZipCode() { return !string.IsNullOrEmpty(ZipCode) ? true : false; }
					}
				}

				/// <summary>
				/// Eight asset-class totals, each written even when 0, since none has a condition.
				/// </summary>
				public class MovableAssetJson
				{
					public long DepositsInBank { get; set; }
					public long SharesAndSecurities { get; set; }
					public long InsurancePolicies { get; set; }
					public long LoansAndAdvancesGiven { get; set; }
					public long CashInHand { get; set; }
					public long JewelleryBullionEtc { get; set; }
					public long ArchCollDrawPaintSulpArt { get; set; }
					public long VehiclYachtsBoatsAircrafts { get; set; }
				}
			}

			public partial class PartB_TIJson
			{
				/// <summary>
				/// Every figure is a stored long; nothing in these types computes or checks
				/// TotalTI, GrossTotalIncome, TotalIncome or AggregateIncome from the others, so
				/// whoever fills them must keep them consistent.
				/// </summary>
				public long Salaries { get; set; }
				public long IncomeFromHP { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CapGainJson CapGain { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncFromOSJson IncFromOS { get; set; }
				public long TotalTI { get; set; }
				public long CurrentYearLoss { get; set; }
				public long BalanceAfterSetoffLosses { get; set; }
				public long BroughtFwdLossesSetoff { get; set; }
				public long GrossTotalIncome { get; set; }
				public long IncChargeTaxSplRate111A112 { get; set; }
				public long DeductionsUnderScheduleVIA { get; set; }
				public long TotalIncome { get; set; }
				public long IncChargeableTaxSplRates { get; set; }
				public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
				public long AggregateIncome { get; set; }
				public long LossesOfCurrentYearCarriedFwd { get; set; }
				public long DeemedIncomeUs115JC { get; set; }

				/// <summary>
				/// Short- and long-term blocks are each dropped when null, while the combined
				/// total, the 115BBH amount and TotalCapGains are written even when 0.
				/// </summary>
				public class CapGainJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ShortTermJson ShortTerm { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public LongTermJson LongTerm { get; set; }
					public long ShortTermLongTermTotal { get; set; }
					public long CapGains30Per115BBH { get; set; }
					public long TotalCapGains { get; set; }

					/// <summary>
					/// TotalShortTerm is stored, not summed from the four rate buckets beside it.
					/// </summary>
					public class ShortTermJson
					{
						public long ShortTerm15Per { get; set; }
						public long ShortTerm30Per { get; set; }
						public long ShortTermAppRate { get; set; }
						public long ShortTermSplRateDTAA { get; set; }
						public long TotalShortTerm { get; set; }
					}

					/// <summary>
					/// TotalLongTerm is likewise a stored value, not derived from the three
					/// buckets.
					/// </summary>
					public class LongTermJson
					{
						public long LongTerm10Per { get; set; }
						public long LongTerm20Per { get; set; }
						public long LongTermSplRateDTAA { get; set; }
						public long TotalLongTerm { get; set; }
					}
				}

				public partial class IncFromOSJson
				{
					/// <summary>
					/// Written even when 0, as it has no ShouldSerialize method.
					/// </summary>
					public long OtherSrcThanOwnRaceHorse { get; set; }
				}
			}
		}
	}
}
