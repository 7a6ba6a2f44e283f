/*
 * Plain data classes that Newtonsoft.Json turns into nested JSON objects and back, holding amounts
 * as whole-number longs and dates, codes and names as strings. They are nested inside partial
 * classes, so more members of the same outer types can sit in other source files. Nothing here
 * computes or checks a value: the caller fills each object, including every total, and then
 * serializes it. Output is trimmed in two ways: properties marked NullValueHandling.Ignore are
 * left out when null, and Newtonsoft's ShouldSerialize convention drops a property whenever its
 * matching method returns false.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {         
            public partial class PartB_ATIJson
            {
                /// <summary>
                /// With Ignore, a null ScheduleIT2 is left out of the output, and a JSON null for
                /// it on reading is skipped, so the property keeps its current value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] 
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                /// <summary>
                /// ScheduleIT1Json and ScheduleIT2Json have the same shape and differ only in the
                /// TaxPayment1 and TaxPayment2 property names, which become different JSON keys.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    /// <summary>
                    /// Total is set by the caller and is never summed from TaxPayments, so nothing
                    /// keeps the two in agreement; unset, it is written as 0.
                    /// </summary>
                    public long Total { get; set; }
                    public class TaxPayment1Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public long Total { get; set; }
                    public class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                /// <summary>
                /// Both schedules share this row type, so a change to it alters the JSON of both.
                /// </summary>
                public class TaxPaymentsJson
                {
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is a plain string, so it is written exactly as stored and its format
                    /// is up to the caller.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public class HeadOfIncJson
                {
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    /// <summary>
                    /// Total is stored as given and is not derived from the four income fields.
                    /// </summary>
                    public long Total { get; set; }
                }
            }
            public class VerificationJSon
            {
                /// <summary>
                /// A null Declaration is left out of the output instead of being written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJSon Declaration { get; set; }
            }
            public class DeclarationJSon
            {
                /// <summary>
                /// None of these strings has Ignore or a ShouldSerialize method, so under default
                /// settings a null one is still written as a JSON null.
                /// </summary>
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }
                public string Place { get; set; }
                public string Date { get; set; }
            }
            /// <summary>
            /// Identical to ExciseCustomsVATJson apart from the extra Cess field;
            /// TotExciseCustomsVAT must be filled by the caller in both.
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
            /// Adds three customs fields to the ExciseCustomsVATJson set; its total is likewise not
            /// calculated here.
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
                /// Ignore omits only a null list, so an empty list is still written as [].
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
                    /// The three rates are floats, which hold only about seven significant digits.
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
                    /// <summary>
                    /// Newtonsoft calls this before writing YrInWhichAssetAcq. Null or "" returns
                    /// false and the key is omitted, but a whitespace string such as " " returns
                    /// true and is written.
                    /// </summary>
                    public bool ShouldSerializeYrInWhichAssetAcq()
                    {
                        if (!string.IsNullOrEmpty(this.YrInWhichAssetAcq)) { return true; } else { return false; }
                    }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                    public string DateofWithdrawalBE { get; set; }
                    /// <summary>
                    /// The branches are the reverse of the method above but give the same result:
                    /// the key is written only when the string is neither null nor empty.
                    /// </summary>
                    public bool ShouldSerializeDateofWithdrawalBE()
                    {
                        if (string.IsNullOrEmpty(this.DateofWithdrawalBE)) { return false; } else { return true; }
                    }
                }
            }
            public class DateRangeTypeOSJson
            {
                /// <summary>
                /// The five buckets are independent longs, each written even when 0; there is no
                /// total field to match them against.
                /// </summary>
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// ExemptionGrandTotal is not summed from ExemptionOrDednUs54Dtls, so the caller
                /// must keep the two consistent.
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
                    /// PAN and Aadhaar are dropped independently when empty, so a row can go out
                    /// with neither; nothing requires one of them to be present.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.PANofBuyer)) { return true; } else { return false; }
                    }
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer)) { return true; } else { return false; }
                    }
                    /// <summary>
                    /// PercentageShare is a double, while Amount is a whole-number long.
                    /// </summary>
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
                /// The key is omitted only when the value is exactly 0, so -5 is written and 0 is
                /// not. Reading JSON that lacks the key leaves the long at 0, so a round trip keeps
                /// the same value.
                /// </summary>
                public bool ShouldSerializeTaxDeductedIncome() { if (this.TaxDeductedIncome != 0) { return true; } else { return false; } }
                public long TaxDeductedTDS { get; set; }
                public bool ShouldSerializeTaxDeductedTDS() { if (this.TaxDeductedTDS != 0) { return true; } else { return false; } }
                /// <summary>
                /// Unlike TaxDeductedIncome and TaxDeductedTDS, the claimed amounts have no
                /// ShouldSerialize method, so all three are written even when 0.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The PAN is written only when it is neither null nor empty, which keeps an empty
                /// key out of the JSON when no spouse or other person is involved.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (string.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN)) { return false; } else { return true; }
                }
            }
        }
    }
}
