/*
 * Declares plain data classes, nested inside ITRJSon, that Newtonsoft.Json turns into the JSON
 * objects of an ITR-6 return and back. They hold no logic beyond two serializer conventions. A
 * JsonProperty attribute set to NullValueHandling.Ignore drops a property whose value is null. A
 * public bool method named ShouldSerialize plus a property name decides whether that property is
 * written at all. Totals and balances are ordinary settable properties: nothing here adds up their
 * parts, so whatever fills a class must set its total fields too. Some types, such as
 * TaxDeductCreditDtlsJSon, are shared by several schedules.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            // Classes for ITR-6

            #region Schedule-VIA

            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                /// <summary>
                /// Nothing here sets this from PartBchapterVIA and PartCchapterVIA. All three long
                /// fields are written even when 0, because none has a ShouldSerialize method.
                /// </summary>
                public long TotDeductUndSchVIA { get; set; }
            }

            #endregion

            #region Part-B_TTI

            /// <summary>
            /// Three of the four members are omitted from the JSON when null, so a partly filled
            /// object still serializes. AssetOutsideIndiaFlg has no such attribute, so under
            /// default serializer settings an unset value is written as null.
            /// </summary>
            public class PartB_TTIJSon
            {
                /// <summary>
                /// The attribute applies to this one property and overrides the serializer-wide
                /// null setting for it. That lets a caller leave a whole sub-object unset instead
                /// of filling it with zeros.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJSon TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }
                public string AssetOutsideIndiaFlg { get; set; }
            }

            /// <summary>
            /// Nested sub-objects are skipped when null. The long figures between them are always
            /// written, including 0, and are never recomputed from the sub-objects.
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
                /// <summary>
                /// This is a plain stored value, like NetTaxLiability and GrossTaxPayable above.
                /// The caller must keep it consistent with IntrstPay and the other figures, because
                /// no member here checks or derives it.
                /// </summary>
                public long AggregateTaxInterestLiability { get; set; }
            }

            /// <summary>
            /// Serialized with all four fields present. TotalTax is not derived from the other
            /// three here.
            /// </summary>
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotalTax { get; set; }
            }

            /// <summary>
            /// Every field is a long, so amounts carry no fractional part. A default instance
            /// serializes as eight zeros rather than being omitted.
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
            /// TotTaxRelief is stored independently of the two section amounts and is written as
            /// given.
            /// </summary>
            public class TaxReliefJSon
            {
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                public long TotTaxRelief { get; set; }
            }

            /// <summary>
            /// All five amounts are always emitted. TotalIntrstPay is not summed from the others by
            /// this class.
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
                /// This property has no null-handling attribute, unlike its neighbours in
                /// PartB_TTIJSon. Under default settings a null TaxesPaid is written as a JSON null
                /// rather than left out.
                /// </summary>
                public TaxesPaidJSon TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }
            }

            /// <summary>
            /// TotalTaxesPaid is a separate stored field. For example, setting AdvanceTax to 100
            /// and TDS to 50 leaves it at 0 until it is assigned.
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
                public long RefundDue { get; set; }
                /// <summary>
                /// If no bank details are set, the BankAccountDtls key is absent while RefundDue is
                /// still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
            }

            public class BankAccountDtlsJSon
            {
                public string BankDtlsFlag { get; set; }
                /// <summary>
                /// Only null drops the key. An empty list is still written as an empty JSON array,
                /// so a caller wanting the key gone must leave the list null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AddtnlBankDetailsJSon> AddtnlBankDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }

                /// <summary>
                /// All four values are strings written verbatim. No format checking happens here.
                /// </summary>
                public class AddtnlBankDetailsJSon
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    public string UseForRefund { get; set; }
                }

                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    /// <summary>
                    /// Held as a number, so any leading zeros in a code are not kept. For example,
                    /// input read as 091 serializes as 91.
                    /// </summary>
                    public long CountryCode { get; set; }
                    public string IBAN { get; set; }
                }
            }

            #endregion

            #region Schedule-IT

            public class ScheduleITJSon
            {
                /// <summary>
                /// Null omits TaxPayment; an empty list gives an empty array. TotalTaxPayments
                /// below is written in either case and is not computed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }

                public class TaxPaymentJSon
                {
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// Kept as a string, so the date is emitted exactly as assigned, with no date
                    /// formatting applied.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this before writing PaymentType. Both null and an empty
                    /// string return false, so for example an empty string leaves the key out
                    /// entirely rather than writing an empty value.
                    /// </summary>
                    public bool ShouldSerializePaymentType() { if (String.IsNullOrEmpty(PaymentType)) return false; else return true; }
                }
            }

            #endregion

            #region Schedule-TDS2

            public class ScheduleTDS2JSon
            {
                /// <summary>
                /// A null list is omitted. TotalTDSonOthThanSals is always written and is set
                /// separately from the rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }

                public class TDSOthThanSalaryDtlsJSon
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// This and the other two methods for identifier strings treat null and empty
                    /// alike, so an unset identifier never appears in the output.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson() { if (String.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (String.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                    public string TANOfDeductor { get; set; }
                    public bool ShouldSerializeTANOfDeductor() { if (String.IsNullOrEmpty(TANOfDeductor)) return false; else return true; }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// Only exactly 0 suppresses the key. A negative year would still be written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// The nested credit object is shared with TDS3onOthThanSalDtlsJSon. It is
                    /// dropped when null, and it has its own ShouldSerialize rules for some of its
                    /// fields.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// No ShouldSerialize method, so under default settings an unset HeadOfIncome
                    /// is written as null.
                    /// </summary>
                    public string HeadOfIncome { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }
            }

            #endregion

            #region Schedule-TDS3

            public class ScheduleTDS3JSon
            {
                /// <summary>
                /// The row type is declared outside this class, unlike the schedules above, but is
                /// serialized the same way.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
            }

            /// <summary>
            /// Same layout as the TDS2 row with two extra buyer/tenant identifiers. Each of the
            /// four identifier strings is left out when null or empty.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public bool ShouldSerializePANofOtherPerson() { if (String.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                public string AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson() { if (String.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                public string PANOfBuyerTenant { get; set; }
                public bool ShouldSerializePANOfBuyerTenant() { if (String.IsNullOrEmpty(PANOfBuyerTenant)) return false; else return true; }
                public string AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant() { if (String.IsNullOrEmpty(AadhaarOfBuyerTenant)) return false; else return true; }
                /// <summary>
                /// Declared as int here but long in the TDS2 row. The JSON number looks the same,
                /// and only a 0 value is suppressed.
                /// </summary>
                public int DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                public long BroughtFwdTDSAmt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
            }
            #endregion

            #region Schedule-TCS

            public class ScheduleTCSJson
            {
                /// <summary>
                /// The list is dropped when null. TotalSchTCS is written regardless and is not
                /// derived from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }

                public class TCSDetailsJson
                {
                    /// <summary>
                    /// This property and the two nested detail objects below have no null
                    /// attribute. Under default settings, leaving them unset writes JSON nulls.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Uses greater than 0 rather than not equal to 0. Both 0 and any negative
                    /// value leave DeductedYr out of the output.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr > 0) return true; else return false; }
                    public long BroughtFwdTCSAmt { get; set; }
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public long AmtCarriedFwd { get; set; }

                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Same test as the other PAN methods, expressed with negation: the key
                        /// appears only when the string has at least one character.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson() { if (!String.IsNullOrEmpty(PANofOtherPerson)) return true; else return false; }
                    }

                    /// <summary>
                    /// Both amounts are always written, including 0.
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
                        /// The own-hands amount is a plain number, while the other-hands side is a
                        /// nested object with its own conditional fields.
                        /// </summary>
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }

                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }
                            /// <summary>
                            /// Only positive amounts are written. 0 or negative omits the key, so a
                            /// reader must treat a missing key as no claim.
                            /// </summary>
                            public bool ShouldSerializeTaxClaimedTCS() { if (TaxClaimedTCS > 0) return true; else return false; }
                            public string PANOfOthrPrsn { get; set; }
                            /// <summary>
                            /// The PAN is written only when non-empty.
                            /// </summary>
                            public bool ShouldSerializePANOfOthrPrsn() { if (!String.IsNullOrEmpty(PANOfOthrPrsn)) return true; else return false; }
                        }
                    }
                }
            }

            #endregion

            #region Verification

            public class VerificationJSon
            {
                /// <summary>
                /// The Declaration key is omitted when null, producing an empty Verification
                /// object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJSon Declaration { get; set; }
            }

            public class DeclarationJSon
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }
                public string Place { get; set; }
                /// <summary>
                /// Stored and written as a plain string, so whatever text is assigned goes out
                /// unchanged.
                /// </summary>
                public string Date { get; set; }
            }

            #endregion

            #region Schedule-EI
            /// <summary>
            /// This shape and the two below are very similar but differ in members. This one alone
            /// has Cess, and only the third has the customs fields. Serializing the wrong one drops
            /// or adds keys, so the caller must pick the class the target schedule expects.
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
                /// Not summed from the fields above. Each of the three shapes stores its own total.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }
            }
            #endregion

            #region For Schedule HP
            /// <summary>
            /// Same as ExciseCustomsVATWithCess minus Cess. All nine fields are always written.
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
            #endregion

            #region For Income from Property
            /// <summary>
            /// Adds three customs-related amounts in front of the common fields. Every field is a
            /// long and is emitted even when 0.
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
            #endregion

            #region Schedule NRI CgDTAA
            public class NRICgDTAAJson
            {
                /// <summary>
                /// A null list is omitted and an empty list is written as an empty array. There is
                /// no total field in this schedule.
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
                    /// The three rates are single-precision floats. Unlike the whole-number amounts
                    /// elsewhere, they can carry fractions, for example 10.5.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }
            #endregion

            #region For Schedule UnutilizedCG
            /// <summary>
            /// Holds only the row list, which is omitted when null.
            /// </summary>
            public class UnutilizedCgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                public class UnutilizedCgPrvYrDtlsJson
                {
                    /// <summary>
                    /// The years are strings, so they are written as assigned with no numeric or
                    /// date handling.
                    /// </summary>
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }
            }
            #endregion

            #region  DateRange

            /// <summary>
            /// Five long buckets with no total field. Any sum across them must be done by the
            /// caller, and each bucket is written even when 0.
            /// </summary>
            public class  DateRangeTypeOSJson
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            #endregion

            #region For 54D54G54GA
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// Stored independently of the row amounts. For example, two rows of 100 and 200
                /// still leave it at whatever was assigned.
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
            #endregion

            #region For 54F and 54B
            public class TrnsfImmblPrprtyJson
            {
                /// <summary>
                /// Omitted when null, like the other lists in this file.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    public bool ShouldSerializePANofBuyer() { if (!String.IsNullOrEmpty(PANofBuyer)) return true; else return false; }
                    /// <summary>
                    /// The JSON key is the property name exactly as spelled here, since no
                    /// JsonProperty name overrides it. Renaming the property would change the
                    /// emitted key.
                    /// </summary>
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer() { if (!String.IsNullOrEmpty(AaadhaarOfBuyer)) return true; else return false; }
                    /// <summary>
                    /// A double rather than a long, so fractional shares survive serialization.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// Numeric, so leading zeros are not kept, in the same way as CountryCode in
                    /// the foreign bank details.
                    /// </summary>
                    public long PinCode { get; set; }
                }
            }
            #endregion

            #region For TaxDeductCreditDtls
            /// <summary>
            /// Used by both the TDS2 and TDS3 row classes. Only some fields are conditional: the
            /// own-hands and claimed amounts are always written.
            /// </summary>
            public class TaxDeductCreditDtlsJSon
            {
                public long TaxDeductedOwnHands { get; set; }
                public long TaxDeductedIncome { get; set; }
                /// <summary>
                /// Here and for TaxDeductedTDS the test is not equal to 0, so negative values are
                /// still written while 0 omits the key.
                /// </summary>
                public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                public long TaxDeductedTDS { get; set; }
                public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The PAN is left out when null or empty, matching the identifier handling in the
                /// row classes that use this type.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
            }
            #endregion

        }
    }
}
