/*
 * Plain data classes for nested parts of the ITR6MainJson.ITRJSon object, written out by
 * Newtonsoft.Json. They hold no logic beyond controlling which keys appear in the output. Nullable
 * lists are dropped when null, and Json.NET finds the ShouldSerialize methods by name to leave out
 * empty strings and zero amounts. Callers fill in the properties and then serialize; the classes
 * share no state.
 */
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {

            public partial class NRICgDTAAJson
            {
                public partial class NRIDTAADtlsJson
                {
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }
            public class UnutilizedCgJson
            {
                /// <summary>
                /// With NullValueHandling.Ignore, a null list leaves the key out of the JSON
                /// entirely, but an empty list is still written as [].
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
            public class DateRangeTypeOSJson
            {
                /// <summary>
                /// No ShouldSerialize method covers these five buckets, so each one is always
                /// written, even when it is zero.
                /// </summary>
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class ExemptionOrDednUs54JSon
            {
                public long ExemptionGrandTotal { get; set; }
                /// <summary>
                /// The outer total stands apart from each entry's own ExemptionGrandTotal, and
                /// nothing here keeps the two in step.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                    public long ExemptionGrandTotal { get; set; }

                }
            }
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// Json.NET calls this by its name before writing PANofBuyer. If it returns
                    /// false for null or "", the key is omitted instead of being written as null or
                    /// an empty string.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!(string.IsNullOrEmpty(PANofBuyer))) return true; else return false;
                    }
                    public string AaadhaarOfBuyer { get; set; }
                    /// <summary>
                    /// This check is independent of the PAN check, so the output may contain both
                    /// buyer identifiers, either one, or neither.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!(string.IsNullOrEmpty(AaadhaarOfBuyer))) return true; else return false;
                    }
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }
            }
            public class TaxDeductCreditDtlsJSon
            {
                public long TaxDeductedOwnHands { get; set; }
                public long TaxDeductedIncome { get; set; }
                /// <summary>
                /// Only an exact zero suppresses the key. For example, 0 gives no TaxDeductedIncome
                /// key, while -5 or 1200 is written.
                /// </summary>
                public bool ShouldSerializeTaxDeductedIncome()
                {
                    if (TaxDeductedIncome != 0) return true;
                    else return false;
                }
                public long TaxDeductedTDS { get; set; }
                /// <summary>
                /// This follows the same zero rule as TaxDeductedIncome. TaxDeductedOwnHands has no
                /// such method, so it is always written.
                /// </summary>
                public bool ShouldSerializeTaxDeductedTDS()
                {
                    if (TaxDeductedTDS != 0) return true;
                    else return false;
                }
                /// <summary>
                /// The three TaxClaimed amounts have no ShouldSerialize methods, so they appear
                /// even when they are zero.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The key is omitted when the value is null or an empty string. Whitespace such as
                /// " " still counts as a value and is written.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false;
                    else return true;
                }
            }
        }
    }
}
