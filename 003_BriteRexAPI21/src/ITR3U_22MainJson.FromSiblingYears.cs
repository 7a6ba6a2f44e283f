// Nested classes that ITR3U_22MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            /// <summary>
            /// Unlike the other address types, PinCode here is always written, so an unset address
            /// gives 0.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            /// <summary>
            /// Here the second bucket starts on 16 June instead of running from the start of the
            /// year to 15 September, so the two types cannot be swapped for one another.
            /// </summary>
            public class DateRangeTypeOSJson
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            /// <summary>
            /// The five buckets are cumulative cut-offs through the year to 31 March, as the names
            /// show; DateRangeTypeOSJson splits the second bucket differently.
            /// </summary>
            public class DaterangeJSon
            {
                public long Upto15Of6 { get; set; }
                public long Upto15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            public class EquityOrUnitSec94TypeMFonSTTJson
            {
                public long FullConsideration { get; set; }
                /// <summary>
                /// A null DeductSec48 drops the key; the other amounts are always written, zero
                /// included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            public class NRICgDTAAJson
            {
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// The three rates are floats and may not keep exact decimal values in the
                    /// JSON.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            public class OthersIncDtlsExemptJson
            {
                public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                public class OthersIncDtlsEIJson
                {
                    public string NatureDesc { get; set; }
                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// Null or empty OthNatOfInc drops the key; NatureDesc and OthAmount are always
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeOthNatOfInc()
                    {
                        if (string.IsNullOrEmpty(this.OthNatOfInc)) return false;
                        else return true;
                    }
                    public long OthAmount { get; set; }
                }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            public class OthersIncJson
            {
                /// <summary>
                /// No null handling here, so a null list is written as JSON null.
                /// </summary>
                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }
                    public long OthAmount { get; set; }
                }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            public class Sch80DeductAmtDtlsJson
            {
                public long DeductAmountSec80 { get; set; }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// Null or empty buyer PAN drops the key.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.PANofBuyer)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// The property name, spelled with three a's, is also the JSON key, so
                    /// correcting the spelling changes the serialized output.
                    /// </summary>
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// PercentageShare is a float, so a value such as 33.33 may show extra digits
                    /// when written as JSON.
                    /// </summary>
                    public float PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// Every new row starts with country code "91"; the caller must overwrite it
                    /// for property outside that country.
                    /// </summary>
                    public string CountryCode { get; set; } = "91";
                }
            }
            // Taken from ITR3_22MainJson (ITR3_22MainJson.10.cs), the nearest year that declares it.
            public class UnutilizedCgJson
            {
                /// <summary>
                /// Null list drops the key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
        }
    }
}
