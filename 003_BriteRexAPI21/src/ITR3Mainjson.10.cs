/*
 * Nested data classes that Newtonsoft.Json turns into parts of an income-tax return's JSON tree,
 * and that it can fill again when reading JSON back. Json.NET finds each ShouldSerializeX method
 * by its name and skips property X when the method returns false. The code uses this to drop zero
 * amounts and empty strings. [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a
 * member that is null. With default serializer settings, every other property is always written,
 * so a zero long appears as 0 and an unset string as null.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3MainJson
    {
        public partial class ITRJSon
        { 
        public partial class ScheduleTCSJson
            {
            
                /// <summary>
                /// One entry of tax collected at source, nested as
                /// ITR3MainJson.ITRJSon.ScheduleTCSJson.TCSJson. By default Json.NET writes
                /// properties in declaration order, so reordering members changes the key order in
                /// the output.
                /// </summary>
                public class TCSJson
                {
                /// <summary>
                /// This has no ShouldSerialize method or attribute, so an unset collector is
                /// written as "EmployerOrDeductorOrCollectDetl": null rather than left out.
                /// </summary>
                public EmployerOrDeductorOrCollectDetlJson  EmployerOrDeductorOrCollectDetl { get; set; }
                public string DeductedYr { get; set; }
                /// <summary>
                /// The method name must match the property name exactly. If the property is renamed
                /// and this method is not, Json.NET stops calling it and the key is written even
                /// when empty. A null or "" DeductedYr leaves the key out.
                /// </summary>
                public bool ShouldSerializeDeductedYr()
                {
                        if (string.IsNullOrEmpty(DeductedYr)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// The test is != 0, not &gt; 0, so only exactly zero is dropped. A value of -5
                    /// is still written as -5.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTDSAmt()
                {
                        if (BroughtFwdTDSAmt != 0) return true;
                        else return false;
                    }
                    /// <summary>
                    /// This follows the same rule as BroughtFwdTDSAmt: TotalTCS 0 leaves the key
                    /// out, and any other value is written.
                    /// </summary>
                    public long TotalTCS { get; set; }
                public bool ShouldSerializeTotalTCS()
                {
                        if (TotalTCS != 0) return true;
                        else return false;
                    }
                    /// <summary>
                    /// AmtTCSClaimedThisYear and AmtCarriedFwd have no ShouldSerialize method, so
                    /// both are written even when they are 0.
                    /// </summary>
                    public long AmtTCSClaimedThisYear { get; set; }
                public long AmtCarriedFwd { get; set; }

            }
        }
    
    /// <summary>
    /// Declared directly inside ITRJSon, as a sibling of ScheduleTCSJson, not inside it. All its
    /// strings are written as null when they are unset.
    /// </summary>
    public class VerificationJSon
        {
            public DeclarationJSon Declaration { get; set; }
            public string Capacity { get; set; }

            /// <summary>
            /// Nested type that holds the name, father's name and PAN written under the
            /// "Declaration" key.
            /// </summary>
            public class DeclarationJSon
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }

            }
        }
            /// <summary>
            /// Unlike AddressDetailJson, PinCode here has no ShouldSerialize method, so an unset
            /// pin is written as 0. Because it is a long, any leading zeros of a code cannot
            /// survive.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }


            }
            /// <summary>
            /// The list carries no null handling. A null OthersIncDtls is written as null, and an
            /// empty list is written as [].
            /// </summary>
            public class OthersIncJson
            {
                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                public class OthersIncDtlsJson
                    {
                    public string OthNatOfInc { get; set; }
                    public long OthAmount { get; set; }
                }
            }
            /// <summary>
            /// Writes the same JSON key, OthersIncDtls, as OthersIncJson. Its elements add
            /// NatureDesc and make OthNatOfInc optional.
            /// </summary>
            public class OthersIncDtlsExemptJson
            {
                public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                public class OthersIncDtlsEIJson
                {
                    public string NatureDesc { get; set; }
                    public string OthNatOfInc  { get; set; }
                    /// <summary>
                    /// An empty or null OthNatOfInc is left out, while NatureDesc and OthAmount are
                    /// always written.
                    /// </summary>
                    public bool ShouldSerializeOthNatOfInc()
                    {
                        if (string.IsNullOrEmpty(OthNatOfInc)) return false;
                        else return true;
                    }
                    public long OthAmount { get; set; }
                }
            }
            public class UnutilizedCgJson
            {
                /// <summary>
                /// Ignore applies only to null. An empty list is not null, so it is still written
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                public class UnutilizedCgPrvYrDtlsJson
                {
                    /// <summary>
                    /// None of these element properties has a ShouldSerialize method, so null
                    /// strings and zero amounts all appear in the output.
                    /// </summary>
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }
            }
            public class TrnsfImmblPrprtyJson
            {
                /// <summary>
                /// A null list is omitted here too, but an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// The PAN and Aadhaar keys are checked separately. A buyer with both empty
                    /// gets neither key, and one with both set gets both.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                    }
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PercentageShare is a float, so the value is held in single precision, not as
                    /// an exact decimal.
                    /// </summary>
                    public float PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// The initializer sets "91" when an object is constructed. When reading JSON
                    /// that lacks this key, the object keeps "91". Setting the property to null
                    /// writes null.
                    /// </summary>
                    public string CountryCode { get; set; } = "91";
                }
            }
            /// <summary>
            /// The list has no null handling, so an unset NRIDTAADtls is written as null.
            /// </summary>
            public class NRICgDTAAJson
            {
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// All three rates are floats with no ShouldSerialize method, so each is
                    /// written even when it is 0.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }
            /// <summary>
            /// Only DeductSec48 can disappear, and only when it is null. The four longs are always
            /// written.
            /// </summary>
            public class EquityOrUnitSec94TypeMFonSTTJson
            {
                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// TotalDedn is a stored value, and nothing here computes it from AquisitCost,
            /// ImproveCost and ExpOnTrans. The caller must set all four.
            /// </summary>
            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
           
            /// <summary>
            /// A wrapper that writes a single amount under the key DeductAmountSec80.
            /// </summary>
            public class Sch80DeductAmtDtlsJson
            {
                public long DeductAmountSec80 { get; set; }
            }
            
            /// <summary>
            /// It has the same shape as DateRangeTypeOSJson except for the second key, Upto15Of9
            /// rather than Up16Of6To15Of9. The two classes therefore produce different JSON and
            /// cannot stand in for each other.
            /// </summary>
            public class DaterangeJSon
            {
                public long Upto15Of6 { get; set; }
                public long Upto15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            
            /// <summary>
            /// Its second bucket starts at Up16Of6, so its periods do not overlap the first bucket,
            /// unlike DaterangeJSon's Upto15Of9.
            /// </summary>
            public class DateRangeTypeOSJson
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            
            /// <summary>
            /// TotExciseCustomsVAT is set directly rather than summed from the nine fields above.
            /// All ten fields are written even when they are 0.
            /// </summary>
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
                public long TotExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Both strings are written as null when unset, because neither has a ShouldSerialize
            /// method.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
            /// <summary>
            /// Every amount except TaxClaimedOwnHands is left out when it is 0. For example, an
            /// entry with only TaxClaimedOwnHands = 0 set writes just {"TaxClaimedOwnHands":0}.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }
                public bool ShouldSerializeTaxDeductedOwnHands()
                {
                    if (TaxDeductedOwnHands != 0) 
                     return true;
                    else
                        return false;
                }
                    public long TaxDeductedIncome { get; set; }
                public bool ShouldSerializeTaxDeductedIncome()
                {
                    if (TaxDeductedIncome != 0)
                        return true;
                    else
                        return false;
                }
                    public long TaxDeductedTDS { get; set; }
                public bool ShouldSerializeTaxDeductedTDS()
                {
                    if (TaxDeductedTDS != 0)
                        return true;
                    else
                        return false;
                }
                    /// <summary>
                    /// TaxClaimedOwnHands has no ShouldSerialize method, so it is always written,
                    /// including 0.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                public bool ShouldSerializeTaxClaimedIncome()
                {
                    if (TaxClaimedIncome != 0)
                        return true;
                    else
                        return false;
                }
                    public long TaxClaimedTDS { get; set; }
                public bool ShouldSerializeTaxClaimedTDS()
                {
                    if (TaxClaimedTDS != 0)
                        return true;
                    else
                        return false;
                }
                    /// <summary>
                    /// The spouse or other person's PAN and Aadhaar are each omitted independently
                    /// when they are null or "".
                    /// </summary>
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false;
                    else return true;
                }                    
                    public string SpouseOthPrsnAadhaar { get; set; }
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false;
                    else return true;
                }
            }
            /// <summary>
            /// PinCode is dropped at 0 and ZipCode is dropped when empty. Setting only one writes
            /// only that key, setting both writes both, and setting neither writes neither.
            /// </summary>
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0) return false;
                    else return true;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode)) return false;
                    else return true;
                }
            }
            /// <summary>
            /// This has the same optional PinCode and ZipCode rules as AddressDetailJson, plus a
            /// CountryCode that is always written, as null when unset.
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
                    if (PinCode == 0) return false;
                    else return true;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode)) return false;
                    else return true;
                }
            }
            /// <summary>
            /// Nothing ties the three values together. IncOfCurYrAfterSetOff is not computed from
            /// the other two here.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }
            /// <summary>
            /// This has the same three keys as SpeculativeIncJSon, and the same rule that the
            /// caller supplies all three values.
            /// </summary>
            public class SpecifiedIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }
        }
    }
}
