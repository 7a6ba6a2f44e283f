/*
 * Nested data classes that Newtonsoft.Json serializes into JSON objects, with each property name
 * used as its JSON key. Optional values are dropped from the output through Json.NET's
 * ShouldSerialize<Property> convention: the serializer calls the method of that name before
 * writing the property and skips the key when it returns false. Strings are skipped when null or
 * empty, and some long fields are skipped when zero. Properties marked NullValueHandling.Ignore
 * are left out only when null. Nothing here computes values; callers fill every field before
 * serialization.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
	{
		public partial class ITRJSon
		{
			public partial class OthersIncDtlsExemptJson
			{
				public class OthersIncDtlsEIJson
				{
					public string NatureDesc { get; set; }
					public string OthNatOfInc { get; set; }
					/// <summary>
					/// Json.NET pairs this method with OthNatOfInc by name alone, so renaming
					/// either one silently turns the check off. Null and "" are both omitted, but a
					/// value of " " is still written.
					/// </summary>
					public bool ShouldSerializeOthNatOfInc()
					{
						if (String.IsNullOrEmpty(this.OthNatOfInc)) return false;
						return true;
					}
					public long OthAmount { get; set; }
				}
			}
			public class UnutilizedCgJson
			{
				/// <summary>
				/// When the list is null the key is left out entirely; an empty list is still
				/// written as [].
				/// </summary>
				[JsonProperty("UnutilizedCgPrvYrDtls", NullValueHandling = NullValueHandling.Ignore)]
				public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
				public class UnutilizedCgPrvYrDtlsJson
				{
					public string PrvYrInWhichAsstTrnsfrd { get; set; }
					public string SectionClmd { get; set; }
					public string YrInWhichAssetAcq { get; set; }
					public long AmtUtilized { get; set; }
					public long AmtUnutilized { get; set; }
				}
			}
			public class TrnsfImmblPrprtyJson
			{
				[JsonProperty("TrnsfImmblPrprtyDtls", NullValueHandling = NullValueHandling.Ignore)]
				public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
				public class TrnsfImmblPrprtyDtlsJson
				{
					public string NameOfBuyer { get; set; }
					public string PANofBuyer { get; set; }
					/// <summary>
					/// Both null and "" leave the PANofBuyer key out of the JSON.
					/// </summary>
					public bool ShouldSerializePANofBuyer()
					{
						if (!string.IsNullOrEmpty(this.PANofBuyer)) return true;
						return false;
					}
					/// <summary>
					/// The spelling is kept as it stands because the property name is the JSON key,
					/// so correcting it would change the emitted key.
					/// </summary>
					public string AaadhaarOfBuyer { get; set; }
					public bool ShouldSerializeAaadhaarOfBuyer()
					{
						if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer)) return true;
						return false;
					}
					public float PercentageShare { get; set; }
					public long Amount { get; set; }
					public string AddressOfProperty { get; set; }
					public string StateCode { get; set; }
					public long PinCode { get; set; }
					/// <summary>
					/// Because a long defaults to 0, a pin code that is never set is never written.
					/// ZipCode has its own check below, so both, either or neither can appear.
					/// </summary>
					public bool ShouldSerializePinCode()
					{
						if (this.PinCode == 0) return false;
						return true;
					}
					public string ZipCode { get; set; }
					public bool ShouldSerializeZipCode()
					{
						if (String.IsNullOrEmpty(this.ZipCode)) return false;
						return true;
					}
					/// <summary>
					/// No ShouldSerialize method guards this property, so it is written even when
					/// the default "91" is never changed.
					/// </summary>
					public string CountryCode { get; set; } = "91";
				}
			}
			public class NRICgDTAAJson
			{
				[JsonProperty("NRIDTAADtls", NullValueHandling = NullValueHandling.Ignore)]
				public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
				public class NRIDTAADtlsJson
				{
					public long DTAAamt { get; set; }
					public string ItemNoincl { get; set; }
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string DTAAarticle { get; set; }
					public float RateAsPerTreaty { get; set; }
					public string TaxRescertifiedFlag { get; set; }
					public string SecITAct { get; set; }
					public float RateAsPerITAct { get; set; }
					public float ApplicableRate { get; set; }
				}
			}
			public class EquityOrUnitSec94TypeMFonSTTJson
			{
				public long FullConsideration { get; set; }
				/// <summary>
				/// A null DeductSec48 drops the key; otherwise it is written as a nested object
				/// with the four fields of DeductSec48Json.
				/// </summary>
				[JsonProperty("DeductSec48", NullValueHandling = NullValueHandling.Ignore)]
				public DeductSec48Json DeductSec48 { get; set; }
				public long BalanceCG { get; set; }
				public long LossSec94of7Or94of8 { get; set; }
				public long CapgainonAssets { get; set; }
			}
			public class DeductSec48Json
			{
				public long AquisitCost { get; set; }
				public long ImproveCost { get; set; }
				public long ExpOnTrans { get; set; }
				/// <summary>
				/// TotalDedn is stored as given. Nothing here adds up AquisitCost, ImproveCost and
				/// ExpOnTrans, so for 100, 20 and 5 the caller must supply 125 itself if a sum is
				/// wanted.
				/// </summary>
				public long TotalDedn { get; set; }
			}
			public class Sch80DeductAmtDtlsJson
			{
				public long DeductAmountSec80 { get; set; }
			}
			public class DateRangeTypeJson
			{
				public long Upto15Of6 { get; set; }
				public long Upto15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			/// <summary>
			/// This differs from DateRangeTypeJson only in its second bucket, Up16Of6To15Of9
			/// instead of Upto15Of9. Since property names are the JSON keys, the two cannot share
			/// one class.
			/// </summary>
			public class DateRangeTypeOSJson
			{
				public long Upto15Of6 { get; set; }
				public long Up16Of6To15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			public class ExciseCustomsVATJson
			{
				public long UnionExciseDuty { get; set; }
				public long ServiceTax { get; set; }
				public long VATorSaleTax { get; set; }
				public long Cess { get; set; }
				public long CentralGoodServiceTax { get; set; }
				public long StateGoodServiceTax { get; set; }
				public long IntegratedGoodServiceTax { get; set; }
				public long UnionTerrGoodServiceTax { get; set; }
				public long OthDutyTaxCess { get; set; }
				/// <summary>
				/// The total is stored as set and is not derived from the other nine amounts.
				/// </summary>
				public long TotExciseCustomsVAT { get; set; }
			}
			public class TaxDeductCreditDtlsJson
			{
				public long TaxDeductedOwnHands { get; set; }
				/// <summary>
				/// A zero amount omits the key rather than writing 0.
				/// </summary>
				public bool ShouldSerializeTaxDeductedOwnHands()
				{
					if (this.TaxDeductedOwnHands != 0) return true;
					return false;
				} 
				public long TaxDeductedIncome { get; set; }
				public bool ShouldSerializeTaxDeductedIncome()
				{
					if (this.TaxDeductedIncome != 0) return true;
					return false;
				}
				public long TaxDeductedTDS { get; set; }
				public bool ShouldSerializeTaxDeductedTDS()
				{
					if (this.TaxDeductedTDS != 0) return true;
					return false;
				}
				/// <summary>
				/// TaxClaimedOwnHands has no ShouldSerialize method, so unlike its neighbours it is
				/// written even when 0.
				/// </summary>
				public long TaxClaimedOwnHands { get; set; }
				public long TaxClaimedIncome { get; set; }
				public bool ShouldSerializeTaxClaimedIncome()
				{
					if (this.TaxClaimedIncome != 0) return true;
					return false;
				}
				public long TaxClaimedTDS { get; set; }
				public bool ShouldSerializeTaxClaimedTDS()
				{
					if (this.TaxClaimedTDS != 0) return true;
					return false;
				}
				public string TaxClaimedSpouseOthPrsnPAN { get; set; }
				public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
				{
					if (String.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN)) return false;
					return true;
				}
				public string SpouseOthPrsnAadhaar { get; set; }
				public bool ShouldSerializeSpouseOthPrsnAadhaar()
				{
					if (String.IsNullOrEmpty(this.SpouseOthPrsnAadhaar)) return false;
					return true;
				}
			}
			public class AddressDetailJson
			{
				public string AddrDetail { get; set; }
				public string CityOrTownOrDistrict { get; set; }
				public string StateCode { get; set; }
				public long PinCode { get; set; }
				/// <summary>
				/// This mirrors the PinCode rule in TrnsfImmblPrprtyDtlsJson: a zero or unset pin
				/// code is not written.
				/// </summary>
				public bool ShouldSerializePinCode()
				{
					if (this.PinCode == 0) return false;
					return true;
				}
				public string ZipCode { get; set; }
				public bool ShouldSerializeZipCode()
				{
					if (String.IsNullOrEmpty(this.ZipCode)) return false;
					return true;
				}
			}
			/// <summary>
			/// This has the same fields and omission rules as AddressDetailJson, plus CountryCode,
			/// which has no default here and no omission check.
			/// </summary>
			public class AddressDetailWithZipCodeJson
			{
				public string AddrDetail { get; set; }
				public string CityOrTownOrDistrict { get; set; }
				public string StateCode { get; set; }
				public string CountryCode { get; set; }
				public long PinCode { get; set; }
				public bool ShouldSerializePinCode()
				{
					if (this.PinCode == 0) return false;
					return true;
				}
				public string ZipCode { get; set; }
				public bool ShouldSerializeZipCode()
				{
					if (String.IsNullOrEmpty(this.ZipCode)) return false;
					return true;
				}
			}
			public class BusLossCurrYearSetoffTypeJSon
			{
				public long IncOfCurYrUnderThatHead { get; set; }
				public long BusLossSetoff { get; set; }
				public long IncOfCurYrAfterSetOff { get; set; }
			}
			/// <summary>
			/// Neither field is guarded, so both keys are always written: the amount as 0 when
			/// unset, the code as whatever value it holds.
			/// </summary>
			public class IncomeNotified89ATypeJson
			{
				public string NOT89ACountrycode { get; set; }
				public long NOT89AAmount { get; set; }
			}
		}
	}
}
