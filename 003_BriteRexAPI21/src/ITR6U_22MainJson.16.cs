/*
 * Plain data classes describe the sections of a tax-return JSON document, nested inside
 * ITR6U_22MainJson.ITRJSon, for Newtonsoft.Json to read and write. Data moves through them only as
 * an object tree: a caller fills the properties and the serializer walks them. For example,
 * PartB_TTIJSon leads to ComputationOfTaxLiabilityJSon, TaxPaidJSon and RefundJSon, and RefundJSon
 * leads to the bank lists. The serializer itself applies two controls while writing:
 * NullValueHandling.Ignore attributes drop null child objects and lists, and public
 * ShouldSerialize methods drop empty identifiers and zero values. No class computes, validates or
 * shares state, and there is no call order. TaxDeductCreditDtlsJSon is used by both TDS schedules,
 * and TaxPaymentsJson is used by both advance-payment schedules.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class PartB_TIJson
            {
                /// <summary>
                /// Like most long amounts in these classes, these three carry no attribute and no
                /// ShouldSerialize method. Each one is always written, so a value the caller never
                /// set still appears in the JSON as 0.
                /// </summary>
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                public long DeemedTotIncSec115JB { get; set; }

            }
            /// <summary>
            /// The four component amounts and TotProfBusGain are stored exactly as assigned.
            /// Nothing here adds the parts into the total, so any agreement between them rests on
            /// whoever fills the object.
            /// </summary>
            public class ProfBusGainJSon
            {
                public long ProfGainNoSpecBus { get; set; }
                public long ProfGainSpecBus { get; set; }
                public long ProfGainSpecifiedBus { get; set; }
                public long IncChrgblTaxSplRate { get; set; }
                public long TotProfBusGain { get; set; }

            }
            /// <summary>
            /// If ShortTerm or LongTerm is null, its key is left out of the output instead of being
            /// written as null. TotalCapGains is written even when it is 0.
            /// </summary>
            public class CapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJSon ShortTerm { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJSon LongTerm { get; set; }
                public long TotalCapGains { get; set; }
            }

            /// <summary>
            /// These are four short-term buckets and a total, all plain longs. TotalShortTerm is
            /// not derived from the buckets.
            /// </summary>
            public class ShortTermJSon
            {
                public long ShortTerm15Per { get; set; }

                public long ShortTerm30Per { get; set; }
                public long ShortTermAppRate { get; set; }
                public long ShortTermSplRateDTAA { get; set; }

                public long TotalShortTerm { get; set; }

            }
            /// <summary>
            /// As with the short-term class, TotalLongTerm is a stored value and is never
            /// recomputed from LongTerm10Per, LongTerm20Per and LongTermSplRateDTAA.
            /// </summary>
            public class LongTermJSon
            {
                public long LongTerm10Per { get; set; }
                public long LongTerm20Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }

                public long TotalLongTerm { get; set; }

            }
            /// <summary>
            /// These are three income amounts and TotIncFromOS. All of them are always serialized,
            /// including zeros.
            /// </summary>
            public class IncFromOSJSon
            {
                public long OtherSrcThanOwnRaceHorse { get; set; }

                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }

                public long TotIncFromOS { get; set; }
            }

            /// <summary>
            /// These are two part amounts and a stored total. The class does not sum the parts into
            /// TotDeductUndSchVIA.
            /// </summary>
            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                public long TotDeductUndSchVIA { get; set; }
            }
            /// <summary>
            /// Each of the three child sections is omitted when null. AssetOutsideIndiaFlg has no
            /// null handling, so with default serializer settings a null flag is written as a JSON
            /// null instead of being dropped.
            /// </summary>
            public class PartB_TTIJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJSon TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }
                public string AssetOutsideIndiaFlg { get; set; }

            }
            /// <summary>
            /// Four child objects are dropped when null, while the six long amounts between them
            /// are always present. A caller can therefore leave out whole sub-blocks but never the
            /// scalar totals.
            /// </summary>
            public class ComputationOfTaxLiabilityJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnDeemedTIJSon TaxPayableOnDeemedTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnTIJSon TaxPayableOnTI { get; set; }
                public long GrossTaxPayable { get; set; }
                public long CredUs115JAATaxPaid { get; set; }
                public long TaxPayableAfterCredUs115JAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReliefJSon TaxRelief { get; set; }
                public long NetTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntrstPayJSon IntrstPay { get; set; }
                public long AggregateTaxInterestLiability { get; set; }
            }
            /// <summary>
            /// Four long amounts for the deemed-income computation, each written even when 0.
            /// </summary>
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotalTax { get; set; }
            }
            /// <summary>
            /// These are eight long amounts. GrossTaxLiability and TotalSurcharge are stored
            /// values, and nothing here derives them from the other fields.
            /// </summary>
            public class TaxPayableOnTIJSon
            {
                public long TaxAtNormalRates { get; set; }
                public long TaxAtSpecialRates { get; set; }
                public long TaxPayableOnTotInc { get; set; }
                public long Surcharge25ofSI { get; set; }
                public long SurchargeOnTaxPayable { get; set; }
                public long TotalSurcharge { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
            }
            /// <summary>
            /// These are two section amounts and TotTaxRelief, which is kept as assigned and not
            /// summed here.
            /// </summary>
            public class TaxReliefJSon
            {
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                public long TotTaxRelief { get; set; }
            }
            /// <summary>
            /// The interest and fee components and TotalIntrstPay are all plain longs, written even
            /// when zero.
            /// </summary>
            public class IntrstPayJSon
            {
                public long IntrstPayUs234A { get; set; }
                public long IntrstPayUs234B { get; set; }
                public long IntrstPayUs234C { get; set; }
                public long LateFilingFee234F { get; set; }
                public long TotalIntrstPay { get; set; }
            }
            /// <summary>
            /// Unlike its neighbours, TaxesPaid has no NullValueHandling attribute. Under default
            /// serializer settings, a null here is written as "TaxesPaid": null instead of being
            /// omitted.
            /// </summary>
            public class TaxPaidJSon
            {
                public TaxesPaidJSon TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }

            }
            /// <summary>
            /// The four payment kinds and TotalTaxesPaid are independent stored values.
            /// TotalTaxesPaid is not computed from them.
            /// </summary>
            public class TaxesPaidJSon
            {
                public long AdvanceTax { get; set; }
                public long TDS { get; set; }
                public long TCS { get; set; }
                public long SelfAssessmentTax { get; set; }

                public long TotalTaxesPaid { get; set; }
            }
            /// <summary>
            /// RefundDue is always written. BankAccountDtls disappears from the output when it is
            /// null.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
            }
            /// <summary>
            /// Both lists are dropped only when null. An empty list is not null, so it is still
            /// written as [], because NullValueHandling tests only for null.
            /// </summary>
            public class BankAccountDtlsJSon
            {
                public string BankDtlsFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AddtnlBankDetailsJSon> AddtnlBankDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }
                /// <summary>
                /// This is one bank row made of four strings. None has null handling, so unset
                /// strings are written as JSON nulls under default settings.
                /// </summary>
                public class AddtnlBankDetailsJSon
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    public string UseForRefund { get; set; }
                }
                /// <summary>
                /// CountryCode is numeric here. It is always written, even when it was never set
                /// and is 0.
                /// </summary>
                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    public long CountryCode { get; set; }
                    public string IBAN { get; set; }
                }
            }

            /// <summary>
            /// The payment list is omitted when null. TotalTaxPayments is always written and is not
            /// recomputed from the Amt values in the list.
            /// </summary>
            public class ScheduleITJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }

                /// <summary>
                /// This is one payment row. Only PaymentType is conditional; the other four
                /// properties are always emitted.
                /// </summary>
                public class TaxPaymentJSon
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Json.NET finds this method by its name, ShouldSerialize plus the property
                    /// name, and calls it while writing. A null or "" PaymentType returns false, so
                    /// the key is left out. A single space is not empty, so it is written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    { if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                }

            }
            /// <summary>
            /// This is the schedule wrapper. The detail list is dropped when null, and the total is
            /// always written.
            /// </summary>
            public class ScheduleTDS2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }

                /// <summary>
                /// This is one TDS detail row. Several identifier fields are made optional through
                /// the ShouldSerialize methods that follow them.
                /// </summary>
                public class TDSOthThanSalaryDtlsJSon
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// PANofOtherPerson is written only when it is neither null nor "". For
                    /// example, "" makes this return false, and the key is absent from the JSON.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// This follows the same null-or-empty rule as the PAN check above, applied to
                    /// AadhaarOfOtherPerson.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string TANOfDeductor { get; set; }
                    /// <summary>
                    /// TANOfDeductor is left out when it is null or empty. Deserialization is
                    /// unaffected, and a missing key simply leaves the property null.
                    /// </summary>
                    public bool ShouldSerializeTANOfDeductor()
                    {
                        if (string.IsNullOrEmpty(TANOfDeductor))
                            return false;
                        else
                            return true;
                    }
                    public long DeductedYr { get; set; }

                    /// <summary>
                    /// Zero means unset here. DeductedYr = 0 omits the key, while any nonzero
                    /// value, even a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// This reuses the shared TaxDeductCreditDtlsJSon type, whose own predicates
                    /// then decide which of its fields appear. The whole object is dropped when
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }
            }
            /// <summary>
            /// The row type for this list is a sibling class declared next to it, not nested inside
            /// it the way the TDS2 row type is.
            /// </summary>
            public class ScheduleTDS3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }

            }
            /// <summary>
            /// This row has the same shape as the TDS2 detail row, plus buyer or tenant
            /// identifiers, and each identifier has its own skip rule.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                /// <summary>
                /// An empty or null PANofOtherPerson suppresses the key. Any other string,
                /// including whitespace, is written.
                /// </summary>
                public bool ShouldSerializePANofOtherPerson()
                {
                    if (string.IsNullOrEmpty(PANofOtherPerson))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfOtherPerson { get; set; }
                /// <summary>
                /// This applies the same empty check to AadhaarOfOtherPerson.
                /// </summary>
                public bool ShouldSerializeAadhaarOfOtherPerson()
                {
                    if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// PANOfBuyerTenant is emitted only when it holds at least one character.
                /// </summary>
                public string PANOfBuyerTenant { get; set; }
                public bool ShouldSerializePANOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(PANOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// AadhaarOfBuyerTenant follows the same rule: null or "" means it is not written.
                /// </summary>
                public string AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// DeductedYr is an int here but a long in the TDS2 and TCS rows. Both are written
                /// as JSON numbers. The predicate below drops the value 0.
                /// </summary>
                public int DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr()
                {
                    if (DeductedYr != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// These three longs have no predicate, so they are always written, including 0.
                /// </summary>
                public long BroughtFwdTDSAmt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// This is the TCS schedule. Its list is omitted when null, and TotalSchTCS is always
            /// written and not derived from the rows.
            /// </summary>
            public class ScheduleTCSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJSon> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }

                /// <summary>
                /// The collector details object is optional and dropped when null. The amounts that
                /// follow are unconditional except for DeductedYr.
                /// </summary>
                public class TCSDetailsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJSon EmployerOrDeductorOrCollectDetl { get; set; }
                    public long DeductedYr { get; set; }

                    /// <summary>
                    /// DeductedYr is omitted when it equals 0 and written for every other value.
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
            }
            /// <summary>
            /// These are two strings with no null handling. Under default settings each is written
            /// as null when unset.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJSon
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
            /// <summary>
            /// HeadOfInc has no attribute, so a null one is serialized as a JSON null under default
            /// settings. ScheduleIT1 and ScheduleIT2 are omitted when null. All the long amounts
            /// are always written.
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
                /// The payment list sits one level down, inside TaxPayment1. Total is stored as
                /// assigned and is not summed from the list's Amt values.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public long Total { get; set; }
                    public class TaxPayment1Json
                    {
                        /// <summary>
                        /// This list carries no null handling. Under default settings a null
                        /// becomes "TaxPayments": null, and an empty list becomes [].
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }


                /// <summary>
                /// This has the same structure as ScheduleIT1Json. Only the wrapper property name
                /// differs, so the JSON keys are TaxPayment2 instead of TaxPayment1.
                /// </summary>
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
                /// Both schedules use this row type. With no JsonProperty rename, the key is the
                /// property name exactly as written, so slno is emitted in lower case.
                /// </summary>
                public class TaxPaymentsJson
                {

                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                /// <summary>
                /// Four head amounts and Total. Total is kept as assigned and is not computed here.
                /// </summary>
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
            /// Declaration is left out of the JSON when null.
            /// </summary>
            public class VerificationJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJSon Declaration { get; set; }

            }
            /// <summary>
            /// Four declaration strings. Unset values serialize as nulls under default settings.
            /// </summary>
            public class DeclarationJSon
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }
            }

            /// <summary>
            /// This variant of the duty breakdown includes a Cess field, which ExciseCustomsVATJson
            /// lacks. All fields are always written.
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
            /// This is the same breakdown as ExciseCustomsVATWithCess but without Cess.
            /// TotExciseCustomsVAT is a stored value.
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
            /// This variant adds CustomDuty, CounterVailDuty and SplAddDuty in place of Cess. The
            /// rest of the fields match ExciseCustomsVATJson.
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
            /// The detail list is the only member, and it is omitted when null.
            /// </summary>
            public class NRICgDTAAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                public class NRIDTAADtlsJson
                {
                    /// <summary>
                    /// The three rate fields are float, so unlike the whole-number long amounts
                    /// they can hold fractional values.
                    /// </summary>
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
            }
            /// <summary>
            /// A wrapper around one optional list, which is dropped when null.
            /// </summary>
            public class UnutilizedCgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                public class UnutilizedCgPrvYrDtlsJson
                {
                    /// <summary>
                    /// The two year fields here are strings, not numbers, so they are serialized as
                    /// quoted text.
                    /// </summary>
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }
            }
            /// <summary>
            /// These five amounts are keyed by their property names, which become the JSON keys.
            /// Renaming a property changes the output key.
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
            /// ExemptionGrandTotal is always written and is not recomputed from the detail amounts.
            /// The detail list is dropped when null.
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

            /// <summary>
            /// A single optional list of transfer rows.
            /// </summary>
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// This is written in the positive form, but the result matches the other
                    /// predicates: PANofBuyer is emitted only when it is non-empty.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    { if (!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                        
                    }
                    public string AaadhaarOfBuyer { get; set; }
                    /// <summary>
                    /// Json.NET pairs this method with the property through the exact spelling
                    /// AaadhaarOfBuyer. If the property is renamed without renaming the method, the
                    /// condition is silently lost and the key is always written.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;

                    }
                    /// <summary>
                    /// PercentageShare is a double, so it can hold fractional shares. PinCode is a
                    /// long, and a long cannot keep leading zeros.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }
            }
            /// <summary>
            /// Both TDS detail rows share this type. Two amounts and the PAN field are conditional,
            /// and the other four longs are always written.
            /// </summary>
            public class TaxDeductCreditDtlsJSon
            {
                public long TaxDeductedOwnHands { get; set; }
                public long TaxDeductedIncome { get; set; }
                /// <summary>
                /// TaxDeductedIncome is left out when it is 0 and written for any other value.
                /// </summary>
                public bool ShouldSerializeTaxDeductedIncome()
                {
                    if (TaxDeductedIncome != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxDeductedTDS { get; set; }
                /// <summary>
                /// This applies the same zero rule to TaxDeductedTDS. TaxDeductedOwnHands above has
                /// no such method, so it always appears.
                /// </summary>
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
                /// TaxClaimedSpouseOthPrsnPAN is emitted only when it is a non-empty string. A null
                /// or "" value removes the key.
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
