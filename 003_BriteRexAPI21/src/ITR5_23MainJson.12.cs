/*
 * Declares the nested classes that Json.NET writes to and reads from one JSON document. Each class
 * is one object, each property is one key, and nesting in C# mirrors nesting in the JSON. Keys are
 * the property names exactly as spelled, because no attribute here renames them. Two mechanisms
 * drop keys, and only when writing: JsonProperty with NullValueHandling.Ignore drops a null
 * property, and a public ShouldSerializeX method, found by name, drops X when it is empty or zero.
 * TaxDeductCreditDtlsJson and DeductSec48Json are declared once at the ITR5Json level and used by
 * other classes.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21

{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleFAJson
                {
                    public partial class DetailsOfOthSourcesIncOutsideIndiaJson
                    {
                        /// <summary>
                        /// This is a partial class, so these two properties are added to whatever
                        /// members other declarations of DetailsOfOthSourcesIncOutsideIndiaJson
                        /// give it, and Json.NET sees one merged type.
                        /// </summary>
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// Json.NET binds this method to IncOfferedSch only through its name. If
                        /// the property is renamed and the method is not, the rule silently stops
                        /// applying and an empty value is written.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            // Both null and "" make this return false, so an empty string never
                            // reaches the JSON. A single space is not empty and is written as " ".
                            if (string.IsNullOrEmpty(this.IncOfferedSch))
                                return false;
                            else return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// The rule for IncOfferedSchNo is checked on its own, so the number can be
                        /// written while IncOfferedSch is left out, or the other way round.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(this.IncOfferedSchNo))
                                return false;
                            else return true;
                        }
                    }
                }

                /// <summary>
                /// Holds one entry per GSTINNo. No attribute or ShouldSerialize method covers the
                /// list, so a null list follows the serializer's global null setting. An empty list
                /// is written as [].
                /// </summary>
                public class ScheduleGSTJson
                {
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        public string GSTINNo { get; set; }
                        /// <summary>
                        /// Amounts are whole numbers held in long, so the JSON carries no
                        /// fractional part. A zero amount is still written because nothing here
                        /// suppresses it.
                        /// </summary>
                        public long AmtTurnGrossRcptGSTIN { get; set; }
                    }
                }

                /// <summary>
                /// Groups income figures as long fields and nested objects. Nothing in the class
                /// computes or checks the totals, so TotProfBusGain, TotalCapGains, TotIncFromOS
                /// and the rest carry whatever the caller assigns.
                /// </summary>
                public class PartB_TIJson
                {
                    public long IncomeFromHP { get; set; }
                    /// <summary>
                    /// Every long in this class is written, zeros included. A null sub-object such
                    /// as ProfBusGain has no attribute, so the serializer's global null setting
                    /// decides whether it appears.
                    /// </summary>
                    public ProfBusGainJson ProfBusGain { get; set; }
                    public class ProfBusGainJson
                    {
                        public long ProfGainNoSpecBus { get; set; }
                        public long ProfGainSpecBus { get; set; }
                        public long ProfGainSpecifiedBus { get; set; }
                        public long IncChrgblTaxSplRate { get; set; }
                        /// <summary>
                        /// This is a plain stored value and is not summed from the four fields
                        /// above. Setting ProfGainNoSpecBus to 500 leaves TotProfBusGain unchanged.
                        /// </summary>
                        public long TotProfBusGain { get; set; }
                    }
                    public CapGainJson CapGain { get; set; }
                    public class CapGainJson
                    {
                        /// <summary>
                        /// ShortTerm and LongTerm are separate objects inside CapGain, each with
                        /// its own total field. Those totals are not derived from the per-rate
                        /// fields in this code.
                        /// </summary>
                        public ShortTermJson ShortTerm { get; set; }
                        public class ShortTermJson
                        {
                            public long ShortTerm15Per { get; set; }
                            public long ShortTerm30Per { get; set; }
                            public long ShortTermAppRate { get; set; }
                            public long ShortTermSplRateDTAA { get; set; }
                            public long TotalShortTerm { get; set; }
                        }
                        public LongTermJson LongTerm { get; set; }
                        public class LongTermJson
                        {
                            public long LongTerm10Per { get; set; }
                            public long LongTerm20Per { get; set; }
                            public long LongTermSplRateDTAA { get; set; }
                            public long TotalLongTerm { get; set; }
                        }
                        /// <summary>
                        /// This value has no link to ShortTerm or LongTerm in this class. Changing
                        /// TotalShortTerm does not update it, so the caller must keep the two
                        /// consistent.
                        /// </summary>
                        public long ShortTermLongTermTotal { get; set; }
                        public long CapGains30Per115BBH { get; set; }
                        public long TotalCapGains { get; set; }
                    }
                    public IncFromOSJson IncFromOS { get; set; }
                    public class IncFromOSJson
                    {
                        public long OtherSrcThanOwnRaceHorse { get; set; }
                        public long IncChargblSplRate { get; set; }
                        public long FromOwnRaceHorse { get; set; }
                        public long TotIncFromOS { get; set; }
                    }

                    /// <summary>
                    /// The remaining income figures are independent long properties. Nothing here
                    /// orders, nets or validates them, and each is written even when it is 0.
                    /// </summary>
                    public long TotalTI { get; set; }
                    public long CurrentYearLoss { get; set; }
                    public long BalanceAfterSetoffLosses { get; set; }
                    public long BroughtFwdLossesSetoff { get; set; }
                    public long GrossTotalIncome { get; set; }
                    public long IncChargeTaxSplRate111A112 { get; set; }
                    /// <summary>
                    /// DeductionsUndSchVIADtl has no null rule, unlike GrossTaxPay and TaxRelief
                    /// below. If it is null, the global serializer setting decides whether the key
                    /// is written as null or left out.
                    /// </summary>
                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                    public class DeductionsUndSchVIADtlJson
                    {
                        public long PartBchapterVIA { get; set; }
                        public long PartCchapterVIA { get; set; }
                        public long TotDeductUndSchVIA { get; set; }
                    }
                    public long DeductionsUnder10Aor10AA { get; set; }
                    public long TotalIncome { get; set; }
                    public long IncChargeableTaxSplRates { get; set; }
                    public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                    public long AggregateIncome { get; set; }
                    public long LossesOfCurrentYearCarriedFwd { get; set; }
                    public long DeemedTotIncSec115JC { get; set; }
                }

                /// <summary>
                /// Holds the tax computation, payments and refund as nested objects. Only
                /// GrossTaxPay, TaxRelief and BankAccountDtls, with the two bank lists, carry
                /// NullValueHandling.Ignore, so only those keys disappear by attribute when they
                /// are null.
                /// </summary>
                public class PartB_TTIJson
                {
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                    public class ComputationOfTaxLiabilityJson
                    {
                        /// <summary>
                        /// The deemed-income figures and the normal-income figures sit in separate
                        /// sibling objects. Each has its own EducationCess and total, and the two
                        /// are not linked in code.
                        /// </summary>
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                        public class TaxPayableOnDeemedTIJson
                        {
                            public long TaxDeemedTISec115JC { get; set; }
                            public long Surcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long TotalTax { get; set; }
                        }
                        public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                        public class TaxPayableOnTIJson
                        {
                            public long TaxAtNormalRates { get; set; }
                            public long TaxAtSpecialRates { get; set; }
                            public long RebateOnAgriInc { get; set; }
                            public long TaxPayableOnTotInc { get; set; }
                            public long Surcharge25ofSI { get; set; }
                            public long SurchargeOnTaxPayable { get; set; }
                            public long Surcharge25ofSIBeforeMarginal { get; set; }
                            public long SurchargeOnTaxPayableBeforeMarginal { get; set; }
                            public long TotalSurcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long GrossTaxLiability { get; set; }
                        }
                        /// <summary>
                        /// GrossTaxPayable is a plain long written as set. It is not derived from
                        /// GrossTaxPay or from the GrossTaxLiability field above.
                        /// </summary>
                        public long GrossTaxPayable { get; set; }
                        /// <summary>
                        /// While GrossTaxPay is null the key disappears entirely. Once an instance
                        /// is assigned, both TaxInc17 and TaxDeferred17 are written, even if both
                        /// are 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }
                        public class GrossTaxPayJSon
                        {
                            public long TaxInc17 { get; set; }
                            public long TaxDeferred17 { get; set; }
                        }
                        /// <summary>
                        /// These two longs are always written, zeros included, because neither has
                        /// a ShouldSerialize method.
                        /// </summary>
                        public long CreditUS115JD { get; set; }
                        public long TaxPaidUnderCredit { get; set; }
                        /// <summary>
                        /// A null TaxRelief leaves the key out. TotTaxRelief is stored separately
                        /// and is not summed from Section90 and Section91 here.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }
                        public class TaxReliefJson
                        {
                            public long Section90 { get; set; }
                            public long Section91 { get; set; }
                            public long TotTaxRelief { get; set; }
                        }
                        public long NetTaxLiability { get; set; }
                        /// <summary>
                        /// IntrstPay has no null rule, so leaving it null does not reliably omit
                        /// it. Whether it is dropped depends on the global serializer settings.
                        /// </summary>
                        public IntrstPayJson IntrstPay { get; set; }
                        public class IntrstPayJson
                        {
                            public long IntrstPayUs234A { get; set; }
                            public long IntrstPayUs234B { get; set; }
                            public long IntrstPayUs234C { get; set; }
                            public long LateFilingFee234F { get; set; }
                            public long TotalIntrstPay { get; set; }
                        }
                        public long AggregateTaxInterestLiability { get; set; }
                    }

                    /// <summary>
                    /// TaxesPaid sits inside TaxPaid next to BalTaxPayable. No field is computed
                    /// from another, so TotalTaxesPaid and BalTaxPayable must be filled by the
                    /// caller.
                    /// </summary>
                    public TaxPaidJson TaxPaid { get; set; }
                    public class TaxPaidJson
                    {
                        public TaxesPaidJson TaxesPaid { get; set; }
                        public class TaxesPaidJson
                        {
                            public long AdvanceTax { get; set; }
                            public long TDS { get; set; }
                            public long TCS { get; set; }
                            public long SelfAssessmentTax { get; set; }
                            public long TotalTaxesPaid { get; set; }
                        }
                        public long BalTaxPayable { get; set; }
                    }
                    /// <summary>
                    /// Refund has no null rule, but its BankAccountDtls member does. A Refund
                    /// object with no bank details is written with RefundDue only.
                    /// </summary>
                    public RefundJSon Refund { get; set; }
                    public class RefundJSon
                    {
                        public long RefundDue { get; set; }
                        /// <summary>
                        /// Setting BankAccountDtls to null removes the whole bank section from the
                        /// output. RefundDue is written regardless.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }

                        public class BankAccountDtlsJson
                        {
                            /// <summary>
                            /// BankDtlsFlag is a string with no suppression rule, so "" is written
                            /// as an empty string rather than left out.
                            /// </summary>
                            public string BankDtlsFlag { get; set; }
                            /// <summary>
                            /// A null list removes the key, but an empty list is still written as
                            /// []. To drop the key, leave the property null rather than assigning a
                            /// new empty list.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                            public class AddtnlBankDetailsJson
                            {
                                /// <summary>
                                /// All bank fields are strings, so account numbers keep any leading
                                /// zeros exactly as assigned.
                                /// </summary>
                                public string IFSCCode { get; set; }
                                public string BankName { get; set; }
                                public string BankAccountNo { get; set; }
                                public string UseForRefund { get; set; }
                            }
                            /// <summary>
                            /// This list is governed separately from AddtnlBankDetails. Either list
                            /// can appear without the other, and each disappears only when it is
                            /// null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                            public class ForeignBankDetailsJson
                            {
                                public string SWIFTCode { get; set; }
                                public string BankName { get; set; }
                                public string CountryCode { get; set; }
                                public string IBAN { get; set; }
                            }
                        }

                    }
                    /// <summary>
                    /// AssetOutsideIndiaFlg belongs to PartB_TTIJson itself, not to RefundJSon,
                    /// even though it is declared after the Refund members.
                    /// </summary>
                    public string AssetOutsideIndiaFlg { get; set; }
                }

                /// <summary>
                /// A null TaxPayment list removes the key. TotalTaxPayments is a separate stored
                /// value that is written even when it is 0 and is not summed from the list.
                /// </summary>
                public class ScheduleITJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }
                    public class TaxPaymentJson
                    {
                        public string BSRCode { get; set; }
                        /// <summary>
                        /// DateDep is a string, so no date parsing or formatting happens during
                        /// serialization. The text goes out exactly as set.
                        /// </summary>
                        public string DateDep { get; set; }
                        /// <summary>
                        /// A long cannot hold leading zeros, so a serial number such as 00123 that
                        /// is parsed into this field is written as 123.
                        /// </summary>
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }
                        public string PaymentType { get; set; }
                        /// <summary>
                        /// PaymentType is left out when it is null or "". All other fields of a
                        /// payment entry are always written.
                        /// </summary>
                        public bool ShouldSerializePaymentType()
                        {
                            if (string.IsNullOrEmpty(this.PaymentType))
                                return false;
                            else return true;
                        }
                    }
                    public long TotalTaxPayments { get; set; }

                }
                /// <summary>
                /// Holds entries that each reference the shared TaxDeductCreditDtlsJson. The list
                /// is dropped only when null, and TotalTDSonOthThanSals is not computed from the
                /// entries.
                /// </summary>
                public class ScheduleTDS2Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                    public class TDSOthThanSalaryDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Same null-or-empty rule as PaymentType. An entry can carry a PAN, an
                        /// Aadhaar value, both, or neither, and nothing here checks which
                        /// combination is present.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (string.IsNullOrEmpty(this.PANofOtherPerson))
                                return false;
                            else return true;
                        }
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// TANOfDeductor and TDSCreditName have no rule. A null value follows the
                        /// global null setting, and "" is written as an empty string.
                        /// </summary>
                        public string TANOfDeductor { get; set; }
                        public long DeductedYr { get; set; }
                        /// <summary>
                        /// The test is != 0. A value of 0 leaves the key out, while any other
                        /// value, negative included, is written. Reading JSON without the key gives
                        /// 0 back, so a round trip keeps the value.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else return false;
                        }
                        /// <summary>
                        /// BroughtFwdTDSAmt is always written here, 0 included. The TDS3 entry
                        /// below drops a zero BroughtFwdTDSAmt instead.
                        /// </summary>
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// The type is the shared TaxDeductCreditDtlsJson, so a change to its
                        /// fields or rules affects both the TDS2 and TDS3 entries.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        /// <summary>
                        /// A GrossAmount of 0 leaves the key out. For example, 0 returns false and
                        /// the key is skipped, while 15000 is written.
                        /// </summary>
                        public bool ShouldSerializeGrossAmount()
                        {
                            if (GrossAmount != 0)
                                return true;
                            else return false;
                        }
                        public string HeadOfIncome { get; set; }
                        /// <summary>
                        /// HeadOfIncome is dropped when it is null or "". TDSCreditName, by
                        /// contrast, is written even when it is empty.
                        /// </summary>
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// AmtCarriedFwd has no rule and is always written, zeros included.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                    }

                    public long TotalTDSonOthThanSals { get; set; }
                }
                /// <summary>
                /// Matches the TDS2 entry but adds buyer or tenant identifiers and a zero rule for
                /// BroughtFwdTDSAmt. Its list has no NullValueHandling attribute, so a null list is
                /// not dropped by attribute as it is in TDS2.
                /// </summary>
                public class ScheduleTDS3Json
                {
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                    public class TDS3onOthThanSalDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (string.IsNullOrEmpty(this.PANofOtherPerson))
                                return false;
                            else return true;
                        }
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// PANOfBuyerTenant has no rule and is always subject to normal writing.
                        /// The Aadhaar field next to it is dropped when it is empty.
                        /// </summary>
                        public string PANOfBuyerTenant { get; set; }
                        public string AadhaarOfBuyerTenant { get; set; }
                        public bool ShouldSerializeAadhaarOfBuyerTenant()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarOfBuyerTenant))
                                return false;
                            else return true;
                        }
                        public long DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else return false;
                        }
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// This rule makes BroughtFwdTDSAmt behave like DeductedYr: 0 is left out,
                        /// and any non-zero value, negative included, is written.
                        /// </summary>
                        public bool ShouldSerializeBroughtFwdTDSAmt()
                        {
                            if (BroughtFwdTDSAmt != 0)
                                return true;
                            else return false;
                        }
                        /// <summary>
                        /// This field uses the same shared TaxDeductCreditDtlsJson type, so its own
                        /// zero rules also apply inside these entries.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        public bool ShouldSerializeGrossAmount()
                        {
                            if (GrossAmount != 0)
                                return true;
                            else return false;
                        }
                        public string HeadOfIncome { get; set; }
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else return true;
                        }
                        public long AmtCarriedFwd { get; set; }
                    }

                    public long TotalTDS3OnOthThanSal { get; set; }
                }
                /// <summary>
                /// Holds TCS entries. A null list is dropped by attribute, and TotalSchTCS is an
                /// independent stored total.
                /// </summary>
                public class ScheduleTCSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }
                    public class TCSDetailsJson
                    {
                        /// <summary>
                        /// The collector details are a nested object, not flat fields as in the TDS
                        /// entries, so the JSON nests TCSCreditName, TAN and PANofOtherPerson one
                        /// level deeper.
                        /// </summary>
                        public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                        public class EmployerOrDeductorOrCollectDetlJson
                        {
                            public string TCSCreditName { get; set; }
                            public string TAN { get; set; }
                            public string PANofOtherPerson { get; set; }
                            /// <summary>
                            /// PANofOtherPerson is dropped when it is null or "". TAN and
                            /// TCSCreditName are written regardless.
                            /// </summary>
                            public bool ShouldSerializePANofOtherPerson()
                            {
                                if (string.IsNullOrEmpty(PANofOtherPerson))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        /// <summary>
                        /// DeductedYr is an int here, not a long as in the TDS entries, and it is
                        /// tested with &gt; 0. A negative value is therefore dropped as well as 0:
                        /// -1 returns false and the key is left out.
                        /// </summary>
                        public int DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr > 0)
                                return true;
                            else return false;
                        }
                        public long BroughtFwdTCSAmt { get; set; }
                        public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                        /// <summary>
                        /// TCSAmtCollOthrHands is a number in TCSCurrFYDtls but an object in
                        /// TCSClaimedThisYearDtls. The same key holds a different JSON type in the
                        /// two places, so values cannot be copied across directly.
                        /// </summary>
                        public class TCSCurrFYDtlsJson
                        {
                            public long TCSAmtCollOwnHands { get; set; }
                            public long TCSAmtCollOthrHands { get; set; }
                        }
                        public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                        public class TCSClaimedThisYearDtlsJson
                        {
                            public long TCSAmtCollOwnHands { get; set; }
                            public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                            public class TCSAmtCollOthrHandsJson
                            {
                                public long TaxClaimedTCS { get; set; }
                                public string PANOfOthrPrsn { get; set; }
                                /// <summary>
                                /// PANOfOthrPrsn is written only when it is non-empty.
                                /// TaxClaimedTCS beside it is always written.
                                /// </summary>
                                public bool ShouldSerializePANOfOthrPrsn()
                                {
                                    if (!string.IsNullOrEmpty(PANOfOthrPrsn))
                                        return true;
                                    else
                                        return false;
                                }
                            }
                        }
                        /// <summary>
                        /// AmtCarriedFwd and BroughtFwdTCSAmt have no rule and are always written.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                    }
                    public long TotalSchTCS { get; set; }
                }
                /// <summary>
                /// Every declaration field is a string with no rule, so Date is written exactly as
                /// given and "" values are written as empty strings.
                /// </summary>
                public class VerificationJson
                {
                    public DeclarationJSon Declaration { get; set; }
                    public class DeclarationJSon
                    {
                        public string AssesseeVerName { get; set; }
                        public string FatherName { get; set; }
                        public string AssesseeVerPAN { get; set; }
                        public string Capacity { get; set; }
                        public string Place { get; set; }
                        public string Date { get; set; }
                    }
                }
                /// <summary>
                /// PinCode is a long, so a PIN with a leading zero cannot keep it. The address
                /// lines are free strings.
                /// </summary>
                public class AddressDetail80GJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }

                /// <summary>
                /// Entries in this list drop NatureExempt when it is empty but always write
                /// OthNatOfInc and OthAmount. The list itself has no null rule.
                /// </summary>
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string NatureExempt { get; set; }
                        public bool ShouldSerializeNatureExempt()
                        {
                            if (string.IsNullOrEmpty(NatureExempt))
                                return false;
                            else return true;
                        }
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }

                /// <summary>
                /// The years are strings, so they are written as given, with no numeric or date
                /// conversion. A null list removes the key.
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
                /// A null list removes the key. Within each entry, the two buyer identifiers are
                /// dropped when empty and the remaining fields are always written.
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
                        /// The test is inverted compared with the earlier methods but gives the
                        /// same result: only a non-null, non-empty PANofBuyer is written.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else
                                return false;
                        }
                        public string AaadhaarOfBuyer { get; set; }
                        /// <summary>
                        /// The JSON key is AaadhaarOfBuyer, spelled as the property is. This
                        /// method's name must match that spelling exactly or the rule stops
                        /// applying.
                        /// </summary>
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// PercentageShare is a float, so it can hold fractional shares such as
                        /// 33.33. Amount and PinCode are whole numbers.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public long Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        public long PinCode { get; set; }
                    }
                }

                /// <summary>
                /// The list has no null rule, and each entry's fields are always written. The three
                /// rates are floats and are not computed from one another here.
                /// </summary>
                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string DTAAarticle { get; set; }
                        public float RateAsPerTreaty { get; set; }
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public float RateAsPerITAct { get; set; }
                        public float ApplicableRate { get; set; }
                    }
                }

                /// <summary>
                /// DeductSec48 is dropped when it is null. The other four longs are always written
                /// and are not derived from DeductSec48 or from FullConsideration.
                /// </summary>
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public long FullConsideration { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    public long BalanceCG { get; set; }
                    public long LossSec94of7Or94of8 { get; set; }
                    public long CapgainonAssets { get; set; }
                }
                /// <summary>
                /// This type is declared at the ITR5Json level so that other classes can use it, as
                /// EquityOrUnitSec94TypeMFonSTTJson does. TotalDedn is stored, not summed.
                /// </summary>
                public class DeductSec48Json
                {
                    public long Reduction48iii { get; set; }
                    public long AquisitCost { get; set; }
                    public long ImproveCost { get; set; }
                    public long ExpOnTrans { get; set; }
                    public long TotalDedn { get; set; }
                }
                /// <summary>
                /// DateRangeJson and DateRangeTypeOSJson differ only in their second key, Upto15Of9
                /// versus Up16Of6To15Of9. The two serialize to different JSON and are not
                /// interchangeable.
                /// </summary>
                public class DateRangeJson
                {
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
                /// <summary>
                /// Nine long fields, all always written, including 0. TotExciseCustomsVAT is not
                /// summed from the others in this code.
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
                public partial class TaxDeductCreditDtlsJson
                {
                    /// <summary>
                    /// This shared partial class drops five of its six longs when they are 0, so a
                    /// record with only TaxClaimedOwnHands set writes just that key plus
                    /// TaxClaimedSpouseOthPrsnPAN.
                    /// </summary>
                    public long TaxDeductedOwnHands { get; set; }
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    {
                        if (TaxDeductedOwnHands != 0)
                            return true;
                        else return false;
                    }
                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome()
                    {
                        if (TaxDeductedIncome != 0)
                            return true;
                        else return false;
                    }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS()
                    {
                        if (TaxDeductedTDS != 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// TaxClaimedOwnHands has no ShouldSerialize method, so it is always written, 0
                    /// included, unlike every other long in this class.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome()
                    {
                        if (TaxClaimedIncome != 0)
                            return true;
                        else return false;
                    }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS()
                    {
                        if (TaxClaimedTDS != 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// TaxClaimedSpouseOthPrsnPAN has no rule: "" is written as an empty string,
                    /// and null follows the global serializer setting.
                    /// </summary>
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                }
            }
        }

    }
}
