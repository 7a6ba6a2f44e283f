/*
 * Defines Json.NET data classes for one return's JSON: shareholder rows for an unlisted company,
 * two total-income layouts (PartB_TI and PartB_TI2), tax liability with payments and refund
 * (PartB_TTI), tax-payment, TDS and TCS schedules, and a verification block. The classes only
 * store values; nothing computes a total. A caller fills the object tree and hands it to Json.NET,
 * which writes each public property under its own name. A section appears in the output only if
 * the parent holds its object or list. Two things shape the output: NullValueHandling.Ignore drops
 * null lists, and ShouldSerialize methods, which Json.NET finds by name, drop empty strings and
 * zero numbers.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_22MainJson
    {
        public partial class ScheduleSHJson
        {
            public partial class ShrhldngUnlistedCompanyJson
            {
                /// <summary>
                /// When this list is null Json.NET leaves the key out. An empty list is still
                /// written as [], because the attribute only acts on null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }

                /// <summary>
                /// Holds one shareholder row as held at year end. Only Aadhaar has a
                /// ShouldSerialize guard. Under default serializer settings every other member is
                /// always written: unset strings as null and unset longs as 0.
                /// </summary>
                public class DtlsSHEndPreviousYearUCJson
                {
                    /// <summary>
                    /// With the default contract resolver each property name is the JSON key
                    /// exactly as spelled, so renaming a property changes the key that is emitted.
                    /// </summary>
                    public string ShareholderName { get; set; }
                    public string ResidentialStatus { get; set; }
                    public string ShareType { get; set; }
                    public string PAN { get; set; }

                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Json.NET calls ShouldSerialize plus the property name before it writes that
                    /// property. Returning false for null or "" removes the Aadhaar key entirely,
                    /// so no null or empty string is written. If Aadhaar is renamed and this method
                    /// is not, the method no longer matches and the key is always written.
                    /// </summary>
                    public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                    public string AcquisitionDate { get; set; }
                    /// <summary>
                    /// These amounts have no guard, so an unset value goes out as 0 and is never
                    /// omitted.
                    /// </summary>
                    public long NumberOfSharesHeld { get; set; }
                    public long FaceValuePerShare { get; set; }
                    public long IssuePricePerShare { get; set; }
                    public long AmountReceived { get; set; }

                }

                /// <summary>
                /// Holds one row of share application money at year end. ShareTypeOthers and
                /// Aadhaar are its two optional keys, and each is dropped when null or empty.
                /// </summary>
                public class DtlsEquityShareEndPrvYrJson
                {
                    public string ApplicantName { get; set; }
                    public string ResidentialStatus { get; set; }
                    public string ShareType { get; set; }
                    public string ShareTypeOthers { get; set; }

                    /// <summary>
                    /// Example: with ShareType set and ShareTypeOthers left null, the JSON has
                    /// ShareType but no ShareTypeOthers key. Setting ShareTypeOthers to "" gives
                    /// the same result.
                    /// </summary>
                    public bool ShouldSerializeShareTypeOthers() { if (string.IsNullOrEmpty(ShareTypeOthers)) return false; else return true; }

                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }

                    public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                    public string ApplicationDate { get; set; }
                    /// <summary>
                    /// The four amounts below are plain longs with no guard, so each is written, as
                    /// 0 if never set.
                    /// </summary>
                    public long NumberOfSharesApplied { get; set; }
                    public long ApplicationMoneyReceived { get; set; }
                    public long FaceValuePerShare { get; set; }
                    public long ProposedIssuePrice { get; set; }



                }

                /// <summary>
                /// Element type of SHDtlsAnyTimePrevYearUC above: a shareholder held at any time in
                /// the year, with extra fields describing how the holding ended.
                /// </summary>
                public class SHDtlsAnyTimePrevYearUCJson
                {
                    public string ShareholderName { get; set; }
                    public string ResidentialStatus { get; set; }
                    public string ShareType { get; set; }
                    public string PAN { get; set; }

                    public string Aadhaar { get; set; }

                    /// <summary>
                    /// Same null-or-empty rule as the other Aadhaar guards: the key is written only
                    /// when the string has at least one character.
                    /// </summary>
                    public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }

                    public long NumberOfSharesHeld { get; set; }
                    public long FaceValuePerShare { get; set; }
                    public long IssuePricePerShare { get; set; }
                    public long AmountReceived { get; set; }
                    public string AcquisitionDate { get; set; }

                    /// <summary>
                    /// CeaseShareholderDate, CessationMode and NewShareholderPAN have no guard and
                    /// are written even when null under default settings. Only
                    /// NewShareholderAadhaar below is optional.
                    /// </summary>
                    public string CeaseShareholderDate { get; set; }
                    public string CessationMode { get; set; }
                    public string NewShareholderPAN { get; set; }

                    public string NewShareholderAadhaar { get; set; }
                    public bool ShouldSerializeNewShareholderAadhaar() { if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false; else return true; }
                }
            }
        }
        /// <summary>
        /// Holds the total-income computation. Every number is a long with no ShouldSerialize
        /// guard, so each is emitted, as 0 when unset. A nested object left unassigned is written
        /// as null under default settings. Totals such as TotalTI, GrossIncome and TotalIncome are
        /// stored as given and not derived from their parts. Keeping parts and totals consistent is
        /// left to the code that fills them.
        /// </summary>
        public class PartB_TIJson
        {
            public long VcCorpusSec11 { get; set; }
            public VoluntaryContributionsJson VoluntaryContributions { get; set; }
            public long CorpusNotExemption { get; set; }
            public long CorpusExemption { get; set; }
            public long AggregateIncomeUs1112 { get; set; }
            public TIDeductionsJson TIDeductions { get; set; }
            public TIAdditionsJson TIAdditions { get; set; }
            public long IncChargeableUs11_4 { get; set; }
            public long TotalTI { get; set; }
            public long IncomeFromHP { get; set; }
            public ProfBusGainJson ProfBusGain { get; set; }
            public CapGainJson CapGain { get; set; }
            public IncFromOSJson IncFromOS { get; set; }
            public long TotIncNotPart7And11Abv { get; set; }
            public long GrossIncome { get; set; }
            public long CurrentYearLoss { get; set; }
            /// <summary>
            /// CurrentYearLoss is a separate stored value beside GrossIncome and TotalIncome; no
            /// subtraction happens in this class.
            /// </summary>
            public long TotalIncome { get; set; }
            public long IncChargeableTaxSplRates { get; set; }
            public long AggregateIncome { get; set; }
            public long DonationsUs115BBC { get; set; }
            public long IncChrgbleMaxMarginalRates { get; set; }
            /// <summary>
            /// Nested types are reached only through the matching property of the enclosing class,
            /// and code elsewhere names them in qualified form, for example
            /// PartB_TIJson.VoluntaryContributionsJson.
            /// </summary>
            public class VoluntaryContributionsJson
            {
                public long TotIncFromVC { get; set; }
                public long CorpusDonationUS80G { get; set; }
                public long CorpusOtherThan80G { get; set; }
            }
            /// <summary>
            /// A deductions block that mixes always-written amounts with four guarded members.
            /// DateOfFurnishing and AmtForCharitableUs111Date are dropped when null or empty.
            /// AmtForCharitableUs111Number and AmtAppliedSpecifiedMode are dropped when zero.
            /// </summary>
            public class TIDeductionsJson
            {
                public long AmtAppliedtForCharitablePurpose { get; set; }
                public long AmtAppliedForRelegiousPurposeUs111A { get; set; }
                public long AmtAppForCharitablePurposeRepayment { get; set; }
                public long AmtDeemedForCharitable { get; set; }
                /// <summary>
                /// This flag is a string, not a bool, so the exact text assigned is what appears in
                /// the JSON.
                /// </summary>
                public string ExercisedBfDueDateFlag { get; set; }
                public string DateOfFurnishing { get; set; }

                public bool ShouldSerializeDateOfFurnishing() { if (string.IsNullOrEmpty(DateOfFurnishing)) return false; else return true; }
                public long AmtAccumulatedForCharitable { get; set; }
                public long AmtFulfilledUs11_2 { get; set; }
                public long AmtForCharitableUs111 { get; set; }
                public long AmtForCharitableUs111Number { get; set; }

                /// <summary>
                /// This guard cannot tell zero from unset; both omit the key. Example: 3 emits
                /// "AmtForCharitableUs111Number": 3, while 0 removes the key, so a literal zero is
                /// never sent for this field.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Number() { if (AmtForCharitableUs111Number != 0) return true; else return false; }
                public string AmtForCharitableUs111Date { get; set; }
                public bool ShouldSerializeAmtForCharitableUs111Date() { if (string.IsNullOrEmpty(AmtForCharitableUs111Date)) return false; else return true; }

                /// <summary>
                /// TotalDeductions is stored as given and is not summed from the amounts above.
                /// </summary>
                public long TotalDeductions { get; set; }
                public long AmtAppliedSpecifiedMode { get; set; }

                /// <summary>
                /// Same zero-means-absent rule: an AmtAppliedSpecifiedMode of 0 is left out of the
                /// output.
                /// </summary>
                public bool ShouldSerializeAmtAppliedSpecifiedMode() { if (AmtAppliedSpecifiedMode != 0) return true; else return false; }
            }
            /// <summary>
            /// Holds the additions block. TotalAdditions is a stored value, not a sum of the fields
            /// before it.
            /// </summary>
            public class TIAdditionsJson
            {
                public long IncChargeableUs11_1B { get; set; }
                public long IncChargeableUs11_3 { get; set; }
                /// <summary>
                /// This property has no NullValueHandling attribute, so if ExemptionUs11_13Dtl
                /// stays null it is written as null under default settings.
                /// </summary>
                public ExemptionUs11_13DtlJson ExemptionUs11_13Dtl { get; set; }
                public long IncChargeableUs12_2 { get; set; }
                public long AmtDsllwblUs111RWS40AIA { get; set; }
                public long AmtDsllwblUs111RWS40A3 { get; set; }
                public long IncExp3BUS80G { get; set; }
                public long IncExp1BUS80G { get; set; }
                public long TotalAdditions { get; set; }
                public class ExemptionUs11_13DtlJson
                {
                    public long AnonymousDonationVC { get; set; }
                    public long OtherThanAD { get; set; }
                }
            }
            /// <summary>
            /// A one-field wrapper like this makes the output a nested object,
            /// {"ProfGainNoSpecBus": n}, instead of a bare number under ProfBusGain.
            /// </summary>
            public class ProfBusGainJson
            {
                public long ProfGainNoSpecBus { get; set; }
            }
            /// <summary>
            /// Here ShortTermJson and LongTermJson nest inside CapGainJson, so their C# names are
            /// PartB_TIJson.CapGainJson.ShortTermJson and PartB_TIJson.CapGainJson.LongTermJson.
            /// </summary>
            public class CapGainJson
            {
                public ShortTermJson ShortTerm { get; set; }
                public LongTermJson LongTerm { get; set; }
                public long TotalCapGains { get; set; }
                public class ShortTermJson
                {
                    /// <summary>
                    /// Each rate bucket is its own long, and TotalShortTerm is not derived from
                    /// them in this class.
                    /// </summary>
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
                public class LongTermJson
                {
                    /// <summary>
                    /// As with the short-term buckets, TotalLongTerm is stored independently of
                    /// these amounts.
                    /// </summary>
                    public long LongTerm10Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }
            }
            public class IncFromOSJson
            {
                public long TotIncFromOS { get; set; }
            }
        }
        /// <summary>
        /// A second total-income layout, built around section 10 exemption amounts. It declares its
        /// own ProfBusGainJson, CapGainJson, ShortTermJson, LongTermJson and IncFromOSJson. These
        /// have the same fields as PartB_TIJson's types but are distinct types, so an instance of
        /// one cannot be assigned to the other's property without copying its fields.
        /// </summary>
        public class PartB_TI2Json
        {
            /// <summary>
            /// Each exemption is a plain long that is written even at 0. TotExemptionUs10_21to29
            /// and TotExemptionUs10_23Cto10_47 are stored totals, not sums computed here.
            /// </summary>
            public long TotExemptionUs10_21to29 { get; set; }
            public long ExemptionUs1021 { get; set; }
            public long ExemptionUs10_22B { get; set; }
            public long ExemptionUs10_23A { get; set; }
            public long ExemptionUs10_23AAA { get; set; }
            public long ExemptionUs10_23B { get; set; }
            public long ExemptionUs10_23EC { get; set; }
            public long ExemptionUs10_23ED { get; set; }
            public long ExemptionUs10_23EE { get; set; }
            public long ExemptionUs10_29A { get; set; }
            public long TotExemptionUs10_23Cto10_47 { get; set; }
            public long ExemptionUs10_23Ciiiab { get; set; }
            public long ExemptionUs10_23Ciiiac { get; set; }
            public long ExemptionUs10_23Ciiiad { get; set; }
            public long ExemptionUs10_23Ciiiae { get; set; }
            public long ExemptionUs10_23D { get; set; }
            public long ExemptionUs10_23DA { get; set; }
            public long ExemptionUs10_23FB { get; set; }
            public long ExemptionUs10_24 { get; set; }
            public long ExemptionUs10_46 { get; set; }
            public long ExemptionUs10_47 { get; set; }
            public long IncomeChargeable11_3 { get; set; }
            public long ExemptionUs13_A { get; set; }
            public long ExemptionUs13_B { get; set; }
            /// <summary>
            /// Here VoluntaryContributions is a single long, while PartB_TIJson uses an object of
            /// the same name. The same key therefore carries a number in this layout and an object
            /// in the other.
            /// </summary>
            public long VoluntaryContributions { get; set; }
            public long IncomeFromHP { get; set; }
            public ProfBusGainJson ProfBusGain { get; set; }
            public CapGainJson CapGain { get; set; }
            public IncFromOSJson IncFromOS { get; set; }
            public long TotIncNotPart7And11Abv { get; set; }
            public long GrossIncome { get; set; }
            public long CurrentYearLoss { get; set; }
            /// <summary>
            /// GrossTotalIncome sits beside GrossIncome and CurrentYearLoss as one more
            /// independently stored figure.
            /// </summary>
            public long GrossTotalIncome { get; set; }
            public long IncChargeableTaxSplRates { get; set; }
            public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
            public long AggregateIncome { get; set; }
            public long DonationsUs115BBC { get; set; }
            public long IncChrgbleMaxMarginalRates { get; set; }
            public class ProfBusGainJson
            {
                public long ProfGainNoSpecBus { get; set; }
            }
            public class CapGainJson
            {
                public ShortTermJson ShortTerm { get; set; }
                public LongTermJson LongTerm { get; set; }
                public long TotalCapGains { get; set; }
            }
            /// <summary>
            /// ShortTermJson and LongTermJson sit directly in PartB_TI2Json, not inside
            /// CapGainJson. This changes only the C# type name; the JSON still nests them under
            /// CapGain by the ShortTerm and LongTerm property names.
            /// </summary>
            public class ShortTermJson
            {
                public long ShortTerm15Per { get; set; }
                public long ShortTerm30Per { get; set; }
                public long ShortTermAppRate { get; set; }
                public long ShortTermSplRateDTAA { get; set; }
                public long TotalShortTerm { get; set; }
            }
            public class LongTermJson
            {
                public long LongTerm10Per { get; set; }
                public long LongTerm20Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }
                public long TotalLongTerm { get; set; }
            }
            public class IncFromOSJson
            {
                public long TotIncFromOS { get; set; }
            }
        }
        /// <summary>
        /// Holds the tax liability, taxes paid and refund sections. No member in this section has a
        /// ShouldSerialize guard, so every scalar is emitted as given, with 0 for unset longs.
        /// </summary>
        public class PartB_TTIJson
        {
            public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
            public TaxPaidJson TaxPaid { get; set; }
            public RefundJson Refund { get; set; }
            public string AssetOutsideIndiaFlg { get; set; }
            /// <summary>
            /// Every figure, including GrossTaxLiability, NetTaxLiability and
            /// AggregateTaxInterestLiability, is a stored long. Nothing here links them, so the
            /// code that fills them has to set parts and totals together.
            /// </summary>
            public class ComputationOfTaxLiabilityJson
            {
                public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                public long Surcharge25ofSI { get; set; }
                public long SurchargeOnTaxPayable { get; set; }
                public long TotalSurcharge { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public TaxReliefJson TaxRelief { get; set; }
                public long NetTaxLiability { get; set; }
                public IntrstPayJson IntrstPay { get; set; }
                public long AggregateTaxInterestLiability { get; set; }
                public class TaxPayableOnTIJson
                {
                    public long TaxAtNormalRates { get; set; }
                    public long TaxAtSpecialRates { get; set; }
                    public long DonationUs115BC { get; set; }
                    public long TaxAtMarginalRate { get; set; }
                    public long RebateOnAgricultureInc { get; set; }
                    public long TaxPayableOnTotInc { get; set; }
                }
                public class TaxReliefJson
                {
                    public long Section90 { get; set; }
                    public long Section91 { get; set; }
                    public long TotTaxRelief { get; set; }
                }
                /// <summary>
                /// TotalIntrstPay is assigned directly and is not summed from the four amounts
                /// above it.
                /// </summary>
                public class IntrstPayJson
                {
                    public long IntrstPayUs234A { get; set; }
                    public long IntrstPayUs234B { get; set; }
                    public long IntrstPayUs234C { get; set; }
                    public long LateFilingFee234F { get; set; }
                    public long TotalIntrstPay { get; set; }
                }
            }
            /// <summary>
            /// BalTaxPayable and TotalTaxesPaid are stored values; the class does not compare
            /// payments with liability.
            /// </summary>
            public class TaxPaidJson
            {
                public TaxesPaidJson TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }
                public class TaxesPaidJson
                {
                    public long AdvanceTax { get; set; }
                    public long TDS { get; set; }
                    public long TCS { get; set; }
                    public long SelfAssessmentTax { get; set; }
                    public long TotalTaxesPaid { get; set; }
                }
            }
            public class RefundJson
            {
                public long RefundDue { get; set; }
                public long NetTaxPyblOn115TDInc { get; set; }
                public BankAccountDtlsJson BankAccountDtls { get; set; }
                /// <summary>
                /// Each account list is omitted when null, so a refund block can carry domestic
                /// accounts, foreign accounts, both or neither. An empty list still appears as [].
                /// </summary>
                public class BankAccountDtlsJson
                {
                    public string BankDtlsFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                    public class AddtnlBankDetailsJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        /// <summary>
                        /// UseForDigitalRcptPymnt and UseForRefund are strings, so whatever flag
                        /// text is assigned is written verbatim.
                        /// </summary>
                        public string UseForDigitalRcptPymnt { get; set; }
                        public string UseForRefund { get; set; }
                    }
                    public class ForeignBankDetailsJson
                    {
                        public string SWIFTCode { get; set; }
                        public string BankName { get; set; }
                        /// <summary>
                        /// CountryCode is a long and goes out as a JSON number, while SWIFTCode and
                        /// IBAN stay strings.
                        /// </summary>
                        public long CountryCode { get; set; }
                        public string IBAN { get; set; }
                    }
                }
            }
        }
        /// <summary>
        /// Holds the tax-payment schedule: one TaxPaymentJson per payment in TaxPayment, plus
        /// TotalTaxPayments. The total is stored, not summed from the list's Amt values.
        /// </summary>
        public class ScheduleITJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TaxPaymentJson> TaxPayment { get; set; }
            public long TotalTaxPayments { get; set; }
            public class TaxPaymentJson
            {
                public string BSRCode { get; set; }
                /// <summary>
                /// DateDep is plain text that is passed through unchanged, so its format is
                /// whatever the caller sets.
                /// </summary>
                public string DateDep { get; set; }
                public long SrlNoOfChaln { get; set; }
                public long Amt { get; set; }
            }
        }
        /// <summary>
        /// Holds the TDS schedule for non-salary income. TDSOthThanSalaryDtls is dropped when null,
        /// and TotalTDSonOthThanSals is written as given.
        /// </summary>
        public class ScheduleTDS2Json
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
            public long TotalTDSonOthThanSals { get; set; }
            /// <summary>
            /// Most optional fields in this row are guarded: strings drop out when null or empty,
            /// numbers when zero. TDSCreditName, TANOfDeductor, TaxDeductCreditDtls and
            /// AmtCarriedFwd have no guard and are always written.
            /// </summary>
            public class TDSOthThanSalaryDtlsJson
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }

                public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                /// <summary>
                /// AadhaarOfOtherPerson is numeric here, so absence is signalled by 0, not by null.
                /// </summary>
                public long AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson() { if (AadhaarOfOtherPerson != 0) return true; else return false; }

                public string TANOfDeductor { get; set; }
                /// <summary>
                /// DeductedYr is an int. At 0 the key is omitted, so a year appears only once it is
                /// set to a non-zero value.
                /// </summary>
                public int DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                public long BroughtFwdTDSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                /// <summary>
                /// This property has no guard: if left null it is written as null under default
                /// settings.
                /// </summary>
                public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                public string HeadOfIncome { get; set; }
                public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                public long AmtCarriedFwd { get; set; }
                /// <summary>
                /// In this block only TaxClaimedOwnHands is unguarded, so it is written as 0 when
                /// unset while its sibling amounts disappear at 0. Example: with only
                /// TaxDeductedOwnHands set to 1200, the output is
                /// {"TaxDeductedOwnHands":1200,"TaxClaimedOwnHands":0}.
                /// </summary>
                public class TaxDeductCreditDtlsJson
                {
                    public long TaxDeductedOwnHands { get; set; }

                    public bool ShouldSerializeTaxDeductedOwnHands() { if (TaxDeductedOwnHands != 0) return true; else return false; }

                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome() { if (TaxClaimedIncome != 0) return true; else return false; }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS() { if (TaxClaimedTDS != 0) return true; else return false; }
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }

                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
                }
            }
        }
        /// <summary>
        /// Holds the TDS3 schedule, with the same row pattern as ScheduleTDS2Json plus buyer or
        /// tenant fields. TDS3onOthThanSalDtls has no NullValueHandling attribute, so under default
        /// settings a null list is written as null instead of being omitted.
        /// </summary>
        public class ScheduleTDS3Json
        {
            public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
            public long TotalTDS3OnOthThanSal { get; set; }
            public class TDS3onOthThanSalDtlsJson
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                public long AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson() { if (AadhaarOfOtherPerson != 0) return true; else return false; }

                /// <summary>
                /// PANOfBuyerTenant has no guard and is always written, while AadhaarOfBuyerTenant
                /// is dropped at 0.
                /// </summary>
                public string PANOfBuyerTenant { get; set; }
                public long AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant() { if (AadhaarOfBuyerTenant != 0) return true; else return false; }
                /// <summary>
                /// DeductedYr is a long here and an int in ScheduleTDS2Json. Both serialize as the
                /// same JSON number, and both are omitted at 0.
                /// </summary>
                public long DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                public long BroughtFwdTDSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                public string HeadOfIncome { get; set; }
                public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                public long AmtCarriedFwd { get; set; }
                /// <summary>
                /// Uses the same guards as TaxDeductCreditDtlsJson, plus SpouseOthPrsnAadhaar. Here
                /// TaxClaimedSpouseOthPrsnPAN is a long checked against zero, not a string checked
                /// for empty.
                /// </summary>
                public class Taxdeductcreditdtls1
                {
                    public long TaxDeductedOwnHands { get; set; }
                    public bool ShouldSerializeTaxDeductedOwnHands() { if (TaxDeductedOwnHands != 0) return true; else return false; }
                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome() { if (TaxClaimedIncome != 0) return true; else return false; }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS() { if (TaxClaimedTDS != 0) return true; else return false; }
                    public long TaxClaimedSpouseOthPrsnPAN { get; set; }
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (TaxClaimedSpouseOthPrsnPAN != 0) return true; else return false; }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar() { if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false; else return true; }
                }
            }
        }
        /// <summary>
        /// Holds the TCS schedule. Each TCSDetailsJson row pairs a collector block with amounts.
        /// BroughtFwdTCSAmt and TotalTCS vanish at 0, while AmtTCSClaimedThisYear and AmtCarriedFwd
        /// are always written.
        /// </summary>
        public class ScheduleTCSJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TCSDetailsJson> TCSDetails { get; set; }
            public long TotalSchTCS { get; set; }
            public class TCSDetailsJson
            {
                public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                public long BroughtFwdTCSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTCSAmt() { if (BroughtFwdTCSAmt != 0) return true; else return false; }
                public long TotalTCS { get; set; }
                public bool ShouldSerializeTotalTCS() { if (TotalTCS != 0) return true; else return false; }
                public long AmtTCSClaimedThisYear { get; set; }
                public long AmtCarriedFwd { get; set; }
                /// <summary>
                /// TAN and the collector name are always written; TDSFinYr is omitted when 0.
                /// </summary>
                public class EmployerordeductororcollectdetlJson
                {
                    public string TAN { get; set; }
                    public string EmployerOrDeductorOrCollecterName { get; set; }
                    public long TDSFinYr { get; set; }
                    public bool ShouldSerializeTDSFinYr() { if (TDSFinYr != 0) return true; else return false; }
                }
            }
        }
        /// <summary>
        /// Holds the verification block: a Declaration object plus Date and Place strings. None of
        /// these members has a guard, so unset strings are written as null under default settings.
        /// </summary>
        public class VerificationJson
        {
            public DeclarationJson Declaration { get; set; }
            public string Date { get; set; }
            public string Place { get; set; }
            /// <summary>
            /// All four declaration strings are unguarded as well, so an empty name or PAN is sent
            /// as "" and an unset one as null.
            /// </summary>
            public class DeclarationJson
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }
            }
        }
    }
}
