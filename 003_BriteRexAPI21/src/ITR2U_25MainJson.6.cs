/*
 * Defines plain data classes that Newtonsoft.Json turns into nested JSON objects, with one
 * property per JSON key and nested classes for the sub-objects and list items. Nothing here
 * computes or checks values, so every figure and string is filled in by the caller before
 * serialization. Output shape is controlled in two ways. Object and list properties marked
 * NullValueHandling.Ignore are left out when they are null. Methods named ShouldSerialize plus a
 * property name drop that key when a string is null or empty, or when a number is zero; every
 * other property is always written.
 */
using System.Collections.Generic;
using System.ComponentModel;
using Newtonsoft.Json;


namespace BriteRex.API21
{
	public partial class ITR2U_25MainJson
	{
		public partial class ITRJson
		{
			public partial class SchedulePTIJson
			{
				public partial class SchedulePTIDtlsJson
				{
					/// <summary>
					/// Left out of the JSON when null, so a caller only needs to create the
					/// sub-objects it has data for; the same applies to each Ignore-marked property
					/// below.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IncClmdPTIJson IncClmdPTI { get; set; }
					/// <summary>
					/// These three share the three-figure type, which has no
					/// CurrYrLossShareByInvstFund member, unlike the capital-gain entries.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
					/// <summary>
					/// Has no ShouldSerialize methods, so all four longs are written even when they
					/// are zero; an untouched instance serializes as four zero values rather than
					/// being skipped.
					/// </summary>
					public class SchedulePTITypeJson
					{
						public long AmountOfInc { get; set; }
						public long CurrYrLossShareByInvstFund { get; set; }
						public long NetIncomeLoss { get; set; }
						public long TDSAmount { get; set; }
					}
					/// <summary>
					/// Each of the six slots is independent; for example, setting only LTCG_Sec112A
					/// produces an object containing that single key, because the other five stay
					/// null and are ignored.
					/// </summary>
					public class CapitalGainsPTIJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson ShortTermCG { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson STCG_Sec111A { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson STCG_Others { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson LongTermCG { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson LTCG_Sec112A { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson LTCG_Others { get; set; }
					}

					/// <summary>
					/// Groups two three-figure entries and two exemption entries; any of the four
					/// left null is dropped from the output.
					/// </summary>
					public class IncClmdPTIJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
					}
					/// <summary>
					/// Used both for other-source rows and for exemption details; all three longs
					/// are always written, zeros included.
					/// </summary>
					public class SchedulePTITypeOS23FBBJson
					{
						public long AmountOfInc { get; set; }
						public long NetIncomeLoss { get; set; }
						public long TDSAmount { get; set; }
					}
					/// <summary>
					/// SectionCode has no attribute or ShouldSerialize method, so a null value is
					/// written as an explicit null under default serializer settings, while a null
					/// SecBCIncExmptDtl is left out.
					/// </summary>
					public class SchedulePTIIncExmtTypeJson
					{
						public string SectionCode { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
					}
				}
			}
			public class ScheduleFSIJson
			{
				/// <summary>
				/// Ignore drops only a null list; an empty list is still written as an empty JSON
				/// array.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

				public class ScheduleFSIDtlsJson
				{
					/// <summary>
					/// These three strings have no conditions, so null values appear as nulls in
					/// the output under default serializer settings.
					/// </summary>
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
					/// One income line per country, reused for the four income kinds below; the
					/// four longs are always written.
					/// </summary>
					public class ScheduleFSIIncTypeJson
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
						public string DTAAReliefUs90or90A { get; set; }
						/// <summary>
						/// Json.NET finds this method by its name and calls it before writing
						/// DTAAReliefUs90or90A; returning false removes the key. A string of spaces
						/// still counts as non-empty and is written.
						/// </summary>
						public bool ShouldSerializeDTAAReliefUs90or90A()
						{
							return !string.IsNullOrEmpty(DTAAReliefUs90or90A);
						}
					}
					/// <summary>
					/// Same four figures as the per-kind line but with no relief-section string, so
					/// the total row never carries that key.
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
			public class ScheduleTR1Json
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleTRJson> ScheduleTR { get; set; }
				/// <summary>
				/// The four totals are ordinary settable values; nothing in this class sums them
				/// from the ScheduleTR list, so keeping them consistent is up to the caller.
				/// </summary>
				public long TotalTaxPaidOutsideIndia { get; set; }
				public long TotalTaxReliefOutsideIndia { get; set; }
				public long TaxReliefOutsideIndiaDTAA { get; set; }
				public long TaxReliefOutsideIndiaNotDTAA { get; set; }
				public string TaxPaidOutsideIndFlg { get; set; }
				public bool ShouldSerializeTaxPaidOutsideIndFlg()
				{
					return !string.IsNullOrEmpty(TaxPaidOutsideIndFlg);
				}
				public long AmtTaxRefunded { get; set; }
				/// <summary>
				/// Zero means the key is omitted, so an explicit zero can never be emitted; a
				/// negative amount is still written.
				/// </summary>
				public bool ShouldSerializeAmtTaxRefunded()
				{
					return AmtTaxRefunded != 0;
				}
				public string AssmtYrTaxRelief { get; set; }
				/// <summary>
				/// Dropped when null or empty, the same test as for TaxPaidOutsideIndFlg above.
				/// </summary>
				public bool ShouldSerializeAssmtYrTaxRelief()
				{
					return !string.IsNullOrEmpty(AssmtYrTaxRelief);
				}

				/// <summary>
				/// One row per country; both amounts are always written, and only the section
				/// string is conditional.
				/// </summary>
				public class ScheduleTRJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string TaxIdentificationNo { get; set; }
					public long TaxPaidOutsideIndia { get; set; }
					public long TaxReliefOutsideIndia { get; set; }
					public string ReliefClaimedUsSection { get; set; }
					public bool ShouldSerializeReliefClaimedUsSection()
					{
						return !string.IsNullOrEmpty(ReliefClaimedUsSection);
					}
				}
			}
			public class ScheduleFAJson
			{
				/// <summary>
				/// Ten independent lists, each omitted only when null; an empty list is still
				/// written as an empty array.
				/// </summary>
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
				/// No conditional members, so every field is written; dates are held as strings and
				/// no format is enforced here.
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
					public string AccOpenDate { get; set; }
					/// <summary>
					/// Amounts are whole numbers in long; an unset amount serializes as 0.
					/// </summary>
					public long PeakBalanceDuringYear { get; set; }
					public long ClosingBalance { get; set; }
					public long IntrstAccured { get; set; }
				}
				/// <summary>
				/// Same layout as the bank entry plus two amount-paid fields; all twelve are always
				/// written.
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
				/// The three income-tax fields at the end are always written, even when IncTaxAmt
				/// is 0 and the schedule strings are null.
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
				/// Mirrors the financial-interest row, with an address of the property in place of
				/// the entity details; nothing is conditional.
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
				/// Same shape as the property row, with NatureOfAsset in place of the address.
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
				/// The only conditional members here are IncAccuredInAcc, IncOfferedAmt and
				/// IncOfferedSchNo. IncAccuredTaxFlag and IncOfferedSch are always written, so a
				/// row with no offered income still carries an IncOfferedSch key, possibly null.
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
					/// Returning false for zero removes the key; for example, IncAccuredInAcc = 0
					/// and IncOfferedAmt = 500 yields only IncOfferedAmt among the two amounts.
					/// </summary>
					public bool ShouldSerializeIncAccuredInAcc()
					{
						return IncAccuredInAcc != 0;
					}
					public long IncOfferedAmt { get; set; }
					public bool ShouldSerializeIncOfferedAmt()
					{
						return IncOfferedAmt != 0;
					}
					public string IncOfferedSch { get; set; }
					public string IncOfferedSchNo { get; set; }
					public bool ShouldSerializeIncOfferedSchNo()
					{
						return !string.IsNullOrEmpty(IncOfferedSchNo);
					}
				}
				/// <summary>
				/// Unlike the signing-authority row, IncOfferedSch is conditional here as well, so
				/// all four income-offered members can disappear together when they are empty or
				/// zero.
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
					/// Zero removes the key; the paired IncDrvTaxFlag has no condition and is
					/// always written.
					/// </summary>
					public bool ShouldSerializeIncDrvFromTrust()
					{
						return IncDrvFromTrust != 0;
					}
					public long IncOfferedAmt { get; set; }
					public bool ShouldSerializeIncOfferedAmt()
					{
						return IncOfferedAmt != 0;
					}
					public string IncOfferedSch { get; set; }
					public bool ShouldSerializeIncOfferedSch()
					{
						return !string.IsNullOrEmpty(IncOfferedSch);
					}
					public string IncOfferedSchNo { get; set; }
					public bool ShouldSerializeIncOfferedSchNo()
					{
						return !string.IsNullOrEmpty(IncOfferedSchNo);
					}
				}
				/// <summary>
				/// Follows the trust row's pattern: IncDerived, IncOfferedAmt, IncOfferedSch and
				/// IncOfferedSchNo are dropped when zero or empty, while the name, address, nature
				/// and flag strings are always written.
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
					/// Negative values are not zero, so they are still written.
					/// </summary>
					public bool ShouldSerializeIncDerived()
					{
						return IncDerived != 0;
					}
					public string NatureOfInc { get; set; }
					public string IncDrvTaxFlag { get; set; }
					public long IncOfferedAmt { get; set; }
					public bool ShouldSerializeIncOfferedAmt()
					{
						return IncOfferedAmt != 0;
					}
					public string IncOfferedSch { get; set; }
					public bool ShouldSerializeIncOfferedSch()
					{
						return !string.IsNullOrEmpty(IncOfferedSch);
					}
					public string IncOfferedSchNo { get; set; }
					public bool ShouldSerializeIncOfferedSchNo()
					{
						return !string.IsNullOrEmpty(IncOfferedSchNo);
					}
				}
			}
			/// <summary>
			/// The spouse name and PAN are always written, while AadhaarOfSpouse is left out when
			/// null or empty.
			/// </summary>
			public class Schedule5A2014Json
			{
				public string NameOfSpouse { get; set; }
				public string PANOfSpouse { get; set; }
				public string AadhaarOfSpouse { get; set; }
				public bool ShouldSerializeAadhaarOfSpouse()
				{
					return !string.IsNullOrEmpty(AadhaarOfSpouse);
				}
				/// <summary>
				/// The four head-income objects are independent, and a null one is omitted.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson HPHeadIncome { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Sch5AIncTypeJson TotalHeadIncome { get; set; }

				/// <summary>
				/// All four amounts are always written; nothing here ties the apportioned figures
				/// to the received or deducted ones.
				/// </summary>
				public class Sch5AIncTypeJson
				{
					public long IncRecvdUndHead { get; set; }
					public long AmtApprndOfSpouse { get; set; }
					public long AmtTDSDeducted { get; set; }
					public long TDSApprndOfSpouse { get; set; }
				}
			}
			public partial class ScheduleALJson
			{
				/// <summary>
				/// A null list is omitted, but an empty list is written as an empty array.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public MovableAssetJson MovableAsset { get; set; }
				/// <summary>
				/// Always written, so an unset liability appears as 0.
				/// </summary>
				public long LiabilityInRelatAssets { get; set; }

				public class ImmovableDetailsJson
				{
					public string Description { get; set; }
					/// <summary>
					/// Has no NullValueHandling attribute, unlike its sibling object properties, so
					/// a null address is written as an explicit null under default serializer
					/// settings.
					/// </summary>
					public AddressALJson AddressAL { get; set; }
					public long Amount { get; set; }

					public class AddressALJson
					{
						/// <summary>
						/// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode and
						/// CountryCode have no conditions; only the name, street, PIN and zip
						/// members can be dropped.
						/// </summary>
						public string ResidenceNo { get; set; }
						public string ResidenceName { get; set; }
						public bool ShouldSerializeResidenceName()
						{
							return !string.IsNullOrEmpty(ResidenceName);
						}
						public string RoadOrStreet { get; set; }
						public bool ShouldSerializeRoadOrStreet()
						{
							return !string.IsNullOrEmpty(RoadOrStreet);
						}
						public string LocalityOrArea { get; set; }
						public string CityOrTownOrDistrict { get; set; }
						public string StateCode { get; set; }
						public string CountryCode { get; set; }
						/// <summary>
						/// An int, so 0 is both the unset value and the value that suppresses the
						/// key; PinCode and ZipCode are tested separately, so an address can carry
						/// a PIN, a zip, both, or neither.
						/// </summary>
						public int PinCode { get; set; }
						public bool ShouldSerializePinCode()
						{
							return PinCode != 0;
						}
						public string ZipCode { get; set; }
						public bool ShouldSerializeZipCode()
						{
							return !string.IsNullOrEmpty(ZipCode);
						}
					}
				}

				public partial class MovableAssetJson
				{
					/// <summary>
					/// Five plain totals, all written even when zero; nothing checks them against
					/// any other figure.
					/// </summary>
					public long DepositsInBank { get; set; }
					public long SharesAndSecurities { get; set; }
					public long InsurancePolicies { get; set; }
					public long LoansAndAdvancesGiven { get; set; }
					public long CashInHand { get; set; }
				}
			}
		}
	}
}
