/*
 * Nested data classes that Newtonsoft.Json turns into and reads from the nested JSON object tree,
 * one class per JSON object, with lists for repeated entries. Each value is a plain auto-property
 * that nothing here computes, so every total and derived amount is whatever the caller assigns.
 * Output is trimmed two ways: NullValueHandling.Ignore drops a null object or list, and a public
 * method named ShouldSerialize plus the property name drops a property when it returns false.
 * Properties with neither rule are always written, so a long left unset is written as 0.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
	public partial class ITR3_23MainJson
	{

		public partial class ITRJSon
		{
			public partial class ScheduleSJson
			{

				public partial class SalariesJson
				{
					/// <summary>
					/// Groups the salary detail rows; its rows are written under the key
					/// OthersIncDtls, the same key the sibling perquisite and profit classes use.
					/// </summary>
					public class NatureOfSalaryJson
					{

						/// <summary>
						/// A null list is left out of the output, but an empty list is still
						/// written as []. On reading, a missing key leaves the property null.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

						/// <summary>
						/// Declared separately inside each parent class, so this type,
						/// NatureOfPerquisitesJson.OthersIncDtlsJson and
						/// NatureOfProfitInLieuOfSalaryJson.OthersIncDtlsJson are distinct types
						/// with the same shape, and a row object of one cannot be added to
						/// another's list.
						/// </summary>
						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							/// <summary>
							/// Json.NET finds this method by its name, ShouldSerialize followed by
							/// the property name, so renaming OthNatOfInc without renaming the
							/// method silently drops the rule. Null and "" are both omitted, while
							/// " " is still written.
							/// </summary>
							public bool ShouldSerializeOthNatOfInc() { if (String.IsNullOrEmpty(OthNatOfInc)) return false; else return true; }

							/// <summary>
							/// No rule applies here, so an amount of 0 is written as 0 rather than
							/// omitted.
							/// </summary>
							public long OthAmount { get; set; }
						}
					}

					/// <summary>
					/// Same layout and rules as NatureOfSalaryJson, with its own nested row type.
					/// </summary>
					public class NatureOfPerquisitesJson
					{

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							public bool ShouldSerializeOthNatOfInc() { if (String.IsNullOrEmpty(OthNatOfInc)) return false; else return true; }
							public long OthAmount { get; set; }
						}
					}

					/// <summary>
					/// Third copy of the same layout, again with its own nested row type.
					/// </summary>
					public class NatureOfProfitInLieuOfSalaryJson
					{

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							public bool ShouldSerializeOthNatOfInc() { if (String.IsNullOrEmpty(OthNatOfInc)) return false; else return true; }
							public long OthAmount { get; set; }
						}
					}
				}

				/// <summary>
				/// Holds the rows for the AllwncExemptUs10Dtls list, which is left out when null.
				/// </summary>
				public class AllwncExemptUs10Json
				{

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

					public class AllwncExemptUs10DtlsJson
					{
						public string SalNatureDesc { get; set; }
						public string SalOthNatOfInc { get; set; }
						/// <summary>
						/// The Sal prefix on the property must also appear in the method name, or
						/// Json.NET will not link the two and SalOthNatOfInc will be written even
						/// when empty.
						/// </summary>
						public bool ShouldSerializeSalOthNatOfInc() { if (String.IsNullOrEmpty(SalOthNatOfInc)) return false; else return true; }
						public long SalOthAmount { get; set; }
					}
				}
			}

			/// <summary>
			/// The property list is optional in the output, while the two long totals that follow
			/// are always written, 0 included.
			/// </summary>
			public class ScheduleHPJson
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<PropertyDetailsJson> PropertyDetails { get; set; }
				/// <summary>
				/// The JSON key is the property name exactly as spelled, so changing this spelling
				/// changes the key in the output and the key expected when reading.
				/// </summary>
				public long PassThroghIncome { get; set; }
				public long TotalIncomeChargeableUnHP { get; set; }

				public class PropertyDetailsJson
				{
					/// <summary>
					/// Always written; nothing here checks that the numbers in a list are unique or
					/// in sequence.
					/// </summary>
					public long HPSNo { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
					public string PropertyOwner { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string PropertyOwnerOther { get; set; }
					/// <summary>
					/// No rule applies, so a null value is written as a JSON null unless the
					/// serializer's settings say otherwise.
					/// </summary>
					public string PropCoOwnedFlg { get; set; }
					/// <summary>
					/// A double rather than a long, so a fractional share is written with its
					/// decimals.
					/// </summary>
					public double AsseseeShareProperty { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<CoOwnersJson> CoOwners { get; set; }
					/// <summary>
					/// The key is written in lower camel case as declared, ifLetOut, not IfLetOut.
					/// </summary>
					public string ifLetOut { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<TenantDetailsJson> TenantDetails { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public RentdetailsJson Rentdetails { get; set; }

					public class CoOwnersJson
					{
						public long CoOwnersSNo { get; set; }
						public string NameCoOwner { get; set; }
						public string PAN_CoOwner { get; set; }
						/// <summary>
						/// The PAN and Aadhaar values of a co-owner are each omitted when null or
						/// empty, independently of each other.
						/// </summary>
						public bool ShouldSerializePAN_CoOwner() { if (String.IsNullOrEmpty(PAN_CoOwner)) return false; else return true; }
						public string Aadhaar_CoOwner { get; set; }
						public bool ShouldSerializeAadhaar_CoOwner() { if (String.IsNullOrEmpty(Aadhaar_CoOwner)) return false; else return true; }
						public double PercentShareProperty { get; set; }
						/// <summary>
						/// 0.0 and -0.0 both compare equal to 0 and are omitted, so an explicit
						/// zero share cannot be written. Any other value, such as 50.5, is written.
						/// </summary>
						public bool ShouldSerializePercentShareProperty() { if (PercentShareProperty == 0) return false; else return true; }
					}

					public class TenantDetailsJson
					{
						/// <summary>
						/// An int, unlike the long serial numbers used by the property and co-owner
						/// rows.
						/// </summary>
						public int TenantSNo { get; set; }
						public string NameofTenant { get; set; }

						public string PANofTenant { get; set; }
						public bool ShouldSerializePANofTenant() { if (String.IsNullOrEmpty(PANofTenant)) return false; else return true; }
						public string AadhaarofTenant { get; set; }
						public bool ShouldSerializeAadhaarofTenant() { if (String.IsNullOrEmpty(AadhaarofTenant)) return false; else return true; }
						public string PANTANofTenant { get; set; }
						/// <summary>
						/// Each of the three identifier strings has its own rule, so a row can
						/// carry any mix of them.
						/// </summary>
						public bool ShouldSerializePANTANofTenant() { if (String.IsNullOrEmpty(PANTANofTenant)) return false; else return true; }
					}

					/// <summary>
					/// Only RentNotRealized, LocalTaxes and ArrearsUnrealizedRentRcvd are dropped
					/// when 0. Every other amount, including the totals, is always written.
					/// </summary>
					public class RentdetailsJson
					{
						public long AnnualLetableValue { get; set; }
						public long RentNotRealized { get; set; }
						/// <summary>
						/// The check is != 0, so a negative amount such as -500 is written, and
						/// only an exact 0 is omitted.
						/// </summary>
						public bool ShouldSerializeRentNotRealized() { if (RentNotRealized != 0) return true; else return false; }
						public long LocalTaxes { get; set; }
						public bool ShouldSerializeLocalTaxes() { if (LocalTaxes != 0) return true; else return false; }
						public long TotalUnrealizedAndTax { get; set; }
						public long BalanceALV { get; set; }
						public long AnnualOfPropOwned { get; set; }
						public long ThirtyPercentOfBalance { get; set; }
						public long IntOnBorwCap { get; set; }
						public long TotalDeduct { get; set; }
						public long ArrearsUnrealizedRentRcvd { get; set; }
						public bool ShouldSerializeArrearsUnrealizedRentRcvd() { if (ArrearsUnrealizedRentRcvd != 0) return true; else return false; }
						public long IncomeOfHP { get; set; }
					}
				}
			}

			/// <summary>
			/// These nested objects have no Ignore rule, so an unset one is written as a JSON null
			/// instead of being left out.
			/// </summary>
			public class Itr3scheduleBPJSon
			{
				public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }
				public SpecBusinessIncJSon SpecBusinessInc { get; set; }
				public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }
				public long IncChrgUnHdProftGain { get; set; }
				public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

				public class BusinessincoththanspecJSon
				{
					/// <summary>
					/// The plain long fields are written even when 0, and none of the Tot or
					/// Adjusted fields below are derived here from the fields that come before
					/// them.
					/// </summary>
					public long ProfBfrTaxPL { get; set; }

					public long NetPLFromSpecBus { get; set; }

					public long NetPLFromSpecifiedBus { get; set; }
					public IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }
					public long PLUs44sChapXIIG { get; set; }
					public ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }
					public long TotalProfitFrmActCvrd { get; set; }
					public ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }
					public IncCredPLJSon IncCredPL { get; set; }
					public long BalancePLOthThanSpecBus { get; set; }
					public ExpdebtoplothheaddtlsJSon ExpDebToPLOthHeadDtls { get; set; }
					public long ExpDebToPLExemptInc { get; set; }
					public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
					public long TotExpDebPL { get; set; }

					public long AdjustedPLOthThanSpecBus { get; set; }
					public long DepreciationDebPLCosAct { get; set; }
					public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
					public long AdjustPLAfterDeprOthSpecInc { get; set; }
					public long AmtDebPLDisallowUs36 { get; set; }
					public long AmtDebPLDisallowUs37 { get; set; }
					public long AmtDebPLDisallowUs40 { get; set; }
					public long AmtDebPLDisallowUs40A { get; set; }
					public long AmtDebPLDisallowUs43B { get; set; }
					public long InterestDisAllowUs23SMEAct { get; set; }
					public long DeemIncUs41 { get; set; }
					public long DeemIncUs3380HHD80IA { get; set; }
					public long DeemIncUs32AD { get; set; }
					/// <summary>
					/// Each DeemInc field from here through DeemIncUs80IA is omitted when 0.
					/// DeemIncUs41, DeemIncUs3380HHD80IA and DeemIncUs43CA have no such method and
					/// are always written.
					/// </summary>
					public bool ShouldSerializeDeemIncUs32AD() { if (DeemIncUs32AD != 0) return true; else return false; }

					public long DeemIncUs33AB { get; set; }
					public bool ShouldSerializeDeemIncUs33AB() { if (DeemIncUs33AB != 0) return true; else return false; }

					public long DeemIncUs33ABA { get; set; }
					public bool ShouldSerializeDeemIncUs33ABA() { if (DeemIncUs33ABA != 0) return true; else return false; }

					public long DeemIncUs35ABA { get; set; }
					public bool ShouldSerializeDeemIncUs35ABA() { if (DeemIncUs35ABA != 0) return true; else return false; }

					public long DeemIncUs35ABB { get; set; }
					public bool ShouldSerializeDeemIncUs35ABB() { if (DeemIncUs35ABB != 0) return true; else return false; }

					public long DeemIncUs40A3A { get; set; }
					public bool ShouldSerializeDeemIncUs40A3A() { if (DeemIncUs40A3A != 0) return true; else return false; }

					public long DeemIncUs72A { get; set; }
					public bool ShouldSerializeDeemIncUs72A() { if (DeemIncUs72A != 0) return true; else return false; }

					public long DeemIncUs80HHD { get; set; }
					public bool ShouldSerializeDeemIncUs80HHD() { if (DeemIncUs80HHD != 0) return true; else return false; }

					public long DeemIncUs80IA { get; set; }
					public bool ShouldSerializeDeemIncUs80IA() { if (DeemIncUs80IA != 0) return true; else return false; }

					/// <summary>
					/// From here to DeductUs32_1_iii no ShouldSerialize method applies, so each of
					/// these amounts is written even when 0.
					/// </summary>
					public long DeemIncUs43CA { get; set; }
					public long OthItemDisallowUs28To44DA { get; set; }
					public long AnyOthIncNotInclInExpDisallowPL { get; set; }
					public long AnyOthIncNotInclInSalary { get; set; }
					public long AnyOthIncNotInclInBonus { get; set; }
					public long AnyOthIncNotInclInCommission { get; set; }
					public long AnyOthIncNotInclInInterest { get; set; }
					public long AnyOthIncNotInclInOthers { get; set; }
					public long IncProfDecLossAccICDSAdj { get; set; }
					public long TotAfterAddToPLDeprOthSpecInc { get; set; }
					public long DeductUs32_1_iii { get; set; }
					public long DeductUs32_AD { get; set; }
					/// <summary>
					/// Of the deduction fields, this is the only one dropped when 0.
					/// </summary>
					public bool ShouldSerializeDeductUs32_AD() { if (DeductUs32_AD != 0) return true; else return false; }

					public long DebPLUs35ExcessAmt { get; set; }
					public long AmtDisallUs40NowAllow { get; set; }
					public long AmtDisallUs43BNowAllow { get; set; }
					public long AnyOthAmtAllDeduct { get; set; }
					public long DecProfIncLossAccICDSAdj { get; set; }
					public long TotDeductionAmts { get; set; }
					public long PLAftAdjDedBusOthThanSpec { get; set; }
					public DeemedprofitbususJSon DeemedProfitBusUs { get; set; }
					public long NetPLAftAdjBusOthThanSpec { get; set; }

					public long NetPLBusOthThanSpec7A7B7C { get; set; }
					public long ChrgblIncUndrRule7 { get; set; }
					public long DeemedChrgblIncUndrRule7A { get; set; }
					public long DeemedChrgblIncUndrRule7B1 { get; set; }
					public long DeemedChrgblIncUndrRule7B1A { get; set; }
					public long DeemedChrgblIncUndrRule8 { get; set; }
					public long IncomeOtherThanRule { get; set; }

					public long BalIncDeemedFrmAgri { get; set; }

					/// <summary>
					/// Every field here is always written, 0 included. The Us115BBF and Us115BBG
					/// keys keep their Us prefix.
					/// </summary>
					public class IncreccredplothheaddtlsJSon
					{
						public long Salary { get; set; }
						public long HouseProperty { get; set; }
						public long CapitalGains { get; set; }
						public long OtherSources { get; set; }
						public long Dividend { get; set; }
						public long OtherThanDividend { get; set; }
						public long Us115BBF { get; set; }
						public long Us115BBG { get; set; }
						/// <summary>
						/// A C# name cannot begin with a digit, so this attribute maps the property
						/// to the key "115BBH" for both writing and reading, while its neighbours
						/// are written as "Us115BBF" and "Us115BBG".
						/// </summary>
						[JsonProperty("115BBH")]
						public long Us115BBH { get; set; }
					}

					public class ProfitlossinclrefrdsecJSon
					{
						public long ProfitLossUs44AD { get; set; }
						public long ProfitLossUs44ADA { get; set; }
						public long ProfitLossUs44AE { get; set; }
						public long ProfitLossUs44B { get; set; }
						public long ProfitLossUs44BB { get; set; }
						public long ProfitLossUs44BBA { get; set; }
						public long ProfitLossUs44DA { get; set; }
					}

					public class ProfitfrmactcvrdJSon
					{
						public long ProfitFrmActCvrdUndrRule7 { get; set; }
						public long ProfitFrmActCvrdUndrRule7A { get; set; }
						public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
						public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
						public long ProfitFrmActCvrdUndrRule8 { get; set; }
					}

					/// <summary>
					/// The OthExempInc and TotExempIncPL amounts are stored as given and are not
					/// summed from the OtherExmptIncDtls rows.
					/// </summary>
					public class IncCredPLJSon
					{
						public long FirmShareInc { get; set; }
						public long AOPBOISharInc { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
						public long OthExempInc { get; set; }
						public long TotExempIncPL { get; set; }

						public class OtherExmptIncDtlsJSon
						{
							public string OperatingRevenueName { get; set; }
							public long OperatingRevenueAmt { get; set; }
						}
					}

					public class ExpdebtoplothheaddtlsJSon
					{
						public long Salary { get; set; }
						public long HouseProperty { get; set; }
						public long CapitalGains { get; set; }
						public long OtherSources { get; set; }
						public long Dividend { get; set; }
						/// <summary>
						/// Dividend and Inccredpl are dropped when 0, although the matching
						/// Dividend field in IncreccredplothheaddtlsJSon is always written.
						/// </summary>
						public bool ShouldSerializeDividend() { if (Dividend != 0) return true; else return false; }
						public long Inccredpl { get; set; }
						public bool ShouldSerializeInccredpl() { if (Inccredpl != 0) return true; else return false; }
						public long Us115BBF { get; set; }
						public long Us115BBG { get; set; }
						[JsonProperty("115BBH")]
						public long Us115BBH { get; set; }
					}

					/// <summary>
					/// All eight amounts are always written, 0 included.
					/// </summary>
					public class DeemedprofitbususJSon
					{
						public long Section44AD { get; set; }
						public long Section44ADA { get; set; }
						public long Section44AE { get; set; }
						public long Section44B { get; set; }
						public long Section44BB { get; set; }
						public long Section44BBA { get; set; }
						public long Section44DA { get; set; }
						/// <summary>
						/// Stored as assigned, so it equals the sum of the seven section fields
						/// only if the caller sets it that way.
						/// </summary>
						public long TotDeemedProfitBusUs { get; set; }
					}

					public class DepreciationAllowITAct32JSon
					{
						public long DepreciationAllowUs32_1_ii { get; set; }
						public long DepreciationAllowUs32_1_i { get; set; }
						public long TotDeprAllowITAct { get; set; }
					}
				}

				public class SpecBusinessIncJSon
				{
					public long NetPLFrmSpecBus { get; set; }
					public long AdditionUs28to44DA { get; set; }
					public long DeductUs28to44DA { get; set; }
					public long AdjustedPLFrmSpecuBus { get; set; }
				}

				public class SpecifiedBusinessIncJSon
				{
					public long NetPLFrmSpecifiedBus { get; set; }
					public long AddSec28to44DA { get; set; }
					public long DedSec28to44DAOTDedSec35AD { get; set; }
					public long ProfitLossSpecifiedBusiness { get; set; }
					public long DeductionUs35AD { get; set; }
					/// <summary>
					/// Only this deduction is dropped when 0, and the other amounts of this class
					/// are always written.
					/// </summary>
					public bool ShouldSerializeDeductionUs35AD() { if (DeductionUs35AD != 0) return true; else return false; }

					public long PLFrmSpecifiedBus { get; set; }

					/// <summary>
					/// Each row holds a single string under the key DedUs35ADSubSec5.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }

					public class DedUs35ADSubSec5DtlsJSon
					{
						public string DedUs35ADSubSec5 { get; set; }
					}
				}

				public class BusSetoffCurrYrJSon
				{
					public long LossSetOffOnBusLoss { get; set; }

					/// <summary>
					/// Both nested income objects are omitted when null, while the two long totals
					/// around them are always written.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SpeculativeIncJSon SpeculativeInc { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SpecifiedIncJSon SpecifiedInc { get; set; }
					public long TotLossSetOffOnBus { get; set; }
					public long LossRemainSetOffOnBus { get; set; }
				}
			}

			/// <summary>
			/// Holds a single PlantMachinery object, which has no Ignore rule and so is written as
			/// null when unset.
			/// </summary>
			public class ScheduleDPMJSon
			{

				public PlantMachineryJSon PlantMachinery { get; set; }

				public class PlantMachineryJSon
				{

					/// <summary>
					/// The three rate slots share one type and so carry the same depreciation
					/// fields, including the half-rate and additions amounts.
					/// </summary>
					public RateDtlsJSon Rate15 { get; set; }
					public RateDtlsJSon Rate30 { get; set; }
					public RateDtlsJSon Rate40 { get; set; }

					/// <summary>
					/// Rate45 has its own type, whose detail object lacks the addition, half-rate
					/// and additional-depreciation fields, so its JSON carries fewer keys than the
					/// other rate slots.
					/// </summary>
					public Rate45DtlsJSon Rate45 { get; set; }

					public class RateDtlsJSon
					{
						public DepreciationDetailDPMJson DepreciationDetail { get; set; }
					}

					public class Rate45DtlsJSon
					{
						/// <summary>
						/// C# resolves this name to the DepreciationDetailDPMJson nested just
						/// below, not to the wider one declared in PlantMachineryJSon, so the two
						/// classes must be edited separately.
						/// </summary>
						public DepreciationDetailDPMJson DepreciationDetail { get; set; }

						public class DepreciationDetailDPMJson
						{
							public long WDVFirstDay { get; set; }
							public long RealizationTotalPeriod { get; set; }
							public long FullRateDeprAmt { get; set; }
							public long DepreciationAtFullRate { get; set; }
							public long TotalDepreciation { get; set; }
							public long DepDisAllowUs38_2 { get; set; }
							public long NetAggregateDepreciation { get; set; }
							public long ProportionateAggDepreciation { get; set; }
							public long ExpdrOnTrforSaleAsset { get; set; }
							public long CapGainUs50 { get; set; }
							public long WDVLastDay { get; set; }
						}
					}

					/// <summary>
					/// The detail type used by RateDtlsJSon. Every amount is always written, and no
					/// total here is derived from the others.
					/// </summary>
					public class DepreciationDetailDPMJson
					{
						public long WDVFirstDay { get; set; }
						public long AdditionsGrThan180Days { get; set; }
						public long RealizationTotalPeriod { get; set; }
						public long FullRateDeprAmt { get; set; }
						public long AdditionsLessThan180Days { get; set; }
						public long RealizationPeriodLessThan180days { get; set; }
						public long HalfRateDeprAmt { get; set; }
						public long DepreciationAtFullRate { get; set; }
						public long DepreciationAtHalfRate { get; set; }
						public long AddlnDeprOnGT180DayAdditions { get; set; }
						public long AddlnDeprOnLessThan180DayAdditions { get; set; }
						public long AddlnDeprOnAssetLessThan180Days { get; set; }
						public long TotalDepreciation { get; set; }
						public long DepDisAllowUs38_2 { get; set; }
						public long NetAggregateDepreciation { get; set; }
						public long ProportionateAggDepreciation { get; set; }
						public long ExpdrOnTrforSaleAsset { get; set; }
						public long CapGainUs50 { get; set; }
						public long WDVLastDay { get; set; }
					}
				}
			}

			public partial class ScheduleDOAJSon
			{

				/// <summary>
				/// Each asset-class object below has no Ignore rule and is written as a JSON null
				/// when unset.
				/// </summary>
				public LandJSon Land { get; set; }

				public BuildingJSon Building { get; set; }

				public FurniturefittingsJSon FurnitureFittings { get; set; }

				public IntangibleassetsJSon IntangibleAssets { get; set; }

				public ShipsJSon Ships { get; set; }

				public class LandJSon
				{

					/// <summary>
					/// Land holds only opening and closing values, with no rate or depreciation
					/// amounts.
					/// </summary>
					public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

					public class DepreciationDetailForLandJSon
					{
						public long WDVFirstDay { get; set; }
						public long WDVLastDay { get; set; }
					}
				}

				public partial class BuildingJSon
				{
					/// <summary>
					/// Buildings are split into three rate slots, each with its own type, unlike
					/// the shared RateDtlsJSon used for plant and machinery.
					/// </summary>
					public Rate5JSon Rate5 { get; set; }
					public Rate10JSon Rate10 { get; set; }
					public Rate40JSon Rate40 { get; set; }
				}
			}
		}
	}
}
