/*
 * Plain data classes nested inside ITR5Json that Newtonsoft.Json turns into a JSON document. Apart
 * from conditional-serialization hooks they hold no logic: amounts are long, rates and shares are
 * float, and text is string. Json.NET calls a public bool method named ShouldSerialize plus a
 * property name before writing that property, and leaves the property out when it returns false.
 * Several classes use this to drop empty strings or zero amounts, and a few mark members
 * NullValueHandling.Ignore so that a null list or object is left out. No state is shared and no
 * call order is needed: the caller fills an object graph and then serializes it.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class VerificationJson
                {
                    /// <summary>
                    /// None of these four strings has a hook, so under default serializer settings
                    /// a null one is written as a JSON null rather than left out.
                    /// </summary>
                    public class DeclarationJSon
                    {
                        public string AssesseeVerName { get; set; }
                        public string FatherName { get; set; }
                        public string AssesseeVerPAN { get; set; }
                        public string Capacity { get; set; }
                    }
                }

                /// <summary>
                /// Unlike AddressDetailJson this class has no hooks and no ZipCode, so an unset
                /// PinCode is written as 0.
                /// </summary>
                public class AddressDetail80GJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }

                public class OthersIncJson
                {
                    /// <summary>
                    /// There is no NullValueHandling attribute here, so a null list is written as
                    /// null under default settings, unlike the lists in UnutilizedCgJson and
                    /// TrnsfImmblPrprtyJson.
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }

                }

                public class OthersIncDtlsExemptJson
                {
                    /// <summary>
                    /// This uses the same JSON key as OthersIncJson.OthersIncDtls, but its elements
                    /// also carry NatureDesc, so the two element types can't be swapped.
                    /// </summary>
                    public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsEIJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Returns false for both null and "", so either value leaves the key out
                        /// entirely. OthAmount has no hook and is always written, including 0.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                        }
                        public long OthAmount { get; set; }
                    }
                }

                public class UnutilizedCgJson
                {
                    /// <summary>
                    /// NullValueHandling.Ignore leaves the key out only when the list is null. An
                    /// empty list is still written as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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
                    /// <summary>
                    /// As with UnutilizedCgPrvYrDtls, only a null list is left out, while an empty
                    /// one is written as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// The buyer's PAN and Aadhaar are each written only when non-empty, so a
                        /// buyer can appear with either, both, or neither.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer() { if (!string.IsNullOrEmpty(PANofBuyer)) return true; else return false; }
                        public string AaadhaarOfBuyer { get; set; }
                        public bool ShouldSerializeAaadhaarOfBuyer() { if (!string.IsNullOrEmpty(AaadhaarOfBuyer)) return true; else return false; }
                        /// <summary>
                        /// A float keeps about seven significant digits, so a share such as 33.33
                        /// is stored as the nearest float value, not exactly.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public long Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        public long PinCode { get; set; }
                    }
                }

                public class NRICgDTAAJson
                {
                    /// <summary>
                    /// Without an Ignore attribute a null list is written as null.
                    /// </summary>
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string DTAAarticle { get; set; }
                        /// <summary>
                        /// All three rates are floats and nothing here relates them. ApplicableRate
                        /// is stored exactly as the caller sets it.
                        /// </summary>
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
                    /// When DeductSec48 is null its key is left out, while the long fields around
                    /// it are always written, even when 0.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    public long BalanceCG { get; set; }
                    public long LossSec94of7Or94of8 { get; set; }
                    public long CapgainonAssets { get; set; }
                }

                /// <summary>
                /// Nothing here computes TotalDedn from the other three fields. With costs of 100,
                /// 20 and 5, TotalDedn stays 0 unless the caller sets it.
                /// </summary>
                public class DeductSec48Json
                {
                    public long AquisitCost { get; set; }
                    public long ImproveCost { get; set; }
                    public long ExpOnTrans { get; set; }
                    public long TotalDedn { get; set; }
                }

                public class DateRangeJson
                {
                    /// <summary>
                    /// Its second property is Upto15Of9, whereas DateRangeTypeOSJson has
                    /// Up16Of6To15Of9. Apart from that the two classes are identical, so they give
                    /// different JSON keys and can't be swapped.
                    /// </summary>
                    public long Upto15Of6 { get; set; }
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }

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
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }
                    /// <summary>
                    /// Nothing here computes this total from the fields above. The caller must set
                    /// it.
                    /// </summary>
                    public long TotExciseCustomsVAT { get; set; }
                }

                public class EmployerOrDeductorOrCollectDetlJson
                {
                    public string TAN { get; set; }
                    public string EmployerOrDeductorOrCollecterName { get; set; }
                }

                /// <summary>
                /// Each hook in this class leaves its amount out when it is exactly 0, and any
                /// non-zero value, negative ones included, is written. TaxClaimedOwnHands has no
                /// hook, so 0 is written as "TaxClaimedOwnHands":0, whereas a zero
                /// TaxDeductedIncome leaves no key at all.
                /// </summary>
                public class TaxDeductCreditDtlsJson
                {
                    public long TaxDeductedOwnHands { get; set; }
                    public bool ShouldSerializeTaxDeductedOwnHands() { if (TaxDeductedOwnHands != 0) return true; else return false; }
                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome() { if (TaxClaimedIncome != 0) return true; else return false; }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS() { if (TaxClaimedTDS != 0) return true; else return false; }
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    /// <summary>
                    /// The spouse or other person's PAN and Aadhaar are left out when null or "".
                    /// Nothing checks that they agree with each other or with the amounts.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar() { if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false; else return true; }
                }

                public class AddressDetailJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// A PinCode of 0, the default for an unset long, is left out. Any other value
                    /// is written.
                    /// </summary>
                    public bool ShouldSerializePinCode() { if (PinCode == 0) return false; else return true; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// Nothing requires exactly one of PinCode and ZipCode: both, one, or neither
                    /// may be written, depending on what the caller sets.
                    /// </summary>
                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty((ZipCode))) return false; else return true; }
                }

                public class AddressDetailWithZipCodeJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// CountryCode has no hook, so unlike PinCode and ZipCode it is written even
                    /// when null.
                    /// </summary>
                    public string CountryCode { get; set; }
                    public long PinCode { get; set; }
                    public bool ShouldSerializePinCode() { if (PinCode == 0) return false; else return true; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty((ZipCode))) return false; else return true; }
                }

                public class SpeculativeIncJSon
                {
                    /// <summary>
                    /// No code links these three values. The caller supplies each of them,
                    /// including IncOfCurYrAfterSetOff.
                    /// </summary>
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// Its shape is the same as SpeculativeIncJSon, but it is a separate type, so the
                /// two are not interchangeable where a property is typed as one of them.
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
}
