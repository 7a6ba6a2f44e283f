// Nested classes that ITR6U_23MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR6_23MainJson (ITR6_23MainJson.16.cs), the nearest year that declares it.
            /// <summary>
            /// Each member holds one slice of the year, from the start up to 15 June and then in
            /// quarter-month bands up to 31 March, as the names encode. The five are kept
            /// separately and not summed here.
            /// </summary>
            public class  DateRangeTypeOSJson
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            // Taken from ITR6_23MainJson (ITR6_23MainJson.16.cs), the nearest year that declares it.
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// The grand total is stored, not derived from the detail list.
                /// </summary>
                public long ExemptionGrandTotal { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
            }
            // Taken from ITR6_23MainJson (ITR6_23MainJson.16.cs), the nearest year that declares it.
            public class TaxDeductCreditDtlsJSon
            {
                public long TaxDeductedOwnHands { get; set; }
                public long TaxDeductedIncome { get; set; }
                /// <summary>
                /// TaxDeductedIncome and TaxDeductedTDS are written only when non-zero. The
                /// own-hands and claimed amounts below have no such check and are always written,
                /// zeros included.
                /// </summary>
                public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                public long TaxDeductedTDS { get; set; }
                public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The spouse or other-person PAN is written only when it holds text. Null and
                /// empty behave the same.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
            }
            // Taken from ITR6_23MainJson (ITR6_23MainJson.16.cs), the nearest year that declares it.
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    public bool ShouldSerializePANofBuyer() { if (!String.IsNullOrEmpty(PANofBuyer)) return true; else return false; }
                    /// <summary>
                    /// The property name spelling forms part of the JSON key and the
                    /// ShouldSerialize method name, so both must be renamed together or the
                    /// conditional skip stops working.
                    /// </summary>
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer() { if (!String.IsNullOrEmpty(AaadhaarOfBuyer)) return true; else return false; }
                    /// <summary>
                    /// PercentageShare is a double, while the amounts beside it are whole-number
                    /// longs.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// As a long, PinCode cannot hold leading zeros and is written as a JSON
                    /// number.
                    /// </summary>
                    public long PinCode { get; set; }
                }
            }
            partial class UnutilizedCgJson
            {
                // Taken from ITR6_23MainJson (ITR6_23MainJson.16.cs), the nearest year that declares it.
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
