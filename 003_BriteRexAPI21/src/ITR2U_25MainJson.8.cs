/*
 * Plain data classes, nested inside the partial ITR2U_25MainJson.ITRJson, that Newtonsoft.Json
 * maps to and from JSON objects whose keys match the property names, since no attribute renames
 * any of them. The only logic is a few ShouldSerialize methods, which Newtonsoft.Json finds by
 * naming convention and calls while writing, to drop a property whose value counts as empty.
 * Amounts are Int64 whole numbers, rates are Single, and share counts and per-unit prices are
 * Double. Dates and codes stay as strings with no parsing or checks. Nesting sets the JSON shape:
 * each nested class is the value or list-element type of a property in its parent.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
	public partial class ITR2U_25MainJson
	{
		public partial class ITRJson
		{
			public class UnutilizedCgPrvYrStcgJson
			{
				/// <summary>
				/// When the list is null, serialization leaves out the UnutilizedCgPrvYrDtls key
				/// entirely instead of writing null; an empty list is still written as [].
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
				public class UnutilizedCgPrvYrDtlsJson
				{
					public string PrvYrInWhichAsstTrnsfrd { get; set; }
					public string SectionClmd { get; set; }
					public string YrInWhichAssetAcq { get; set; }
					public Int64 AmtUtilized { get; set; }
					public Int64 AmtUnutilized { get; set; }
				}
			}
			public class NRITaxUsDTAAStcgTypeJson
			{
				/// <summary>
				/// This list has no NullValueHandling setting, unlike UnutilizedCgPrvYrDtls, so a
				/// null list is written as JSON null unless the serializer settings ignore nulls.
				/// </summary>
				public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
				public class NRIDTAADtlsJson
				{
					public Int64 DTAAamt { get; set; }
					public string ItemNoincl { get; set; }
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string DTAAarticle { get; set; }
					/// <summary>
					/// The rates are Single, which keeps about seven significant digits. Nothing
					/// here relates RateAsPerTreaty, RateAsPerITAct and ApplicableRate to each
					/// other.
					/// </summary>
					public Single RateAsPerTreaty { get; set; }
					public string TaxRescertifiedFlag { get; set; }
					public string SecITAct { get; set; }
					public Single RateAsPerITAct { get; set; }
					public Single ApplicableRate { get; set; }
				}
			}
			public class Schedule112A115ADTypeJson
			{
				public string ShareOnOrBefore { get; set; }
				public string ShareTransferredOnOrBefore { get; set; }
				public string ISINCode { get; set; }
				public string ShareUnitName { get; set; }
				/// <summary>
				/// These are Double while totals such as TotSaleValue are Int64, so fractional
				/// units and prices are kept as they are. No rounding or check ties the per-unit
				/// values to the totals in this class.
				/// </summary>
				public Double NumSharesUnits { get; set; }
				public Double SalePricePerShareUnit { get; set; }
				public Int64 TotSaleValue { get; set; }
				public Int64 CostAcqWithoutIndx { get; set; }
				public Double AcquisitionCost { get; set; }
				public Int64 LTCGBeforelowerB1B2 { get; set; }
				public Double FairMktValuePerShareunit { get; set; }
				public Int64 TotFairMktValueCapAst { get; set; }
				public Double ExpExclCnctTransfer { get; set; }
				public Int64 TotalDeductions { get; set; }
				public Int64 Balance { get; set; }
			}
			public class DateRangeTypeJson
			{
				public DateRangeJson DateRange { get; set; }
				public class DateRangeJson
				{
					/// <summary>
					/// Each property is a separate JSON key under DateRange, and all five are
					/// written even when 0. The class does not check how the buckets relate to each
					/// other.
					/// </summary>
					public Int64 Upto15Of6 { get; set; }
					public Int64 Upto15Of9 { get; set; }
					public Int64 Up16Of9To15Of12 { get; set; }
					public Int64 Up16Of12To15Of3 { get; set; }
					public Int64 Up16Of3To31Of3 { get; set; }
				}
			}
			public class AddressDetail80GJson
			{
				public string AddrDetail { get; set; }
				public string CityOrTownOrDistrict { get; set; }
				public string StateCode { get; set; }
				public Int64 PinCode { get; set; }
			}
			public class AddressDetailJson
			{
				public string AddrDetail { get; set; }
				public string CityOrTownOrDistrict { get; set; }
				public string StateCode { get; set; }
				/// <summary>
				/// Newtonsoft.Json calls ShouldSerializePinCode before writing PinCode, and a false
				/// result leaves the key out. An unset PinCode (default 0) therefore never appears
				/// in the output. For example, PinCode = 0 gives no key, while PinCode = 123456
				/// writes "PinCode":123456.
				/// </summary>
				public bool ShouldSerializePinCode()
				{
					if (PinCode == 0)
						return false;
					return true;
				}
				/// <summary>
				/// This PinCode is int, against Int64 in the other two address classes.
				/// Deserializing a number beyond the int range into it fails.
				/// </summary>
				public int PinCode { get; set; }
				/// <summary>
				/// Null and empty string both suppress ZipCode, so no empty ZipCode key can be
				/// written; a whitespace-only value is still written.
				/// </summary>
				public bool ShouldSerializeZipCode()
				{
					if (String.IsNullOrEmpty(ZipCode))
						return false;
					return true;
				}
				public string ZipCode { get; set; }
			}
			public class AddressDetailWithZipCodeJson
			{
				public string AddrDetail { get; set; }
				public string CityOrTownOrDistrict { get; set; }
				public string StateCode { get; set; }
				public string CountryCode { get; set; }
				/// <summary>
				/// These are the same suppression rules as AddressDetailJson, applied to an Int64
				/// PinCode. CountryCode has no such method and is written even when null, unless
				/// the settings ignore nulls.
				/// </summary>
				public bool ShouldSerializePinCode()
				{
					if (PinCode == 0)
						return false;
					return true;
				}
				public Int64 PinCode { get; set; }
				public bool ShouldSerializeZipCode()
				{
					if (String.IsNullOrEmpty(ZipCode))
						return false;
					return true;
				}
				public string ZipCode { get; set; }
			}
			public class TaxDeductCreditDtlsJson
			{
				public Int64 TaxDeductedOwnHands { get; set; }
				public Int64 TaxDeductedIncome { get; set; }
				public Int64 TaxDeductedTDS { get; set; }
				public Int64 TaxClaimedOwnHands { get; set; }
				public Int64 TaxClaimedIncome { get; set; }
				public Int64 TaxClaimedTDS { get; set; }
				public string TaxClaimedSpouseOthPrsnPAN { get; set; }
				/// <summary>
				/// The PAN and Aadhaar fields are left out when null or empty. The six amounts have
				/// no such method and are written even when 0, unless the settings drop default
				/// values.
				/// </summary>
				public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
				{
					if (!String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
						return true;
					else
						return false;
				}

				public string SpouseOthPrsnAadhaar { get; set; }
				public bool ShouldSerializeSpouseOthPrsnAadhaar()
				{
					if (!String.IsNullOrEmpty(SpouseOthPrsnAadhaar))
						return true;
					else
						return false;
				}
			}
			public class ScheduleESOPJson
			{
				public string PanofStartUp { get; set; }
				public string DPIITRegNo { get; set; }
				/// <summary>
				/// The per-year properties are independent. Any one left null is written as JSON
				/// null under default settings, since none has NullValueHandling or a
				/// ShouldSerialize method.
				/// </summary>
				public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
				/// <summary>
				/// Each year class declares its own nested ScheduleESOPEventDtlsJson. The event
				/// classes of different years are therefore distinct types even though their
				/// members match, and copying between years needs member-by-member assignment.
				/// </summary>
				public class ScheduleESOP2122_TypeJson
				{
					public string AssessmentYear { get; set; }
					public Int64 TaxDeferredBFEarlierAY { get; set; }
					public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
					public class ScheduleESOPEventDtlsJson
					{
						public string SecurityType { get; set; }
						public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
						public class ScheduleESOPEventDtlsTypeJson
						{
							public string Date { get; set; }
							public Int64 TaxAttributedAmt { get; set; }
						}
						public string CeasedEmployee { get; set; }
						public string DateOfCeasing { get; set; }
					}
					/// <summary>
					/// Across the year classes the member names match except for the total, whose
					/// name varies, so the JSON key for the total depends on which year class holds
					/// it.
					/// </summary>
					public Int64 TotalTaxAttributedAmt21 { get; set; }
					public Int64 TaxPayableCurrentAY { get; set; }
					public Int64 BalanceTaxCF { get; set; }

				}
				public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
				public class ScheduleESOP2223_TypeJson
				{
					public string AssessmentYear { get; set; }
					public Int64 TaxDeferredBFEarlierAY { get; set; }
					public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
					public class ScheduleESOPEventDtlsJson
					{
						public string SecurityType { get; set; }
						public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
						public class ScheduleESOPEventDtlsTypeJson
						{
							public string Date { get; set; }
							public Int64 TaxAttributedAmt { get; set; }
						}
						public string CeasedEmployee { get; set; }
						public string DateOfCeasing { get; set; }
					}
					public Int64 TotalTaxAttributedAmt22 { get; set; }
					public Int64 TaxPayableCurrentAY { get; set; }
					public Int64 BalanceTaxCF { get; set; }
				}
				public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }
				public class ScheduleESOP2324_TypeJson
				{
					public string AssessmentYear { get; set; }
					public Int64 TaxDeferredBFEarlierAY { get; set; }
					public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
					public class ScheduleESOPEventDtlsJson
					{
						public string SecurityType { get; set; }
						public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
						public class ScheduleESOPEventDtlsTypeJson
						{
							public string Date { get; set; }
							public Int64 TaxAttributedAmt { get; set; }
						}
						public string CeasedEmployee { get; set; }
						public string DateOfCeasing { get; set; }
					}
					public Int64 TotalTaxAttributedAmt23 { get; set; }
					public Int64 TaxPayableCurrentAY { get; set; }
					public Int64 BalanceTaxCF { get; set; }
				}
				public ScheduleESOP2425_TypeJson ScheduleESOP2425_Type { get; set; }
				public class ScheduleESOP2425_TypeJson
				{
					public string AssessmentYear { get; set; }
					public Int64 TaxDeferredBFEarlierAY { get; set; }
					public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
					public class ScheduleESOPEventDtlsJson
					{
						public string SecurityType { get; set; }
						public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
						public class ScheduleESOPEventDtlsTypeJson
						{
							public string Date { get; set; }
							public Int64 TaxAttributedAmt { get; set; }
						}
						public string CeasedEmployee { get; set; }
						public string DateOfCeasing { get; set; }
					}
					public Int64 TotalTaxAttributedAmt23 { get; set; }
					public Int64 TaxPayableCurrentAY { get; set; }
					public Int64 BalanceTaxCF { get; set; }
				}
				public ScheduleESOP2526_TypeJson ScheduleESOP2526_Type { get; set; }
				/// <summary>
				/// This class carries only AssessmentYear and BalanceTaxCF, with no event details,
				/// deferred amount or total.
				/// </summary>
				public class ScheduleESOP2526_TypeJson
				{
					public string AssessmentYear { get; set; }
					public Int64 BalanceTaxCF { get; set; }
				}
				/// <summary>
				/// This total sits on ScheduleESOPJson itself, outside the year objects, and
				/// nothing here computes it from the per-year totals.
				/// </summary>
				public Int64 TotalTaxAttributedAmt { get; set; }
			}
			public class IncomeNotified89ATypeJson
			{
				/// <summary>
				/// Pairs one country-code string with one whole-number amount. Neither has a
				/// ShouldSerialize method, so both are always written.
				/// </summary>
				public string NOT89ACountrycode { get; set; }
				public Int64 NOT89AAmount { get; set; }
			}
		}
	}
}
