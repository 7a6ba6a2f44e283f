/*
 * Plain data classes carry the Salaries, HP and capital-gain schedule objects to and from JSON
 * through Newtonsoft.Json. The nested classes mirror the nesting of the JSON objects, so a caller
 * fills the outer object graph and hands it to the serializer, or deserializes into it. Nothing
 * here computes or validates amounts; every total and balance is stored exactly as given. What
 * reaches the output is decided only by attributes and ShouldSerialize methods: reference
 * properties marked NullValueHandling.Ignore drop out when null, and the ShouldSerialize methods
 * drop some strings when null or empty and some numbers when zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;



namespace BriteRex.API21
{
    public partial class ITR2_23MainJson
    {
		public partial class ITRJson
		{
			public partial class ScheduleSJson
			{
				public partial class SalariesJson
				{
					/// <summary>
					/// NatureOfPerquisitesJson and NatureOfProfitInLieuOfSalaryJson each declare
					/// their own nested OthersIncDtlsJson; the two have identical members but are
					/// separate types, so an item built for one list cannot be added to the other
					/// without copying.
					/// </summary>
					public class NatureOfPerquisitesJson
					{
						/// <summary>
						/// A null list is left out of the JSON on write, while an empty list is
						/// still written as an empty array; on read, a JSON null is skipped and the
						/// property keeps its current value.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							/// <summary>
							/// Newtonsoft.Json calls a public bool method named ShouldSerialize
							/// plus the property name before writing that property, so OthNatOfInc
							/// is omitted when null or "" but written when it holds only spaces;
							/// the method has no effect when reading JSON.
							/// </summary>
							public bool ShouldSerializeOthNatOfInc()
							{

								if ((String.IsNullOrEmpty(OthNatOfInc)))
									return false;
								else
									return true;
							}
							/// <summary>
							/// As a value type, OthAmount is always written, 0 included, since no
							/// ShouldSerialize method covers it and NullValueHandling does not
							/// apply to it.
							/// </summary>
							public long OthAmount { get; set; }
						}
					}
					public class NatureOfProfitInLieuOfSalaryJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							/// <summary>
							/// Same rule as the perquisite version: OthNatOfInc is written only
							/// when it has at least one character.
							/// </summary>
							public bool ShouldSerializeOthNatOfInc()
							{

								if ((String.IsNullOrEmpty(OthNatOfInc)))
									return false;
								else
									return true;
							}
							public long OthAmount { get; set; }
						}
					}

				}
				public class AllwncExemptUs10Json
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
					public class AllwncExemptUs10DtlsJson
					{
						/// <summary>
						/// SalNatureDesc has no attribute or ShouldSerialize method, so it is
						/// written even when null unless the serializer's own settings drop nulls.
						/// </summary>
						public string SalNatureDesc { get; set; }
						public string SalOthNatOfInc { get; set; }
						/// <summary>
						/// Returns true only for a non-empty string: "abc" is written, while null
						/// and "" are skipped.
						/// </summary>
						public bool ShouldSerializeSalOthNatOfInc()
						{

							if ((String.IsNullOrEmpty(SalOthNatOfInc)))
								return false;
							else
								return true;
						}
						public long SalOthAmount { get; set; }
					}
				}

			}
			/// <summary>
			/// PassThroghIncome and TotalIncomeChargeableUnHP are always written; nothing here sums
			/// IncomeOfHP across PropertyDetails, so the caller must keep the total consistent with
			/// the list.
			/// </summary>
			public class ScheduleHPJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<PropertyDetailsJson> PropertyDetails { get; set; }
				public long PassThroghIncome { get; set; }
				public long TotalIncomeChargeableUnHP { get; set; }

				public class PropertyDetailsJson
				{
					/// <summary>
					/// HPSNo, like the other serial-number fields, is not checked for uniqueness or
					/// order here; the JSON array keeps the list's insertion order whatever numbers
					/// it holds.
					/// </summary>
					public int HPSNo { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

					public string PropertyOwner { get; set; }


					/// <summary>
					/// Only this owner string carries NullValueHandling.Ignore; PropertyOwner,
					/// PropCoOwnedFlg and ifLetOut are written even when null, subject to the
					/// serializer's own settings.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string PropertyOwnerOther { get; set; }
					public string PropCoOwnedFlg { get; set; }
					/// <summary>
					/// AsseseeShareProperty is a double, so Newtonsoft writes a whole value such as
					/// 50 as 50.0.
					/// </summary>
					public double AsseseeShareProperty { get; set; }
					/// <summary>
					/// Nothing here ties PropCoOwnedFlg or ifLetOut to CoOwners or TenantDetails; a
					/// flag value does not decide whether the matching list is null, empty or
					/// filled.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<CoOwnersJson> CoOwners { get; set; }
					public string ifLetOut { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<TenantDetailsJson> TenantDetails { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public RentdetailsJson Rentdetails { get; set; }

					public class CoOwnersJson
					{
						public int CoOwnersSNo { get; set; }
						public string NameCoOwner { get; set; }
						public string PAN_CoOwner { get; set; }
						/// <summary>
						/// PAN_CoOwner and Aadhaar_CoOwner are omitted separately when null or "",
						/// so a co-owner entry may carry either, both or neither.
						/// </summary>
						public bool ShouldSerializePAN_CoOwner()
						{

							if ((String.IsNullOrEmpty(PAN_CoOwner)))
								return false;
							else
								return true;
						}
						public string Aadhaar_CoOwner { get; set; }
						public bool ShouldSerializeAadhaar_CoOwner()
						{

							if ((String.IsNullOrEmpty(Aadhaar_CoOwner)))
								return false;
							else
								return true;
						}
						public double PercentShareProperty { get; set; }
						/// <summary>
						/// The double is compared exactly with zero, so 0.0 is omitted while 0.01
						/// or a negative share is written; a co-owner with no share set therefore
						/// produces no PercentShareProperty key.
						/// </summary>
						public bool ShouldSerializePercentShareProperty()
						{

							if ((PercentShareProperty == 0))
								return false;
							else
								return true;

						}

					}
					public class TenantDetailsJson
					{
						public int TenantSNo { get; set; }
						public string NameofTenant { get; set; }
						public string PANofTenant { get; set; }
						/// <summary>
						/// PANofTenant, AadhaarofTenant and PANTANofTenant are each dropped when
						/// null or "" and written otherwise, independently of one another.
						/// </summary>
						public bool ShouldSerializePANofTenant()
						{

							if ((String.IsNullOrEmpty(PANofTenant)))
								return false;
							else
								return true;
						}
						public string AadhaarofTenant { get; set; }
						public bool ShouldSerializeAadhaarofTenant()
						{

							if ((String.IsNullOrEmpty(AadhaarofTenant)))
								return false;
							else
								return true;
						}
						public string PANTANofTenant { get; set; }
						public bool ShouldSerializePANTANofTenant()
						{

							if ((String.IsNullOrEmpty(PANTANofTenant)))
								return false;
							else
								return true;
						}
					}
					/// <summary>
					/// TotalUnrealizedAndTax, BalanceALV, ThirtyPercentOfBalance, TotalDeduct and
					/// IncomeOfHP are not derived from the other fields in this class, so any
					/// relationship among them must be kept by whoever fills the object.
					/// </summary>
					public class RentdetailsJson
					{
						/// <summary>
						/// AnnualLetableValue has no ShouldSerialize method and is always written,
						/// 0 included, unlike the four conditional amounts below.
						/// </summary>
						public long AnnualLetableValue { get; set; }
						public long RentNotRealized { get; set; }
						/// <summary>
						/// Uses != 0 rather than &gt; 0, so a negative amount such as -500 is still
						/// written; only exactly 0 is left out.
						/// </summary>
						public bool ShouldSerializeRentNotRealized()
						{

							if ((RentNotRealized != 0))
								return true;
							else
								return false;
						}
						public long LocalTaxes { get; set; }
						public bool ShouldSerializeLocalTaxes()
						{

							if ((LocalTaxes != 0))
								return true;
							else
								return false;
						}
						public long TotalUnrealizedAndTax { get; set; }
						public long BalanceALV { get; set; }
						public long AnnualOfPropOwned { get; set; }
						public long ThirtyPercentOfBalance { get; set; }
						public long IntOnBorwCap { get; set; }
						public bool ShouldSerializeIntOnBorwCap()
						{

							if ((IntOnBorwCap != 0))
								return true;
							else
								return false;
						}
						public long TotalDeduct { get; set; }
						public long ArrearsUnrealizedRentRcvd { get; set; }
						public bool ShouldSerializeArrearsUnrealizedRentRcvd()
						{

							if ((ArrearsUnrealizedRentRcvd != 0))
								return true;
							else
								return false;
						}
						/// <summary>
						/// IncomeOfHP is always written, so a property with no income still
						/// produces "IncomeOfHP": 0.
						/// </summary>
						public long IncomeOfHP { get; set; }
					}
				}
			}
			public partial class ScheduleCGFor23Json
			{
				/// <summary>
				/// Each sub-object is dropped when null, but the long totals are always written, so
				/// an otherwise empty object still serializes SumOfCGIncm, IncmFromVDATrnsf and
				/// TotScheduleCGFor23 as 0.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LongTermCapGain23Json LongTermCapGain23 { get; set; }

				public long SumOfCGIncm { get; set; }
				public long IncmFromVDATrnsf { get; set; }
				public long TotScheduleCGFor23 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeducClaimInfoJson DeducClaimInfo { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CurrYrLossesJson CurrYrLosses { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
				public class ShortTermCapGainFor23Json
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SaleofLandBuildJson SaleofLandBuild { get; set; }
					public class SaleofLandBuildJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
						public class SaleofLandBuildDtlsJson
						{
							/// <summary>
							/// Dates are plain strings with no format check, so whatever text the
							/// caller sets is written unchanged when non-empty.
							/// </summary>
							public string DateofPurchase { get; set; }
							public bool ShouldSerializeDateofPurchase()
							{
								if (!(String.IsNullOrEmpty(DateofPurchase)))
									return true;
								else
									return false;
							}
							public string DateofSale { get; set; }
							public bool ShouldSerializeDateofSale()
							{

								if (!(String.IsNullOrEmpty(DateofSale)))
									return true;
								else
									return false;
							}
							public long FullConsideration { get; set; }
							public long PropertyValuation { get; set; }
							/// <summary>
							/// FullConsideration, PropertyValuation and FullConsideration50C are
							/// independent fields; nothing here picks the larger value or fills one
							/// from another.
							/// </summary>
							public long FullConsideration50C { get; set; }
							public long AquisitCost { get; set; }
							public long ImproveCost { get; set; }
							public string ImproveDate { get; set; }
							public bool ShouldSerializeImproveDate()
							{

								if (!(String.IsNullOrEmpty(ImproveDate)))
									return true;
								else
									return false;
							}
							public long ExpOnTrans { get; set; }
							public long TotalDedn { get; set; }
							public long Balance { get; set; }
							public long DeductionUs54B { get; set; }
							public long STCGonImmvblPrprty { get; set; }
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
						}
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
					/// <summary>
					/// Each entry pairs a details object with MFSectionCode; a null
					/// EquityMFonSTTDtls is dropped, while MFSectionCode is written even when null,
					/// subject to serializer settings.
					/// </summary>
					public class EquityMFonSTTJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
						public string MFSectionCode { get; set; }
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
					/// <summary>
					/// Both amounts are always written, so a present NRITransacSec48Dtl object
					/// yields both keys even when they are 0.
					/// </summary>
					public class NRITransacSec48DtlJson
					{
						public long NRItaxSTTPaid { get; set; }

						public long NRItaxSTTNotPaid { get; set; }
					}
					/// <summary>
					/// NRISecur115AD and SaleOnOtherAssets share one type, so any change to
					/// EquityOrUnitSec94TypeJson changes the JSON of both.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public EquityOrUnitSec94TypeJson NRISecur115AD { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public EquityOrUnitSec94TypeJson SaleOnOtherAssets { get; set; }
					/// <summary>
					/// Nothing here ties UnutilizedStcgFlag to whether UnutilizedCg is present;
					/// each is set and written on its own terms.
					/// </summary>
					public string UnutilizedStcgFlag { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public UnutilizedCgPrvYrStcgJson UnutilizedCg { get; set; }
					public long AmtDeemedStcg { get; set; }
					public long TotalAmtDeemedStcg { get; set; }
					/// <summary>
					/// The pass-through amounts, DTAA totals and TotalSTCG are always written, and
					/// TotalSTCG is not summed from the sub-objects here.
					/// </summary>
					public long PassThrIncNatureSTCG { get; set; }
					public long PassThrIncNatureSTCG15Per { get; set; }
					public long PassThrIncNatureSTCG30Per { get; set; }
					public long PassThrIncNatureSTCGAppRate { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public NRITaxUsDTAAStcgTypeJson NRICgDTAA { get; set; }

					public long TotalAmtNotTaxUsDTAAStcg { get; set; }
					public long TotalAmtTaxUsDTAAStcg { get; set; }
					public long TotalSTCG { get; set; }
				}

				public partial class LongTermCapGain23Json
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SaleofLandBuildJson SaleofLandBuild { get; set; }
					public class SaleofLandBuildJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
						public class SaleofLandBuildDtlsJson
						{
							/// <summary>
							/// This SaleofLandBuildDtlsJson shares its name with the short-term one
							/// but is a distinct nested type with extra members such as
							/// AquisitCostIndex and CostOfImprovements, so entries cannot be moved
							/// between the two lists without copying.
							/// </summary>
							public long FullConsideration { get; set; }
							public string DateofPurchase { get; set; }
							public bool ShouldSerializeDateofPurchase()
							{

								if ((String.IsNullOrEmpty(DateofPurchase)))
									return false;
								else
									return true;
							}
							public string DateofSale { get; set; }
							public bool ShouldSerializeDateofDateofSale()
							{

								if ((String.IsNullOrEmpty(DateofSale)))
									return false;
								else
									return true;
							}
							public long PropertyValuation { get; set; }
							public long FullConsideration50C { get; set; }
							public long AquisitCost { get; set; }
							/// <summary>
							/// AquisitCostIndex is stored as given, not worked out from AquisitCost
							/// or DateofPurchase here.
							/// </summary>
							public long AquisitCostIndex { get; set; }
							/// <summary>
							/// Nothing keeps ImproveCost equal to the sum of the ImproveCost values
							/// inside CostOfImprovementsDtls; both are set separately.
							/// </summary>
							public long ImproveCost { get; set; }
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public CostOfImprovementsJson CostOfImprovements { get; set; }
							public class CostOfImprovementsJson
							{
								/// <summary>
								/// This list has no NullValueHandling attribute, so a null
								/// CostOfImprovementsDtls follows the serializer's null setting,
								/// whereas the enclosing CostOfImprovements object is dropped when
								/// null.
								/// </summary>
								public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
								public class CostOfImprovementsDtlsJson
								{
									/// <summary>
									/// In each improvement, slno, ImproveCost and CostOfImpIndex
									/// are always written, and ImproveDate is written even when
									/// null, subject to serializer settings.
									/// </summary>
									public int slno { get; set; }
									public long ImproveCost { get; set; }
									public string ImproveDate { get; set; }
									public long CostOfImpIndex { get; set; }
								}
							}
							public long ExpOnTrans { get; set; }
							public long TotalDedn { get; set; }
							public long Balance { get; set; }
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
							public long LTCGonImmvblPrprty { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DeductSec48Json DeductSec48 { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
						}
					}

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }
					/// <summary>
					/// This type serves both SaleofBondsDebntr and every Proviso112Applicable
					/// entry, so a change to it affects both places.
					/// </summary>
					public class EquityOrUnitSec54TypeDebn112Json
					{
						public long FullConsideration { get; set; }

						/// <summary>
						/// Unlike the other DeductSec48 properties, this one has no
						/// NullValueHandling attribute, so a null value follows the serializer's
						/// null setting instead of being dropped.
						/// </summary>
						public DeductSec48Json DeductSec48 { get; set; }
						public long BalanceCG { get; set; }
						public long DeductionUs54F { get; set; }
						public long CapgainonAssets { get; set; }
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
					public class Proviso112ApplicableJson
					{
						public string Proviso112SectionCode { get; set; }
						/// <summary>
						/// Proviso112Applicabledtls also has no NullValueHandling attribute, so an
						/// entry with null details follows the serializer's null setting.
						/// </summary>
						public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public EquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
					/// <summary>
					/// Shared by SaleOfEquityShareUs112A and NRISaleOfEquityShareUs112A; its three
					/// amounts are always written whenever the object is present.
					/// </summary>
					public class EquityShareUs112AJson
					{
						public long BalanceCG { get; set; }
						public long DeductionUs54F { get; set; }
						public long CapgainonAssets { get; set; }
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
					public class NRIProvisoSec48Json
					{
						public long LTCGWithoutBenefit { get; set; }

						public long DeductionUs54F { get; set; }

						public long BalanceCG { get; set; }

					}

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
					public class NRIOnSec112and115Json
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
						/// <summary>
						/// These entries have the same members as EquityOrUnitSec54TypeJson plus
						/// SectionCode, but the types are separate, so values must be copied field
						/// by field to move between them.
						/// </summary>
						public class NRIOnSec112and115DtlsJson
						{
							public string SectionCode { get; set; }

							public long FullValueConsdRecvUnqshr { get; set; }

							public long FairMrktValueUnqshr { get; set; }
							public long FullValueConsdSec50CA { get; set; }
							public long FullValueConsdOthUnqshr { get; set; }
							public long FullConsideration { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DeductSec48Json DeductSec48 { get; set; }

							public long BalanceCG { get; set; }

							public long DeductionUs54F { get; set; }
							public long CapgainonAssets { get; set; }
						}

					}

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public EquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }


					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
					/// <summary>
					/// All six amounts are always written when NRISaleofForeignAsset is present;
					/// the Bal fields are not derived from the Sale and Dedn fields here.
					/// </summary>
					public class NRISaleofForeignAssetJson
					{
						public long SaleonSpecAsset { get; set; }
						public long DednSpecAssetus115 { get; set; }
						public long BalonSpeciAsset { get; set; }
						public long SaleOtherSpecAsset { get; set; }
						public long DednOtherSpecAssetus115 { get; set; }
						public long BalOtherthanSpecAsset { get; set; }

					}

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public EquityOrUnitSec54TypeJson SaleofAssetNA { get; set; }
					public class EquityOrUnitSec54TypeJson
					{
						public long FullValueConsdRecvUnqshr { get; set; }
						public long FairMrktValueUnqshr { get; set; }
						public long FullValueConsdSec50CA { get; set; }
						public long FullValueConsdOthUnqshr { get; set; }
						public long FullConsideration { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public DeductSec48Json DeductSec48 { get; set; }

						public long BalanceCG { get; set; }

						public long DeductionUs54F { get; set; }
						public long CapgainonAssets { get; set; }
					}
					public string UnutilizedLtcgFlag { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
					/// <summary>
					/// The long-term UnutilizedCg shares its property name with the short-term one
					/// but uses this separate type, UnutilizedCgPrvYrLtcgJson.
					/// </summary>
					public class UnutilizedCgPrvYrLtcgJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
						public class UnutilizedCgPrvYrDtlsJson
						{
							public string PrvYrInWhichAsstTrnsfrd { get; set; }
							public string SectionClmd { get; set; }
							public string YrInWhichAssetAcq { get; set; }
							/// <summary>
							/// YrInWhichAssetAcq is dropped when null or "", while
							/// PrvYrInWhichAsstTrnsfrd and SectionClmd are always written.
							/// </summary>
							public bool ShouldSerializeYrInWhichAssetAcq()
							{

								if (!(String.IsNullOrEmpty(YrInWhichAssetAcq)))
									return true;
								else
									return false;
							}
							public long AmtUtilized { get; set; }
							/// <summary>
							/// AmtUtilized is left out only when exactly 0, whereas AmtUnutilized
							/// is always written, so an entry with nothing utilized still shows its
							/// unutilized amount.
							/// </summary>
							public bool ShouldSerializeAmtUtilized()
							{

								if ((AmtUtilized != 0))
									return true;
								else
									return false;
							}
							public long AmtUnutilized { get; set; }
						}
					}
					public long AmtDeemedLtcg { get; set; }
					public long TotalAmtDeemedLtcg { get; set; }
					public long PassThrIncNatureLTCG { get; set; }
					public long PassThrIncNatureLTCGUs112A { get; set; }
					public long PassThrIncNatureLTCG10Per { get; set; }
					public long PassThrIncNatureLTCG20Per { get; set; }
					/// <summary>
					/// This NRICgDTAA uses NRITaxUsDTAALtcgTypeJson, declared just below, while the
					/// short-term NRICgDTAA has a different type.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
					public partial class NRITaxUsDTAALtcgTypeJson
					{
						/// <summary>
						/// A null NRIDTAADtls list is dropped; each item's DTAAamt is always
						/// written, even when 0.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
						public partial class NRIDTAADtlsJson
						{
							public long DTAAamt { get; set; }
						}
					}
					/// <summary>
					/// TotalAmtNotTaxUsDTAALtcg, TotalAmtTaxUsDTAALtcg and TotalLTCG are written
					/// exactly as set; nothing here sums them from the sub-objects.
					/// </summary>
					public long TotalAmtNotTaxUsDTAALtcg { get; set; }
					public long TotalAmtTaxUsDTAALtcg { get; set; }
					public long TotalLTCG { get; set; }
				}
			}
		}
	}
}
