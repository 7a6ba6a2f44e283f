/*
 * Defines the shapes that Newtonsoft.Json writes to and reads from nested JSON objects for the
 * income, tax computation, taxes paid, schedule and verification sections nested under ITR5Json.
 * Each class holds only auto-properties and serialization hints, with no calculation. Totals such
 * as TotalCapGains or TotalTaxesPaid carry whatever the caller assigns, and nothing here checks
 * them against their parts. Output is trimmed in two ways: a JsonProperty with
 * NullValueHandling.Ignore drops a null reference, and a public ShouldSerializeX method, which
 * Json.NET calls before writing property X, drops blank strings or zero numbers. JSON keys follow
 * property names, so renaming a property changes the output while renaming a nested class does
 * not.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region Part B TI JSON
                public partial class PartB_TIJson
                {
                    public partial class ProfBusGainJson
                    {
                        /// <summary>
                        /// Like every long in this file that has no ShouldSerialize method, both
                        /// amounts are written even when never set, with the default value 0.
                        /// </summary>
                        public long IncChrgblTaxSplRate { get; set; }
                        public long TotProfBusGain { get; set; }
                    }
                    /// <summary>
                    /// Splits capital gains into the ShortTerm and LongTerm breakdowns, with three
                    /// further amounts beside them. No code here adds the nested totals into
                    /// ShortTermLongTermTotal or TotalCapGains, so callers must keep these
                    /// consistent themselves.
                    /// </summary>
                    public class CapGainJson
                    {
                        /// <summary>
                        /// Neither nested breakdown has NullValueHandling.Ignore. If one is left
                        /// unassigned, the output contains its key with a null value instead of
                        /// leaving the key out.
                        /// </summary>
                        public ShortTermJson ShortTerm { get; set; }
                        public LongTermJson LongTerm { get; set; }
                        public long ShortTermLongTermTotal { get; set; }
                        public long CapGains30Per115BBH { get; set; }
                        public long TotalCapGains { get; set; }

                        /// <summary>
                        /// Each rate bucket is a separate key, and TotalShortTerm is not computed
                        /// from them. For example, ShortTerm15Per = 100 and ShortTerm30Per = 50
                        /// with TotalShortTerm left unset serializes a total of 0, not 150.
                        /// </summary>
                        public class ShortTermJson
                        {
                            public long ShortTerm15Per { get; set; }
                            public long ShortTerm30Per { get; set; }
                            public long ShortTerm20Per { get; set; }
                            public long ShortTermAppRate { get; set; }
                            public long ShortTermSplRateDTAA { get; set; }
                            public long TotalShortTerm { get; set; }
                        }
                        /// <summary>
                        /// The underscore in LongTerm12_5Per stays in the JSON key, because
                        /// Json.NET uses property names as written unless the serializer settings
                        /// apply a naming strategy.
                        /// </summary>
                        public class LongTermJson
                        {
                            public long LongTerm10Per { get; set; }
                            public long LongTerm12_5Per { get; set; }
                            public long LongTerm20Per { get; set; }
                            public long LongTermSplRateDTAA { get; set; }
                            public long TotalLongTerm { get; set; }
                        }
                    }
                    /// <summary>
                    /// The three income components and TotIncFromOS are independent stored values,
                    /// and each is always written.
                    /// </summary>
                    public class IncFromOSJson
                    {
                        public long OtherSrcThanOwnRaceHorse { get; set; }
                        public long IncChargblSplRate { get; set; }
                        public long FromOwnRaceHorse { get; set; }
                        public long TotIncFromOS { get; set; }

                    }
                    /// <summary>
                    /// TotDeductUndSchVIA is assigned by the caller, not derived from the two
                    /// chapter amounts beside it.
                    /// </summary>
                    public class DeductionsUndSchVIADtlJson
                    {
                        public long PartBchapterVIA { get; set; }
                        public long PartCchapterVIA { get; set; }
                        public long TotDeductUndSchVIA { get; set; }
                    }
                }
                #endregion
                #region Part B TTI JSON
                /// <summary>
                /// The three nested sections are written as null when unassigned, since none of
                /// them has NullValueHandling.Ignore. Deeper in, only GrossTaxPay, TaxRelief and
                /// BankAccountDtls are dropped when null.
                /// </summary>
                public class PartB_TTIJson
                {
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                    public TaxPaidJson TaxPaid { get; set; }
                    public RefundJSon Refund { get; set; }
                    /// <summary>
                    /// The flag is a string rather than a bool, so the output carries whatever text
                    /// the caller sets, and null when unset.
                    /// </summary>
                    public string AssetOutsideIndiaFlg { get; set; }
                    /// <summary>
                    /// Mixes always-written long amounts with nested breakdowns. GrossTaxPayable (a
                    /// long) and GrossTaxPay (an object) are separate keys: the first is always
                    /// present and the second only when assigned.
                    /// </summary>
                    public class ComputationOfTaxLiabilityJson
                    {
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                        public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                        public long GrossTaxPayable { get; set; }
                        /// <summary>
                        /// The attribute covers GrossTaxPay alone. When it is null the key is
                        /// omitted entirely, while the neighbouring longs still appear with 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }
                        public long CreditUS115JD { get; set; }
                        public long TaxPaidUnderCredit { get; set; }
                        /// <summary>
                        /// TaxRelief is also skipped when null, so a caller can leave it unassigned
                        /// instead of sending an object full of zeros.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }
                        /// <summary>
                        /// NetTaxLiability and AggregateTaxInterestLiability are stored figures.
                        /// Nothing in this class derives them from GrossTaxPayable, the credits or
                        /// IntrstPay.
                        /// </summary>
                        public long NetTaxLiability { get; set; }
                        /// <summary>
                        /// IntrstPay has no null handling, so an unassigned value is serialized as
                        /// an explicit null.
                        /// </summary>
                        public IntrstPayJson IntrstPay { get; set; }
                        public long AggregateTaxInterestLiability { get; set; }
                        #region ChildClasses
                        /// <summary>
                        /// TotalTax is an independent field. Setting Surcharge and EducationCess
                        /// does not change it.
                        /// </summary>
                        public class TaxPayableOnDeemedTIJson
                        {
                            public long TaxDeemedTISec115JC { get; set; }
                            public long Surcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long TotalTax { get; set; }

                        }
                        /// <summary>
                        /// Both surcharge figures and their BeforeMarginal counterparts are
                        /// separate keys, so all four appear in the output. TotalSurcharge is not
                        /// derived from either pair here.
                        /// </summary>
                        public class TaxPayableOnTIJson
                        {
                            public long TaxAtNormalRates { get; set; }
                            public long TaxAtSpecialRates { get; set; }
                            public long RebateOnAgriInc { get; set; }
                            public long TaxPayableOnTotInc { get; set; }
                            /// <summary>
                            /// These are longs, so fractional surcharge amounts cannot be held; any
                            /// rounding must happen before assignment.
                            /// </summary>
                            public long Surcharge25ofSI { get; set; }
                            public long SurchargeOnTaxPayable { get; set; }

                            public long Surcharge25ofSIBeforeMarginal { get; set; }
                            public long SurchargeOnTaxPayableBeforeMarginal { get; set; }

                            public long TotalSurcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long GrossTaxLiability { get; set; }
                        }

                        /// <summary>
                        /// TotTaxRelief is stored, not summed from Section90 and Section91. This
                        /// type is reached only through the ignored-when-null TaxRelief property.
                        /// </summary>
                        public class TaxReliefJson
                        {
                            public long Section90 { get; set; }
                            public long Section91 { get; set; }
                            public long TotTaxRelief { get; set; }

                        }
                        /// <summary>
                        /// TotalIntrstPay is assigned by the caller. Nothing adds the three
                        /// interest fields and the fee into it.
                        /// </summary>
                        public class IntrstPayJson
                        {
                            public long IntrstPayUs234A { get; set; }
                            public long IntrstPayUs234B { get; set; }
                            public long IntrstPayUs234C { get; set; }
                            public long LateFilingFee234F { get; set; }
                            public long TotalIntrstPay { get; set; }
                        }
                        /// <summary>
                        /// Appears in output only when the caller creates an instance for
                        /// GrossTaxPay. Otherwise the whole object and its two keys are omitted.
                        /// </summary>
                        public class GrossTaxPayJSon
                        {
                            public long TaxInc17 { get; set; }
                            public long TaxDeferred17 { get; set; }
                        }
                        #endregion ChildClasses
                    }
                    /// <summary>
                    /// BalTaxPayable, the two 115TD amounts and NetRefundAdjust are always written.
                    /// TaxesPaid is written as null when unassigned.
                    /// </summary>
                    public class TaxPaidJson
                    {
                        public TaxesPaidJson TaxesPaid { get; set; }
                        public long BalTaxPayable { get; set; }
                        public long NetTaxPayable115TD { get; set; }
                        public long TaxPayable115TD { get; set; }
                        public long NetRefundAdjust { get; set; }

                        #region ChildClasses

                        /// <summary>
                        /// For example, AdvanceTax 10, TDS 20, TCS 0 and SelfAssessmentTax 5 sum to
                        /// 35, but TotalTaxesPaid still serializes as whatever was assigned, 0 if
                        /// nothing was.
                        /// </summary>
                        public class TaxesPaidJson
                        {
                            public long AdvanceTax { get; set; }
                            public long TDS { get; set; }
                            public long TCS { get; set; }
                            public long SelfAssessmentTax { get; set; }
                            public long TotalTaxesPaid { get; set; }
                        }
                        #endregion ChildClasses
                    }
                    /// <summary>
                    /// RefundDue is always present. The bank details block is dropped when null, so
                    /// a return without refund details can leave it unset.
                    /// </summary>
                    public class RefundJSon
                    {
                        public long RefundDue { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }

                        #region ChildClasses
                        /// <summary>
                        /// Both bank lists are omitted only when null. An empty list is still
                        /// written as [], because NullValueHandling does not treat an empty
                        /// collection as null.
                        /// </summary>
                        public class BankAccountDtlsJson
                        {
                            /// <summary>
                            /// BankDtlsFlag has no null handling or ShouldSerialize method, so it
                            /// is written as null when unset.
                            /// </summary>
                            public string BankDtlsFlag { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                            #region ChildClasses

                            /// <summary>
                            /// All five fields are strings with no ShouldSerialize method, so each
                            /// key is always written, as null if unset. UseForRefund is text, not a
                            /// bool.
                            /// </summary>
                            public class AddtnlBankDetailsJson
                            {
                                public string IFSCCode { get; set; }
                                public string BankName { get; set; }
                                public string BankAccountNo { get; set; }
                                public string UseForRefund { get; set; }
                                public string AccountType { get; set; }

                            }
                            /// <summary>
                            /// Unlike the domestic entry, there is no account-number or
                            /// use-for-refund field here, only SWIFTCode, BankName, CountryCode and
                            /// IBAN.
                            /// </summary>
                            public class ForeignBankDetailsJson
                            {
                                public string SWIFTCode { get; set; }
                                public string BankName { get; set; }

                                public string CountryCode { get; set; }
                                public string IBAN { get; set; }

                            }
                            #endregion ChildClasses
                        }
                        #endregion ChildClasses
                    }
                }
                #endregion

                #region ScheduleIT Json
                /// <summary>
                /// The TaxPayment list is dropped when null, while TotalTaxPayments is always
                /// written and is not computed from the list entries.
                /// </summary>
                public class ScheduleITJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }
                    public long TotalTaxPayments { get; set; }
                    public class TaxPaymentJson
                    {
                        /// <summary>
                        /// BSRCode and DateDep are strings, so their values, including any leading
                        /// zeros or separators, pass through serialization unchanged.
                        /// </summary>
                        public string BSRCode { get; set; }

                        public string DateDep { get; set; }

                        /// <summary>
                        /// SrlNoOfChaln is a long, so a leading zero given by the source cannot be
                        /// kept in this field.
                        /// </summary>
                        public long SrlNoOfChaln { get; set; }

                        public long Amt { get; set; }
                        public string PaymentType { get; set; }

                        /// <summary>
                        /// Json.NET finds this method by its name and calls it before writing
                        /// PaymentType. Returning false for both null and "" drops the key, which
                        /// NullValueHandling alone would not do for an empty string. A value such
                        /// as " " is still written. The method has no effect when reading JSON.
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
                #endregion
                #region ScheduleTDS2 Json
                /// <summary>
                /// The detail list is omitted when null, but the total is always written as a plain
                /// long.
                /// </summary>
                public class ScheduleTDS2Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                    public long TotalTDSonOthThanSals { get; set; }

                    /// <summary>
                    /// Each optional field is paired with a ShouldSerialize method: strings are
                    /// dropped when null or empty, and longs when zero. TDSCreditName,
                    /// TANOfDeductor, BroughtFwdTDSAmt, TaxDeductCreditDtls and AmtCarriedFwd have
                    /// no such method and are always written.
                    /// </summary>
                    public class TDSOthThanSalaryDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so the PAN key appears only when a value
                        /// is present.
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
                        /// Same rule as the PAN check: the Aadhaar key is left out for null or
                        /// empty text.
                        /// </summary>
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                                return false;
                            else
                                return true;
                        }

                        public string TANOfDeductor { get; set; }
                        public long DeductedYr { get; set; }
                        /// <summary>
                        /// The != 0 test drops only 0, the default of an unset long, so any nonzero
                        /// value, including a negative one, is written. Compare the &gt; 0 test in
                        /// TCSDetailsJson.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }

                        public long BroughtFwdTDSAmt { get; set; }
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        /// <summary>
                        /// An unset GrossAmount and an explicit 0 are indistinguishable here, and
                        /// in both cases the key is omitted.
                        /// </summary>
                        public bool ShouldSerializeGrossAmount()
                        {
                            if (GrossAmount != 0)
                                return true;
                            else
                                return false;
                        }

                        public string HeadOfIncome { get; set; }
                        /// <summary>
                        /// HeadOfIncome is dropped when null or empty, so a caller that has no head
                        /// to report can leave it unset.
                        /// </summary>
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        public long AmtCarriedFwd { get; set; }

                        public string TDSSection { get; set; }

                        /// <summary>
                        /// TDSSection follows the same null-or-empty rule. This method is found by
                        /// its name pattern, so renaming the property without renaming the method
                        /// stops it from applying.
                        /// </summary>
                        public bool ShouldSerializeTDSSection()
                        {
                            if (string.IsNullOrEmpty(TDSSection))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                #endregion

                #region ScheduleTDS3 Json

                /// <summary>
                /// Unlike ScheduleTDS2Json, the list property has no NullValueHandling.Ignore, so a
                /// null list is written as null rather than omitted.
                /// </summary>
                public class ScheduleTDS3Json
                {
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                    public long TotalTDS3OnOthThanSal { get; set; }

                    /// <summary>
                    /// Follows the TDS2 detail shape, but adds buyer or tenant identifiers and a
                    /// zero check on BroughtFwdTDSAmt.
                    /// </summary>
                    public class TDS3onOthThanSalDtlsJson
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
                        /// <summary>
                        /// PANOfBuyerTenant has no ShouldSerialize method, so it is always written,
                        /// even when null or empty. The Aadhaar field below it is dropped in those
                        /// cases.
                        /// </summary>
                        public string PANOfBuyerTenant { get; set; }
                        public string AadhaarOfBuyerTenant { get; set; }
                        public bool ShouldSerializeAadhaarOfBuyerTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                                return false;
                            else
                                return true;
                        }
                        public long DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }

                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// Here a brought-forward amount of 0 is omitted, while the same-named
                        /// property in TDSOthThanSalaryDtlsJson is always written.
                        /// </summary>
                        public bool ShouldSerializeBroughtFwdTDSAmt()
                        {
                            if (BroughtFwdTDSAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        /// <summary>
                        /// As in the TDS2 details, a zero gross amount and an unset one both leave
                        /// the key out.
                        /// </summary>
                        public bool ShouldSerializeGrossAmount()
                        {
                            if (GrossAmount != 0)
                                return true;
                            else
                                return false;
                        }

                        public string HeadOfIncome { get; set; }
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        public long AmtCarriedFwd { get; set; }

                        public string TDSSection { get; set; }

                        public bool ShouldSerializeTDSSection()
                        {
                            if (string.IsNullOrEmpty(TDSSection))
                                return false;
                            else
                                return true;
                        }
                    }

                }
                #endregion
                #region ScheduleTCS Json
                /// <summary>
                /// The TCSDetails list is skipped when null, and TotalSchTCS is always written
                /// without being derived from the list.
                /// </summary>
                public class ScheduleTCSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }
                    public long TotalSchTCS { get; set; }


                    /// <summary>
                    /// Unlike the TDS detail classes, the collector identity sits in its own nested
                    /// object, and the amounts are split into current-year and claimed-this-year
                    /// objects.
                    /// </summary>
                    public class TCSDetailsJson
                    {
                        public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                        /// <summary>
                        /// DeductedYr is an int here, not a long as in the TDS schedules, so values
                        /// beyond the int range cannot be held.
                        /// </summary>
                        public int DeductedYr { get; set; }
                        /// <summary>
                        /// The &gt; 0 test drops both 0 and negatives. For -1 this method returns
                        /// false and the key is omitted, whereas the TDS detail classes would write
                        /// -1.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr > 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// BroughtFwdTCSAmt and AmtCarriedFwd have no zero check, so they always
                        /// appear, as 0 when unset.
                        /// </summary>
                        public long BroughtFwdTCSAmt { get; set; }
                        public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                        public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                        public long AmtCarriedFwd { get; set; }

                        #region ChildClasses
                        /// <summary>
                        /// TCSCreditName and TAN are always written. Only PANofOtherPerson is
                        /// conditional.
                        /// </summary>
                        public class EmployerOrDeductorOrCollectDetlJson
                        {
                            public string TCSCreditName { get; set; }

                            public string TAN { get; set; }

                            public string PANofOtherPerson { get; set; }

                            /// <summary>
                            /// Drops the PAN key when it is null or "", matching the string rule
                            /// used throughout the file.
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
                        /// Both amounts are plain longs that are always written.
                        /// </summary>
                        public class TCSCurrFYDtlsJson
                        {
                            public long TCSAmtCollOwnHands { get; set; }

                            public long TCSAmtCollOthrHands { get; set; }
                        }
                        /// <summary>
                        /// Uses the same key name TCSAmtCollOthrHands as TCSCurrFYDtlsJson, but
                        /// here it holds a nested object, so JSON written by one type does not
                        /// deserialize into the other.
                        /// </summary>
                        public class TCSClaimedThisYearDtlsJson
                        {
                            public long TCSAmtCollOwnHands { get; set; }

                            public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }

                            public class TCSAmtCollOthrHandsJson
                            {
                                public long TaxClaimedTCS { get; set; }

                                public string PANOfOthrPrsn { get; set; }

                                /// <summary>
                                /// Uses a negated test, but it has the same effect as the other
                                /// string checks: true only for a non-null, non-empty
                                /// PANOfOthrPrsn.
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
                        #endregion ChildClasses
                    }
                }


                #endregion

                #region Verification Json
                /// <summary>
                /// Declaration is written as null when unassigned, and all its fields are strings
                /// with no conditional omission.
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
                        /// <summary>
                        /// Date is a plain string, so no date parsing or formatting happens here.
                        /// The output carries exactly the text the caller supplies.
                        /// </summary>
                        public string Date { get; set; }

                    }
                }
                #endregion

                #region Part B_ATI Json
                /// <summary>
                /// A flat set of amounts plus HeadOfInc and two optional payment schedules. No
                /// field in this class is derived from another, so totals and net figures must be
                /// filled by the caller.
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

                    /// <summary>
                    /// Both payment schedules are omitted when null, so a caller with no such
                    /// payments can leave them unassigned.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT1Json ScheduleIT1 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT2Json ScheduleIT2 { get; set; }

                    #region ChildClasses
                    /// <summary>
                    /// The list sits one level down, so the output nests
                    /// ScheduleIT1.TaxPayment1.TaxPayments. Neither the wrapper nor the inner list
                    /// is skipped when null once ScheduleIT1 itself is set.
                    /// </summary>
                    public class ScheduleIT1Json
                    {
                        public TaxPayment1Json TaxPayment1 { get; set; }
                        public long Total { get; set; }

                        public class TaxPayment1Json
                        {
                            public List<TaxPaymentsJson> TaxPayments { get; set; }
                        }
                    }
                    /// <summary>
                    /// Same structure as ScheduleIT1Json, under the different key names TaxPayment2
                    /// and ScheduleIT2.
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
                    /// Shared by both schedules. Its lowercase slno key stays lowercase in the
                    /// output, and unlike ScheduleITJson.TaxPaymentJson it has no PaymentType
                    /// field.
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
                    /// Total is an independent field, not the sum of the four head amounts.
                    /// </summary>
                    public class HeadOfIncJson
                    {
                        public long IncomeFromHP { get; set; }
                        public long IncomeFromBP { get; set; }
                        public long IncomeFromCG { get; set; }
                        public long IncomeFromOS { get; set; }
                        public long Total { get; set; }
                    }
                    #endregion ChildClasses
                }
                #endregion

                /// <summary>
                /// Every field is always written. PinCode is a long, so it appears as 0 when unset,
                /// and a leading zero cannot be kept.
                /// </summary>
                public class AddressDetail80GJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }

                }

                #region OthersIncJson Json

                /// <summary>
                /// OthersIncDtls has no null handling, so an unassigned list is written as null.
                /// </summary>
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string NatureExempt { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so NatureExempt is included only when it
                        /// holds text. OthNatOfInc and OthAmount are always written.
                        /// </summary>
                        public bool ShouldSerializeNatureExempt()
                        {
                            if (string.IsNullOrEmpty(NatureExempt))
                                return false;
                            else
                                return true;
                        }

                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }

                    }
                }
                #endregion

                #region UnutilizedCgJson JSON
                /// <summary>
                /// The detail list is dropped when null, but an empty list is still written as [].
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
                        /// <summary>
                        /// Drops the key for a null or empty year string. The other fields in this
                        /// entry are always written.
                        /// </summary>
                        public bool ShouldSerializeYrInWhichAssetAcq()
                        {
                            if (!string.IsNullOrEmpty(YrInWhichAssetAcq))
                                return true;
                            else
                                return false;
                        }

                        public long AmtUtilized { get; set; }
                        public long AmtUnutilized { get; set; }
                        /// <summary>
                        /// DateofWithdrawalBE is plain text, with no date conversion, and is
                        /// written as null when unset.
                        /// </summary>
                        public string DateofWithdrawalBE { get; set; }
                    }
                }
                #endregion UnutilizedCgJson JSON
                #region  TrnsfImmblPrprtyJson json

                /// <summary>
                /// The property list is omitted when null. Each entry drops its buyer identifiers
                /// and ZipCode when they are blank.
                /// </summary>
                public class TrnsfImmblPrprtyJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// AaadhaarOfBuyer is used as the JSON key exactly as spelled. Renaming the
                        /// property, or its paired ShouldSerialize method, changes or stops the
                        /// output rule.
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
                        /// PercentageShare is a single-precision float, so a share such as one
                        /// third is stored only approximately.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public long Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        /// <summary>
                        /// PinCode is always written, as 0 when unset, while the string ZipCode
                        /// below is omitted when null or empty.
                        /// </summary>
                        public long PinCode { get; set; }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (!string.IsNullOrEmpty(ZipCode))
                                return true;
                            else
                                return false;
                        }

                    }
                }
                #endregion
                #region NRICgDTAAJson
                /// <summary>
                /// NRIDTAADtls has no null handling, so an unassigned list appears as null in the
                /// output.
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
                        /// <summary>
                        /// The three rates are floats, so they are single-precision approximations
                        /// of the decimal values given. ApplicableRate is stored, not chosen from
                        /// the other two here.
                        /// </summary>
                        public float RateAsPerTreaty { get; set; }
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public float RateAsPerITAct { get; set; }
                        public float ApplicableRate { get; set; }

                    }
                }
                #endregion
                #region EquityOrUnitSec94TypeMFonSTTJson JSON
                /// <summary>
                /// DeductSec48 is omitted when null. BalanceCG and CapgainonAssets are stored
                /// values, not computed from the consideration and deductions.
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
                #endregion EquityOrUnitSec94TypeMFonSTTJson
                #region DeductSec48 JSON
                /// <summary>
                /// TotalDedn is independent of the four components. For example, AquisitCost 100
                /// and ImproveCost 20 with TotalDedn unset serializes a total of 0.
                /// </summary>
                public class DeductSec48Json
                {
                    public long Reduction48iii { get; set; }
                    public long AquisitCost { get; set; }
                    public long ImproveCost { get; set; }
                    public long ExpOnTrans { get; set; }
                    public long TotalDedn { get; set; }
                }
                #endregion DeductSec48
                #region DateRange Type JSON
                /// <summary>
                /// Holds five amounts keyed by period. Its second key is Upto15Of9.
                /// </summary>
                public class DateRangeJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                /// <summary>
                /// Differs from DateRangeJson only in its second key, Up16Of6To15Of9. The two types
                /// produce different JSON and cannot stand in for one another.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Up16Of6To15Of9 { get; set; }

                    public long Up16Of9To15Of12 { get; set; }

                    public long Up16Of12To15Of3 { get; set; }

                    public long Up16Of3To31Of3 { get; set; }
                }
                #endregion
                #region ExciseCustomsVATJson JSON
                public partial class ExciseCustomsVATJson
                {
                    /// <summary>
                    /// UnionExciseDuty is a long and is always written, as 0 when unset.
                    /// </summary>
                    public long UnionExciseDuty { get; set; }
                }
                #endregion
            }
        }
    }
}
