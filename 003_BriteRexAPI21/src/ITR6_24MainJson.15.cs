/*
 * Plain data classes, nested inside the return's JSON model, that Newtonsoft.Json writes to JSON
 * and reads back. They hold TCS credit details, the verification declaration, three variants of
 * indirect-tax breakdowns, lists of treaty-rate and unutilized capital-gain details, five dated
 * income buckets, property-transfer buyers and TDS credit amounts. The classes do not call one
 * another: callers fill the properties and then serialize the outer object. Output is shaped only
 * by Json.NET conventions. A public bool ShouldSerializeX() method decides whether property X is
 * written, and NullValueHandling.Ignore drops a property whose value is null.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleTCSJson
            {
                public partial class TCSDetailsJson
                {
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing PANofOtherPerson. A null or empty
                        /// string omits the key entirely instead of emitting null or "".
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson() { if (!string.IsNullOrEmpty(this.PANofOtherPerson)) return true; else return false; }
                    }
                    /// <summary>
                    /// Neither amount has a ShouldSerialize method, so both are always written,
                    /// even when zero.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        /// <summary>
                        /// This property has no NullValueHandling attribute, so a null value goes
                        /// out as null unless the serializer settings say otherwise.
                        /// </summary>
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }
                            /// <summary>
                            /// The test is strictly greater than zero, so both 0 and negative
                            /// amounts are omitted. TaxDeductCreditDtlsJSon below tests for != 0
                            /// instead, which keeps negatives.
                            /// </summary>
                            public bool ShouldSerializeTaxClaimedTCS() { if (TaxClaimedTCS > 0) return true; else return false; }
                            public string PANOfOthrPrsn { get; set; }
                            public bool ShouldSerializePANOfOthrPrsn() { if (!string.IsNullOrEmpty(this.PANOfOthrPrsn)) return true; else return false; }
                        }
                    }
                }
            }
            public class VerificationJSon
            {
                /// <summary>
                /// If Declaration is null, the key is left out of the Verification object, which
                /// then serializes as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJSon Declaration { get; set; }
            }
            /// <summary>
            /// Date is a string, so the serializer applies no date formatting and the caller's text
            /// is written exactly as given.
            /// </summary>
            public class DeclarationJSon
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }
                public string Place { get; set; }
                public string Date { get; set; }
            }
            /// <summary>
            /// Holds the same fields as ExciseCustomsVATJson plus Cess.
            /// </summary>
            public class ExciseCustomsVATWithCess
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
                /// TotExciseCustomsVAT is an independent settable value. Nothing here adds up the
                /// other fields, so the caller must keep it consistent with them.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }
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
                public long TotExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Extends the ExciseCustomsVATJson field set with CustomDuty, CounterVailDuty and
            /// SplAddDuty. As in the other variants, the total is not derived from the other
            /// fields.
            /// </summary>
            public class ExciseCustomsVATWithCustomJson
            {
                public long CustomDuty { get; set; }
                public long CounterVailDuty { get; set; }
                public long SplAddDuty { get; set; }
                public long UnionExciseDuty { get; set; }
                public long ServiceTax { get; set; }
                public long VATorSaleTax { get; set; }
                public long CentralGoodServiceTax { get; set; }
                public long StateGoodServiceTax { get; set; }
                public long IntegratedGoodServiceTax { get; set; }
                public long UnionTerrGoodServiceTax { get; set; }
                public long OthDutyTaxCess { get; set; }
                public long TotExciseCustomsVAT { get; set; }
            }
            public class NRICgDTAAJson
            {
                /// <summary>
                /// A null list is omitted, but an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// The rates are single-precision floats, so decimal rates may not be stored
                    /// exactly. The treaty rate, the Act rate and ApplicableRate are all set
                    /// independently; no field is computed from the others.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }
            public class UnutilizedCgJson
            {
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
            /// <summary>
            /// Five period amounts, one per bucket named in the property names. None has a
            /// ShouldSerialize method, so all five are written even when zero.
            /// </summary>
            public class DateRangeTypeOSJson
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// The grand total is set by the caller and is not summed from
                /// ExemptionOrDednUs54Dtls. For example, entries of 100 and 50 do not make it 150
                /// automatically.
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
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// PANofBuyer and AaadhaarOfBuyer are each written only when non-empty, so a
                    /// buyer can carry either identifier, both, or neither.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer() { if (!string.IsNullOrEmpty(this.PANofBuyer)) return true; else return false; }
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer() { if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer)) return true; else return false; }
                    /// <summary>
                    /// PercentageShare is a double, unlike the float rates in NRIDTAADtlsJson.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// PinCode is a long, so it serializes as an unquoted JSON number and any
                    /// leading zeros are lost.
                    /// </summary>
                    public long PinCode { get; set; }
                }
            }
            public class TaxDeductCreditDtlsJSon
            {
                public long TaxDeductedOwnHands { get; set; }
                public long TaxDeductedIncome { get; set; }
                /// <summary>
                /// Zero is omitted, but any non-zero value is written, including a negative one.
                /// TaxDeductedTDS follows the same rule.
                /// </summary>
                public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                public long TaxDeductedTDS { get; set; }
                public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                /// <summary>
                /// The three claimed amounts have no ShouldSerialize method, so they are always
                /// written, unlike their deducted counterparts.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The same empty-string rule as the PAN checks above, written with the branches
                /// inverted: a null or "" value is omitted.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (String.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
            }
        }
    }
}
