/*
 * Describes, as nested plain data classes, the JSON shape of several schedules that
 * Newtonsoft.Json writes and reads: tax payments, two TDS schedules, a TCS schedule, part B
 * figures, verification, duty and tax breakdowns, and treaty, capital gain and property transfer
 * details. No class computes anything, and each property maps to one JSON key spelled exactly as
 * its C# name, since no naming attribute is applied here. Output is trimmed in two ways:
 * JsonProperty with NullValueHandling.Ignore drops null nested objects and lists, and
 * ShouldSerializeX methods, which Newtonsoft finds by naming convention, drop blank strings and
 * some zero numbers. Deserialization ignores those methods, so an omitted key simply comes back as
 * null or zero.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Holds payment rows plus a total. TotalTaxPayments is a separate settable value, and
            /// nothing here sums the Amt of the rows, so whoever fills the list must also set the
            /// total.
            /// </summary>
            public class ScheduleITJSon
            {

                /// <summary>
                /// A null list leaves the TaxPayment key out entirely, but an empty list is still
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }
                /// <summary>
                /// One payment row. DateDep is a string written verbatim with no date parsing or
                /// formatting, so its text format is whatever the caller stores.
                /// </summary>
                public class TaxPaymentJSon
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls this by its ShouldSerialize-plus-property-name pattern
                    /// and skips PaymentType when it returns false. Null or empty is omitted, while
                    /// any other text, even a single space, is written. Renaming the property
                    /// without renaming this method turns the check off without any error.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                }
            }

            /// <summary>
            /// Has the same list-plus-total shape as the payment schedule, and
            /// TotalTDSonOthThanSals is stored independently of the rows.
            /// </summary>
            public class ScheduleTDS2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                /// <summary>
                /// The PAN, Aadhaar and TAN strings are each dropped when null or empty, so a
                /// written row may carry any subset of them. TDSCreditName has no such check.
                /// </summary>
                public class TDSOthThanSalaryDtlsJSon
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string TANOfDeductor { get; set; }
                    public bool ShouldSerializeTANOfDeductor()
                    {
                        if (string.IsNullOrEmpty(TANOfDeductor))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// DeductedYr is a long here but an int in the TDS3 row type.
                    /// </summary>
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// Zero is left out, and zero is also what a missing key deserializes to, so a
                    /// row read without a year writes back without one. A negative value is
                    /// written, unlike in the TCS row, which tests for greater than zero.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Plain long amounts with no ShouldSerialize method, such as this one,
                    /// GrossAmount and AmtCarriedFwd, are written even when zero.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Uses the TaxDeductCreditDtlsJSon type also used by the TDS3 row. A null
                    /// object omits the key instead of writing null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }
            }

            /// <summary>
            /// Holds the TDS3 rows, whose type is declared beside this class rather than inside it,
            /// plus an independently set total.
            /// </summary>
            public class ScheduleTDS3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
            }

            /// <summary>
            /// Mirrors the TDS2 row without TANOfDeductor and adds a buyer or tenant PAN and
            /// Aadhaar pair. All four identifier strings are written only when non-empty.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public bool ShouldSerializePANofOtherPerson()
                {
                    if (string.IsNullOrEmpty(PANofOtherPerson))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson()
                {
                    if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                        return false;
                    else
                        return true;
                }
                public string PANOfBuyerTenant { get; set; }
                public bool ShouldSerializePANOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(PANOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// DeductedYr is an int here, and as in the TDS2 row it is omitted only when
                /// exactly zero.
                /// </summary>
                public int DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr()
                {
                    if (DeductedYr != 0)
                        return true;
                    else
                        return false;
                }
                public long BroughtFwdTDSAmt { get; set; }
                /// <summary>
                /// A null credit details object omits the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
            }


            //Added for TCS Schedule
            public class ScheduleTCSJson
            {
                /// <summary>
                /// TCS rows plus an independently stored TotalSchTCS. A null list omits the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }
                public class TCSDetailsJson
                {
                    /// <summary>
                    /// This object has no NullValueHandling attribute, so when it is null the
                    /// output follows the serializer settings, which by default write an explicit
                    /// null.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Uses the inverted form of the same test, true only for non-empty text.
                        /// TCSCreditName and TAN are always written, but the other person's PAN may
                        /// be absent.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (!string.IsNullOrEmpty(PANofOtherPerson))
                                return true;
                            else return false;
                        }
                    }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Tests for greater than zero, not for a nonzero value, so -1 and 0 are both
                    /// dropped here, though the TDS row types would write -1. Any positive year is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0) return true; else return false;
                    }
                    public long BroughtFwdTCSAmt { get; set; }
                    /// <summary>
                    /// Both amounts in this object are always written, even when zero.
                    /// </summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    /// <summary>
                    /// Here TCSAmtCollOthrHands is a nested object, unlike the long with the same
                    /// name in TCSCurrFYDtlsJson, so that key has a different JSON shape in the two
                    /// sibling objects.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }
                            /// <summary>
                            /// TaxClaimedTCS is written only when positive, and PANOfOthrPrsn only
                            /// when non-empty. An instance with zero and no PAN therefore
                            /// serializes as an empty object {}.
                            /// </summary>
                            public bool ShouldSerializeTaxClaimedTCS()
                            {
                                if (TaxClaimedTCS > 0)
                                    return true;
                                else
                                    return false;
                            }
                            public string PANOfOthrPrsn { get; set; }
                            public bool ShouldSerializePANOfOthrPrsn()
                            {
                                if (!string.IsNullOrEmpty(PANOfOthrPrsn))
                                    return true;
                                else
                                    return false;
                            }
                        }
                    }
                    public long AmtCarriedFwd { get; set; }

                }
            }

            /// <summary>
            /// A flat set of long figures plus a nested head-of-income breakdown and two optional
            /// payment schedules. No value here is derived from another, so HeadOfInc.Total and the
            /// payable and refund figures are set by whoever fills the object.
            /// </summary>
            public class PartB_ATIJson
            {
                /// <summary>
                /// HeadOfInc has no Ignore attribute, so when it is null the output follows the
                /// serializer settings.
                /// </summary>
                public HeadOfIncJson HeadOfInc { get; set; }
                public class HeadOfIncJson
                {
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    public long Total { get; set; }
                }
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

                /// <summary>
                /// ScheduleIT1 and ScheduleIT2 are dropped when null. Each wraps its list in an
                /// extra object, giving JSON like {"TaxPayment1":{"TaxPayments":[...]},"Total":0}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public class TaxPayment1Json
                    {
                        /// <summary>
                        /// This inner list has no Ignore attribute, so when it is null the output
                        /// follows the serializer settings and not the omit rule used for the outer
                        /// schedule.
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                    public long Total { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                    public long Total { get; set; }
                }
                /// <summary>
                /// Row type shared by both schedules. Unlike TaxPaymentJSon it carries a slno key,
                /// written in lower case because the key is the property name, and it has no
                /// PaymentType.
                /// </summary>
                public class TaxPaymentsJson
                {
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
            }

            /// <summary>
            /// Declaration is omitted when null. Its type is declared next to this class, not
            /// inside it.
            /// </summary>
            public class VerificationJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJSon Declaration { get; set; }
            }
            /// <summary>
            /// Every field is a plain string, including Date, which is written as stored with no
            /// format check.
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
            /// The first of three similar breakdown types: this one has Cess, the next has neither
            /// Cess nor customs fields, and the third adds CustomDuty, CounterVailDuty and
            /// SplAddDuty. In each, TotExciseCustomsVAT is stored as given, not summed from the
            /// other fields.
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

            /// <summary>
            /// Has the same fields as the Cess variant without Cess, and all of them are always
            /// written.
            /// </summary>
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
            /// Adds three customs-related amounts in front of the common fields and has no Cess.
            /// Zero amounts are written.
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

            /// <summary>
            /// Treaty rows are dropped as a whole when the list is null.
            /// </summary>
            public class NRICgDTAAJson
            {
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
                    /// RateAsPerTreaty, RateAsPerITAct and ApplicableRate are single-precision
                    /// floats. A rate such as 12.5 is held exactly, but one such as 0.1 is held as
                    /// the nearest float value. Nothing here derives ApplicableRate from the other
                    /// two.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }

            /// <summary>
            /// The list is omitted when null. Each row keeps its years as strings alongside two
            /// amounts, and nothing checks that the amounts add up to anything.
            /// </summary>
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
            /// Five amount buckets, each written under its property name, always present even at
            /// zero. This type has no total field.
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
            /// ExemptionGrandTotal is set independently of the rows, and no check ties it to the
            /// sum of ExemptionAmount.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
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
                    /// PANofBuyer and AaadhaarOfBuyer are each written only when non-empty. Keys
                    /// are spelled exactly as the properties, so renaming AaadhaarOfBuyer changes
                    /// the JSON key and also needs its ShouldSerialize method renamed.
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
                    /// PercentageShare is a double, unlike the whole-number amounts. PinCode is a
                    /// long, so any leading zeros in source text are not kept.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }
            }

            /// <summary>
            /// Shared by both TDS row types. TaxDeductedIncome and TaxDeductedTDS are dropped at
            /// zero, while TaxDeductedOwnHands and all three claimed amounts are always written.
            /// For example, Own=500, Income=0 and TDS=0 writes TaxDeductedOwnHands, the three
            /// TaxClaimed keys and the PAN if it is set.
            /// </summary>
            public class TaxDeductCreditDtlsJSon
            {
                public long TaxDeductedOwnHands { get; set; }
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
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The spouse or other person's PAN is omitted when null or empty, so a row claimed
                /// only in its own hands carries no PAN key.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                        return false;
                    else
                        return true;
                }
            }
        }
    }
}
