/*
 * Declares plain data classes that Json.NET writes to and reads from JSON. They are nested inside
 * ITR6UMainJson and its ITRJSon class, so each nested type maps to a nested JSON object or array.
 * No class here computes anything: callers fill the properties, and the serializer writes each
 * public property under its own name. Two mechanisms thin the output. Properties marked with
 * NullValueHandling.Ignore are left out when null. Json.NET also calls any ShouldSerializeX method
 * before writing property X, and drops X when that method returns false. Unmarked long properties
 * are written even when zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class TDS3onOthThanSalDtlsJSon
            {
                /// <summary>
                /// No JsonProperty in these classes sets a name, so the JSON keys are the property
                /// names themselves. Renaming any property changes the key that is written and the
                /// key that is matched when reading.
                /// </summary>
                public long BroughtFwdTDSAmt { get; set; }
                /// <summary>
                /// The name resolves to the TaxDeductCreditDtlsJSon declared directly in
                /// ITR6UMainJson. The property is left out of the output when null, and a JSON null
                /// for it is skipped on reading rather than assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// Holds a list of rows and a total. The total is not derived from the rows here, so a
            /// caller changing TCSDetails must set TotalSchTCS to match if the two are expected to
            /// agree.
            /// </summary>
            public class ScheduleTCSJSon
            {
                /// <summary>
                /// With NullValueHandling.Ignore, a null list drops the key entirely, while an
                /// empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJSon> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }
                public class TCSDetailsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJSon EmployerOrDeductorOrCollectDetl { get; set; }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing DeductedYr. A value of 0 omits the key,
                    /// and any other value, negative included, writes it: 0 gives no DeductedYr
                    /// key, while 3 gives "DeductedYr": 3. When the key is absent on reading, the
                    /// property keeps its default 0, so the round trip stays consistent.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0) return true; else return false;
                    }
                    public long BroughtFwdTCSAmt { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }
            }
            /// <summary>
            /// TCS rows reach this type through name lookup within ITRJSon. Both strings are
            /// written even when null, as JSON null, since no attribute or ShouldSerialize method
            /// covers them.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJSon
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
            /// <summary>
            /// Every long here is always written, zero included; only the two schedule objects
            /// below can be omitted, and only when null.
            /// </summary>
            public class PartB_ATIJson
            {
                public HeadOfIncJson HeadOfInc { get; set; }
                public long LatestTotInc { get; set; }
                public long UpdatedTotInc { get; set; }
                public long AmtPayable { get; set; }
                public long AmtRefundable { get; set; }
                public long LastAmtPayable { get; set; }
                public long Refund { get; set; }
                public long TotRefund { get; set; }
                public long FeeIncUS234F { get; set; }
                public long RegAssessementTAX { get; set; }
                public long AggrLiabilityRefund { get; set; }
                public long AggrLiabilityNoRefund { get; set; }
                public long AddtnlIncTax { get; set; }
                public long NetPayable { get; set; }
                public long TaxUS140B { get; set; }
                public long TaxDue10_11 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                /// <summary>
                /// ScheduleIT1Json and ScheduleIT2Json have the same shape and differ only in the
                /// wrapper property name, TaxPayment1 or TaxPayment2. Both reuse TaxPaymentsJson
                /// for their rows.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public class TaxPayment1Json
                    {
                        /// <summary>
                        /// Unlike the lists marked with NullValueHandling.Ignore elsewhere, a null
                        /// list here is written as "TaxPayments": null.
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                    public long Total { get; set; }
                }
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                    public long Total { get; set; }
                }
                public class TaxPaymentsJson
                {
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// Kept as a string, so the date is written exactly as the caller supplies it;
                    /// no format is checked or converted here.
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
                    public long Total { get; set; }
                }
            }
            /// <summary>
            /// Inside ITRJSon, the name VerificationJSon resolves to this type. Its Declaration
            /// carries no NullValueHandling, so a null Declaration is written as null.
            /// </summary>
            public class VerificationJSon
            {
                public DeclarationJSon Declaration { get; set; }
                public class DeclarationJSon
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                    public string Capacity { get; set; }
                }
            }
        }
        /// <summary>
        /// A second class with the same name sits at the ITR6UMainJson level, and unlike the nested
        /// one it omits a null Declaration. Code inside ITRJSon that refers to VerificationJSon or
        /// DeclarationJSon gets the nested pair; code outside gets this pair.
        /// </summary>
        public class VerificationJSon
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public DeclarationJSon Declaration { get; set; }
        }
        public class DeclarationJSon
        {
            public string AssesseeVerName { get; set; }
            public string FatherName { get; set; }
            public string AssesseeVerPAN { get; set; }
            public string Capacity { get; set; }
        }
        /// <summary>
        /// Three similar shapes follow. This one adds Cess, the next drops it, and the third adds
        /// CustomDuty, CounterVailDuty and SplAddDuty. In each, TotExciseCustomsVAT is a plain
        /// field and is not summed from the others here.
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
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
            public class NRIDTAADtlsJson
            {
                public long DTAAamt { get; set; }
                public string ItemNoincl { get; set; }
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string DTAAarticle { get; set; }
                /// <summary>
                /// The rates are float, which holds about seven significant digits. A value such as
                /// 12.5 survives exactly, while longer decimals may be written with rounding
                /// artifacts.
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
        /// Holds five amounts, one per span named by the day-of-month and month numbers in each
        /// property. All five are always written, zeros included.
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
            public long ExemptionGrandTotal { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
            public class ExemptionOrDednUs54DtlsJson
            {
                public string ExemptionSecCode { get; set; }
                public long ExemptionAmount { get; set; }
                /// <summary>
                /// Each row carries its own ExemptionGrandTotal besides the one on the parent;
                /// neither is computed here.
                /// </summary>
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
                /// Omits PANofBuyer when null or empty, but a whitespace-only string is not empty
                /// and is still written. The check below applies the same rule to AaadhaarOfBuyer,
                /// so a row can carry either identifier, both, or neither.
                /// </summary>
                public bool ShouldSerializePANofBuyer()
                {
                    if (!String.IsNullOrEmpty(this.PANofBuyer)) return true; else return false;
                }
                public string AaadhaarOfBuyer { get; set; }
                public bool ShouldSerializeAaadhaarOfBuyer()
                {
                    if (!String.IsNullOrEmpty(this.AaadhaarOfBuyer)) return true; else return false;
                }
                /// <summary>
                /// Stored as double, so shares are written as JSON numbers with double precision;
                /// for example, 50 is written as 50.0.
                /// </summary>
                public double PercentageShare { get; set; }
                public long Amount { get; set; }
                public string AddressOfProperty { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
        }
        /// <summary>
        /// Of the eight properties, TaxDeductedIncome and TaxDeductedTDS are dropped when zero and
        /// TaxClaimedSpouseOthPrsnPAN when null or empty. The other five longs are always written.
        /// </summary>
        public class TaxDeductCreditDtlsJSon
        {
            public long TaxDeductedOwnHands { get; set; }
            public long TaxDeductedIncome { get; set; }
            /// <summary>
            /// Applies the same zero test as DeductedYr: 0 omits the key, and any nonzero value,
            /// including a negative one, writes it.
            /// </summary>
            public bool ShouldSerializeTaxDeductedIncome()
            {
                if (this.TaxDeductedIncome != 0) return true; else return false;
            }
            public long TaxDeductedTDS { get; set; }
            public bool ShouldSerializeTaxDeductedTDS()
            {
                if (this.TaxDeductedTDS != 0) return true; else return false;
            }
            public long TaxClaimedOwnHands { get; set; }
            public long TaxClaimedIncome { get; set; }
            public long TaxClaimedTDS { get; set; }
            public string TaxClaimedSpouseOthPrsnPAN { get; set; }
            /// <summary>
            /// Writes the key only when the PAN string has at least one character; null and "" both
            /// omit it. The inverted if performs the same test as the buyer checks above.
            /// </summary>
            public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
            {
                if (String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true;
            }
        }
    }
}
