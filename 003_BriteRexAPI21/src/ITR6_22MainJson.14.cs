/*
 * Defines plain data classes, nested inside ITRJSon, that Newtonsoft Json.NET converts to and from
 * JSON. No property is renamed, so each property name is the JSON key. The classes hold no logic
 * beyond deciding what to leave out of the output. [JsonProperty(NullValueHandling =
 * NullValueHandling.Ignore)] drops a nested object or list when it is null. ShouldSerializeX
 * methods, which Json.NET calls by naming convention before writing property X, drop empty strings
 * and zero years or amounts. Containers such as RefundJSon, ScheduleTDS2JSon and VerificationJSon
 * point at detail classes, and both TDS row shapes reuse TaxDeductCreditDtlsJSon. Totals are
 * stored as the caller sets them, and nothing here adds up their parts.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Interest amounts are whole-number longs. TotalIntrstPay is an independent property,
            /// so code that fills the others has to set it too, or it is written as 0.
            /// </summary>
            public class IntrstPayJSon
            {
                public long IntrstPayUs234A { get; set; }
                public long IntrstPayUs234B { get; set; }
                public long IntrstPayUs234C { get; set; }
                public long LateFilingFee234F { get; set; }
                public long TotalIntrstPay { get; set; }
            }

            public class TaxPaidJSon
            {

                /// <summary>
                /// TaxesPaid has no null-ignore attribute, so a null value follows the serializer's
                /// own null setting. With Json.NET's default, it is written as "TaxesPaid": null
                /// rather than left out.
                /// </summary>
                public ITRJSon.TaxesPaidJSon TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }

            }

            /// <summary>
            /// Each amount defaults to 0 and is always written. TotalTaxesPaid is stored, not
            /// computed: AdvanceTax 1000 and TDS 500 still give TotalTaxesPaid 0 unless the caller
            /// sets 1500.
            /// </summary>
            public class TaxesPaidJSon
            {
                public long AdvanceTax { get; set; }
                public long TDS { get; set; }
                public long TCS { get; set; }
                public long SelfAssessmentTax { get; set; }
                public long TotalTaxesPaid { get; set; }
            }

            public class RefundJSon
            {
                /// <summary>
                /// RefundDue is written even when it is 0.
                /// </summary>
                public long RefundDue { get; set; }

                /// <summary>
                /// BankAccountDtls disappears from the output entirely when null, while RefundDue
                /// above stays.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
            }

            /// <summary>
            /// The flag string is always written, and the two lists below are written only when not
            /// null.
            /// </summary>
            public class BankAccountDtlsJSon
            {
                /// <summary>
                /// One domestic account entry. UseForRefund is a string, not a bool, so whatever
                /// text the caller sets is written verbatim.
                /// </summary>
                public class AddtnlBankDetailsJSon
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    public string UseForRefund { get; set; }
                }

                /// <summary>
                /// One foreign account entry. CountryCode is a number, unlike the string codes
                /// beside it, so it is written without quotes and defaults to 0.
                /// </summary>
                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    public long CountryCode { get; set; }
                    public string IBAN { get; set; }
                }

                public string BankDtlsFlag { get; set; }

                /// <summary>
                /// Null means the key is omitted. An empty list is not null and is written as [],
                /// so callers who want the key gone must leave it null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AddtnlBankDetailsJSon> AddtnlBankDetails { get; set; }

                /// <summary>
                /// Same rule as AddtnlBankDetails: null omits the key, and an empty list writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }
            }

            /// <summary>
            /// Holds individual payments plus a stored total. The total is not derived from the
            /// TaxPayment list.
            /// </summary>
            public class ScheduleITJSon
            {
                /// <summary>
                /// One payment row. DateDep is a plain string, so its format is whatever the caller
                /// puts there, not a date format Json.NET picks.
                /// </summary>
                public class TaxPaymentJSon
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    /// <summary>
                    /// SrlNoOfChaln and Amt are longs, so a missing value is written as 0 rather
                    /// than omitted.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }

                    /// <summary>
                    /// Json.NET calls this by name before writing PaymentType. Null or "" returns
                    /// false and the key is left out, while " " (a single space) is not empty and
                    /// is written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// A null list omits TaxPayment, but TotalTaxPayments below is still written, as 0
                /// if never set.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }
            }

            /// <summary>
            /// Holds the detail rows plus a stored total. The row class is nested here, while the
            /// similar TDS3 row class sits directly under ITRJSon.
            /// </summary>
            public class ScheduleTDS2JSon
            {
                /// <summary>
                /// One row. Each identity string is dropped when null or empty, so a row may carry
                /// PANofOtherPerson, AadhaarOfOtherPerson, both or neither.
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
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// DeductedYr 0 is omitted, while any other value, negative included, is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// BroughtFwdTDSAmt, GrossAmount and AmtCarriedFwd have no check and are
                    /// written even when 0.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }

                    /// <summary>
                    /// This class is shared with the TDS3 rows. When set, its own ShouldSerialize
                    /// methods further trim zero fields inside it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// HeadOfIncome has no ShouldSerialize method, so a null value follows the
                    /// serializer's null setting instead of the empty-string rule used above.
                    /// </summary>
                    public string HeadOfIncome { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
            }

            /// <summary>
            /// Same layout as ScheduleTDS2JSon, but its rows are typed TDS3onOthThanSalDtlsJSon.
            /// </summary>
            public class ScheduleTDS3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
            }

            /// <summary>
            /// Matches the TDSOthThanSalaryDtlsJSon row shape, with two extra BuyerTenant identity
            /// strings, each omitted when null or empty.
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
                /// <summary>
                /// Same rule as the other identity strings: "" or null removes PANOfBuyerTenant
                /// from the JSON.
                /// </summary>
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
                /// DeductedYr is an int here but a long in TDSOthThanSalaryDtlsJSon. Both are
                /// written as plain JSON numbers, but this property cannot hold a value beyond int
                /// range.
                /// </summary>
                public int DeductedYr { get; set; }
                /// <summary>
                /// Same zero check as the long DeductedYr elsewhere: 0 leaves the key out.
                /// </summary>
                public bool ShouldSerializeDeductedYr()
                {
                    if (DeductedYr != 0)
                        return true;
                    else
                        return false;
                }
                public long BroughtFwdTDSAmt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
            }

            /// <summary>
            /// Holds TCS rows plus a stored TotalSchTCS. Nothing here links the total to the rows.
            /// </summary>
            public class ScheduleTCSJSon
            {
                /// <summary>
                /// One row. The TCS amounts are always written, and nothing checks that
                /// BroughtFwdTCSAmt, TotalTCS, AmtTCSClaimedThisYear and AmtCarriedFwd agree with
                /// each other.
                /// </summary>
                public class TCSDetailsJSon
                {
                    /// <summary>
                    /// The party block is dropped when null, so a row may go out with only amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJSon EmployerOrDeductorOrCollectDetl { get; set; }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// DeductedYr 0 writes no key, and any non-zero value is written as it is.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTCSAmt { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJSon> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }
            }

            /// <summary>
            /// Identity of the party named in TCS rows. Both strings are written as they are, and
            /// null values are included under default settings.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJSon
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }

            public class VerificationJSon
            {
                /// <summary>
                /// When Declaration is null, the verification block serializes as an empty object
                /// {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJSon Declaration { get; set; }
            }

            /// <summary>
            /// None of these four strings has a ShouldSerialize method, so an empty value is
            /// written as "" rather than dropped.
            /// </summary>
            public class DeclarationJSon
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }
            }

            /// <summary>
            /// One of three near-identical breakdowns, and the only one with Cess.
            /// TotExciseCustomsVAT is stored as given: ServiceTax 100 and Cess 10 leave it 0 unless
            /// it is set to 110.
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
            /// Same members as ExciseCustomsVATWithCess minus Cess. Choosing the wrong one of the
            /// three classes changes which keys appear in the JSON.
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
            /// Adds CustomDuty, CounterVailDuty and SplAddDuty to the shared members and has no
            /// Cess.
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
            /// The whole list key is dropped when null. An empty list is still written as [].
            /// </summary>
            public class NRICgDTAAJson
            {
                /// <summary>
                /// The three rates are single-precision floats, unlike the double PercentageShare
                /// used elsewhere. The amount and the country code are longs defaulting to 0.
                /// </summary>
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public long CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
            }

            /// <summary>
            /// Years are kept as strings, so any text format passes through unchanged. The amounts
            /// are longs and are always written.
            /// </summary>
            public class UnutilizedCgJson
            {
                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
            }

            /// <summary>
            /// Five long buckets with no total member. Each is written, as 0 when unset.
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
            /// ExemptionGrandTotal is written even when the list is null, and it is not summed from
            /// the ExemptionAmount values.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }

                public long ExemptionGrandTotal { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
            }

            /// <summary>
            /// Buyer identity strings in these rows are optional, the same way as in the TDS rows.
            /// </summary>
            public class TrnsfImmblPrprtyJson
            {
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// PANofBuyer is written when it has text, and null or "" leaves it out. This
                    /// is the negated form of the other checks and gives the same result.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The property name is the JSON key, and Json.NET finds the method below only
                    /// through an exact name match, so both must be renamed together.
                    /// </summary>
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PercentageShare is a double, the only fractional value in the row. PinCode
                    /// is a long, so leading zeros cannot be kept.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
            }
            /// <summary>
            /// Shared by both TDS row classes. Only the two Deducted amounts named Income and TDS,
            /// and the PAN string, have omission rules.
            /// </summary>
            public class TaxDeductCreditDtlsJSon
            {
                public long TaxDeductedOwnHands { get; set; }

                public long TaxDeductedIncome { get; set; }
                /// <summary>
                /// TaxDeductedIncome 0 is left out, while TaxClaimedIncome 0 below is still
                /// written, so the Deducted and Claimed groups can differ in which keys appear.
                /// </summary>
                public bool ShouldSerializeTaxDeductedIncome()
                {
                    if(TaxDeductedIncome != 0)
                    return true;
                    else
                    return false;
                }

                public long TaxDeductedTDS { get; set; }
                /// <summary>
                /// Same zero rule for TaxDeductedTDS. TaxDeductedOwnHands above has no such rule
                /// and is always written.
                /// </summary>
                public bool ShouldSerializeTaxDeductedTDS()
                {
                    if (TaxDeductedTDS != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// All three claimed amounts are always written, 0 included.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }

                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// Null or "" drops this key. The claimed amounts are written whether or not a PAN
                /// is given.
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
