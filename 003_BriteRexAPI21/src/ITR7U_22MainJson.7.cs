/*
 * Holds plain data classes, nested in the partial class ITR7U_22MainJson, that Newtonsoft.Json
 * writes to and reads from JSON. With the default contract resolver, each JSON key is the property
 * name exactly as written, because no attribute here sets a PropertyName. The classes form a tree:
 * section types such as PartB_TTIJson hold child objects and lists, and those end in leaf records
 * of long amounts and string codes or dates. Two things shape the output: list properties marked
 * NullValueHandling.Ignore vanish when null, and ShouldSerializeX methods, which Newtonsoft finds
 * by naming convention, drop empty strings or zero numbers. Nothing here computes totals; every
 * total is a stored value that the caller must set consistently with its parts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7U_22MainJson
    {
        public partial class DetailsOfAccntsHvngSigningAuthJson
        {
            /// <summary>
            /// Part of a partial class, so other members can be declared in other files; these four
            /// are written on every serialization, and the long amounts appear as 0 when never set.
            /// </summary>
            public long IncAccuredInAcc { get; set; }
            public long IncOfferedAmt { get; set; }
            public string IncOfferedSch { get; set; }
            public string IncOfferedSchNo { get; set; }
        };
        /// <summary>
        /// Flat record of one trust entry, with location, party names and addresses, and income
        /// figures; no ShouldSerialize methods exist, so every property is always written, and
        /// unset strings come out as null unless serializer-wide settings drop nulls.
        /// </summary>
        public class DetailsOfTrustOutIndiaTrusteeJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NameOfTrust { get; set; }
            public string AddressOfTrust { get; set; }
            public string NameOfOtherTrustees { get; set; }
            public string AddressOfOtherTrustees { get; set; }
            public string NameOfSettlor { get; set; }
            public string AddressOfSettlor { get; set; }
            public string NameOfBeneficiaries { get; set; }
            public string AddressOfBeneficiaries { get; set; }
            /// <summary>
            /// The date is kept as a string, so the format is whatever the caller puts in; nothing
            /// here parses or checks it.
            /// </summary>
            public string DateHeld { get; set; }
            public string IncDrvTaxFlag { get; set; }
            public long IncDrvFromTrust { get; set; }
            public long IncOfferedAmt { get; set; }
            public string IncOfferedSch { get; set; }
            public string IncOfferedSchNo { get; set; }
        };
        /// <summary>
        /// Flat record of one income entry from a person; like the trust record, it has no
        /// conditional output, so all eleven properties always appear.
        /// </summary>
        public class DetailsOfOthSourcesIncOutsideIndiaJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NameOfPerson { get; set; }
            public string AddressOfPerson { get; set; }
            public long IncDerived { get; set; }
            public string NatureOfInc { get; set; }
            public string IncDrvTaxFlag { get; set; }
            public long IncOfferedAmt { get; set; }
            public string IncOfferedSch { get; set; }
            public string IncOfferedSchNo { get; set; }
        };
        /// <summary>
        /// Wraps a single ShrhldngUnlistedCompany object; if that object is null, the key is still
        /// written as null, because this property carries no NullValueHandling attribute.
        /// </summary>
        public class ScheduleSHJson
        {
            public ShrhldngUnlistedCompanyJson ShrhldngUnlistedCompany { get; set; }
            /// <summary>
            /// Groups three optional lists of shareholder, applicant and ceased-holder rows; each
            /// list is left out of the JSON entirely when it is null, but an empty list is still
            /// written as [].
            /// </summary>
            public class ShrhldngUnlistedCompanyJson
            {
                /// <summary>
                /// NullValueHandling.Ignore on this property overrides the serializer default for
                /// this key only: null means no key, while a list with zero items still produces an
                /// empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }
                /// <summary>
                /// One holder row; numeric fields are long and have no ShouldSerialize method, so a
                /// zero count or price is written as 0 rather than left out.
                /// </summary>
                public class DtlsSHEndPreviousYearUCJson
                {
                    public string ShareholderName { get; set; }
                    public string ResidentialStatus { get; set; }
                    public string ShareType { get; set; }
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this before writing Aadhaar; for null or "" it returns
                    /// false and the key is left out, and for any other text, even whitespace, the
                    /// key is written.
                    /// </summary>
                    public bool ShouldSerializeAadhaar() { return string.IsNullOrEmpty(Aadhaar) ? false : true; }
                    public string AcquisitionDate { get; set; }
                    public long NumberOfSharesHeld { get; set; }
                    public long FaceValuePerShare { get; set; }
                    public long IssuePricePerShare { get; set; }
                    public long AmountReceived { get; set; }
                };
                /// <summary>
                /// One applicant row; here two optional strings, ShareTypeOthers and Aadhaar, are
                /// dropped when empty, while ApplicantName, PAN and the rest are always written.
                /// </summary>
                public class DtlsEquityShareEndPrvYrJson
                {
                    public string ApplicantName { get; set; }
                    public string ResidentialStatus { get; set; }
                    public string ShareType { get; set; }
                    public string ShareTypeOthers { get; set; }
                    /// <summary>
                    /// Drops ShareTypeOthers when it is null or empty, so the key appears only when
                    /// the caller fills it in.
                    /// </summary>
                    public bool ShouldSerializeShareTypeOthers() { return string.IsNullOrEmpty(ShareTypeOthers) ? false : true; }
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    public bool ShouldSerializeAadhaar() { return string.IsNullOrEmpty(Aadhaar) ? false : true; }
                    public string ApplicationDate { get; set; }
                    public long NumberOfSharesApplied { get; set; }
                    public long ApplicationMoneyReceived { get; set; }
                    public long FaceValuePerShare { get; set; }
                    public long ProposedIssuePrice { get; set; }
                };
                /// <summary>
                /// Row for a holder who held shares during the period and then ceased; besides the
                /// holding fields, it records the cessation date, mode and the new holder's
                /// identifiers.
                /// </summary>
                public class SHDtlsAnyTimePrevYearUCJson
                {
                    public string ShareholderName { get; set; }
                    public string ResidentialStatus { get; set; }
                    public string ShareType { get; set; }
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    public bool ShouldSerializeAadhaar() { return string.IsNullOrEmpty(Aadhaar) ? false : true; }
                    public long NumberOfSharesHeld { get; set; }
                    public long FaceValuePerShare { get; set; }
                    public long IssuePricePerShare { get; set; }
                    public long AmountReceived { get; set; }
                    public string AcquisitionDate { get; set; }
                    /// <summary>
                    /// CeaseShareholderDate, CessationMode and NewShareholderPAN have no
                    /// conditional output, so they are written, possibly as null, even when
                    /// NewShareholderAadhaar below is omitted.
                    /// </summary>
                    public string CeaseShareholderDate { get; set; }
                    public string CessationMode { get; set; }
                    public string NewShareholderPAN { get; set; }
                    public string NewShareholderAadhaar { get; set; }
                    /// <summary>
                    /// Only the new holder's Aadhaar is conditional: with NewShareholderAadhaar =
                    /// "" the key is absent, while NewShareholderPAN above is still written.
                    /// </summary>
                    public bool ShouldSerializeNewShareholderAadhaar() { return string.IsNullOrEmpty(NewShareholderAadhaar) ? false : true; }
                };
            };
        };
        /// <summary>
        /// Income computation block; scalar totals sit beside child objects for additions,
        /// deductions and income heads, and child objects left null are written as null keys.
        /// </summary>
        public class PartB_TIJson
        {
            public long VcCorpusSec11 { get; set; }
            /// <summary>
            /// Nested object; its three long fields are always written once it is set.
            /// </summary>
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
            public long TotalIncome { get; set; }
            public long IncChargeableTaxSplRates { get; set; }
            public long AggregateIncome { get; set; }
            public long DonationsUs115BBC { get; set; }
            public long IncChrgbleMaxMarginalRates { get; set; }
            /// <summary>
            /// Declared inside PartB_TIJson, so it is a distinct type from any same-named class
            /// elsewhere in ITR7U_22MainJson.
            /// </summary>
            public class VoluntaryContributionsJson
            {
                public long TotIncFromVC { get; set; }
                public long CorpusDonationUS80G { get; set; }
                public long CorpusOtherThan80G { get; set; }
            }
            /// <summary>
            /// Deduction details; most amounts are always written, but the date and number fields
            /// below are emitted only when filled in.
            /// </summary>
            public class TIDeductionsJson
            {
                public long AmtAppliedtForCharitablePurpose { get; set; }
                public long AmtAppliedForRelegiousPurposeUs111A { get; set; }
                public long AmtAppForCharitablePurposeRepayment { get; set; }
                public long AmtDeemedForCharitable { get; set; }
                public string ExercisedBfDueDateFlag { get; set; }
                public string DateOfFurnishing { get; set; }
                /// <summary>
                /// DateOfFurnishing is left out when null or empty, so leaving it unset removes the
                /// key rather than writing an empty date.
                /// </summary>
                public bool ShouldSerializeDateOfFurnishing() { return string.IsNullOrEmpty(DateOfFurnishing) ? false : true; }
                public long AmtAccumulatedForCharitable { get; set; }
                public long AmtFulfilledUs11_2 { get; set; }
                public long AmtForCharitableUs111 { get; set; }
                public long AmtForCharitableUs111Number { get; set; }
                /// <summary>
                /// A number of 0 counts as "not given": AmtForCharitableUs111Number = 0 removes the
                /// key, and any nonzero value, including negatives, is written.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Number() { return (AmtForCharitableUs111Number == 0) ? false : true; }
                public string AmtForCharitableUs111Date { get; set; }
                /// <summary>
                /// Pairs with the number above; the date is dropped when empty, but the two checks
                /// are independent, so one can be written without the other.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Date() { return string.IsNullOrEmpty(AmtForCharitableUs111Date) ? false : true; }
                public long TotalDeductions { get; set; }
                public long AmtAppliedSpecifiedMode { get; set; }
                public bool ShouldSerializeAmtAppliedSpecifiedMode() { return (AmtAppliedSpecifiedMode == 0) ? true : false; }
            }
            /// <summary>
            /// Additions block; every long is always written, and ExemptionUs11_13Dtl is written as
            /// null when unset.
            /// </summary>
            public class TIAdditionsJson
            {
                public long IncChargeableUs11_1B { get; set; }
                public long IncChargeableUs11_3 { get; set; }
                public ExemptionUs11_13DtlJson ExemptionUs11_13Dtl { get; set; }
                public long IncChargeableUs12_2 { get; set; }
                public long AmtDsllwblUs111RWS40AIA { get; set; }
                public long AmtDsllwblUs111RWS40A3 { get; set; }
                public long IncExp3BUS80G { get; set; }
                public long IncExp1BUS80G { get; set; }
                public long TotalAdditions { get; set; }
                /// <summary>
                /// Two-field breakdown nested inside the additions; its amounts always appear once
                /// the object exists.
                /// </summary>
                public class ExemptionUs11_13DtlJson
                {
                    public long AnonymousDonationVC { get; set; }
                    public long OtherThanAD { get; set; }
                }
            }
            /// <summary>
            /// ProfBusGainJson, CapGainJson and IncFromOSJson are nested in PartB_TIJson, so
            /// PartB_TIJson.CapGainJson and PartB_TI2Json.CapGainJson are separate types, and
            /// values must be copied field by field between them.
            /// </summary>
            public class ProfBusGainJson
            {
                public long ProfGainNoSpecBus { get; set; }
            }
            /// <summary>
            /// Holds short-term and long-term sub-objects plus a total; the total is stored, not
            /// derived, so callers must keep it in step with TotalShortTerm and TotalLongTerm.
            /// </summary>
            public class CapGainJson
            {
                public ShortTermJson ShortTerm { get; set; }
                public LongTermJson LongTerm { get; set; }
                public long TotalCapGains { get; set; }
                /// <summary>
                /// Here ShortTermJson and LongTermJson are nested inside CapGainJson, whereas in
                /// PartB_TI2Json they sit beside it; the type paths differ even though the JSON
                /// shape is the same.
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
            }
            public class IncFromOSJson
            {
                public long TotIncFromOS { get; set; }
            }
        }
        /// <summary>
        /// Second income computation layout with an exemption list spelled out as separate long
        /// fields; every field is always written, because this class has no ShouldSerialize
        /// methods.
        /// </summary>
        public class PartB_TI2Json
        {
            /// <summary>
            /// The two TotExemption fields are stored totals; nothing here adds up the individual
            /// exemption fields below them.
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
            public long VoluntaryContributions { get; set; }
            public long IncomeFromHP { get; set; }
            public ProfBusGainJson ProfBusGain { get; set; }
            public CapGainJson CapGain { get; set; }
            public IncFromOSJson IncFromOS { get; set; }
            public long TotIncNotPart7And11Abv { get; set; }
            public long GrossIncome { get; set; }
            public long CurrentYearLoss { get; set; }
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
            /// <summary>
            /// Its ShortTerm and LongTerm properties use the ShortTermJson and LongTermJson
            /// declared directly in PartB_TI2Json, not types nested in this class.
            /// </summary>
            public class CapGainJson
            {
                public ShortTermJson ShortTerm { get; set; }
                public LongTermJson LongTerm { get; set; }
                public long TotalCapGains { get; set; }
            }
            /// <summary>
            /// Declared at PartB_TI2Json level, so it is PartB_TI2Json.ShortTermJson; its JSON keys
            /// match the PartB_TIJson version but the type is not interchangeable.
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
        /// Tax liability, payments and refund block; each of the three child objects is written as
        /// null if left unset, and AssetOutsideIndiaFlg is a free string flag.
        /// </summary>
        public class PartB_TTIJson
        {
            public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
            public TaxPaidJson TaxPaid { get; set; }
            public RefundJson Refund { get; set; }
            public string AssetOutsideIndiaFlg { get; set; }
            /// <summary>
            /// Tax computation chain stored as separate values: base tax, surcharges, cess, gross,
            /// relief, net, interest and an aggregate; none are computed here, so each must be
            /// filled in by the caller.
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
                /// <summary>
                /// Tax on total income split by rate kind; TaxPayableOnTotInc is a stored figure,
                /// not a sum taken by this class.
                /// </summary>
                public class TaxPayableOnTIJson
                {
                    public long TaxAtNormalRates { get; set; }
                    public long TaxAtSpecialRates { get; set; }
                    public long DonationUs115BC { get; set; }
                    public long TaxAtMarginalRate { get; set; }
                    public long RebateOnAgricultureInc { get; set; }
                    public long TaxPayableOnTotInc { get; set; }
                }
                /// <summary>
                /// Relief amounts plus their total, which is stored and not checked.
                /// </summary>
                public class TaxReliefJson
                {
                    public long Section90 { get; set; }
                    public long Section91 { get; set; }
                    public long TotTaxRelief { get; set; }
                }
                /// <summary>
                /// Interest and fee amounts plus a stored total; all five are always written, zero
                /// included.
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
            /// Payments paid so far and the balance payable; BalTaxPayable is stored independently
            /// of TotalTaxesPaid.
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
            /// <summary>
            /// Refund figures and bank details; BankAccountDtls is written as null when unset.
            /// </summary>
            public class RefundJson
            {
                public long RefundDue { get; set; }
                public long NetTaxPyblOn115TDInc { get; set; }
                public BankAccountDtlsJson BankAccountDtls { get; set; }
                /// <summary>
                /// Holds a flag and two optional lists; each list is omitted when null, so a
                /// domestic-only return can leave ForeignBankDetails null and the key disappears.
                /// </summary>
                public class BankAccountDtlsJson
                {
                    public string BankDtlsFlag { get; set; }
                    /// <summary>
                    /// Ignore applies only to null; an empty list still serializes as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                    /// <summary>
                    /// Bank account row; the two Use flags are strings whose allowed values are not
                    /// checked here.
                    /// </summary>
                    public class AddtnlBankDetailsJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForDigitalRcptPymnt { get; set; }
                        public string UseForRefund { get; set; }
                    }
                    /// <summary>
                    /// Foreign account row; all four fields are always written.
                    /// </summary>
                    public class ForeignBankDetailsJson
                    {
                        public string SWIFTCode { get; set; }
                        public string BankName { get; set; }
                        /// <summary>
                        /// Unlike the string CountryCode fields in other records, this one is a
                        /// long, so it serializes as a JSON number and is written as 0 when unset.
                        /// </summary>
                        public long CountryCode { get; set; }
                        public string IBAN { get; set; }
                    }
                }
            }
        }
        /// <summary>
        /// Payment schedule: an optional list of payment rows and a stored total.
        /// </summary>
        public class ScheduleITJson
        {
            /// <summary>
            /// The list key is dropped when null; TotalTaxPayments is still written, as 0 if unset,
            /// and is not derived from the list.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TaxPaymentJson> TaxPayment { get; set; }
            public long TotalTaxPayments { get; set; }

            public class TaxPaymentJson
            {
                public string BSRCode { get; set; }
                public string DateDep { get; set; }
                /// <summary>
                /// Serial number held as long; a 0 is written as 0, because this row has no
                /// ShouldSerialize methods.
                /// </summary>
                public long SrlNoOfChaln { get; set; }
                public long Amt { get; set; }
            }
        }

        /// <summary>
        /// Schedule of deduction rows with a stored total; the rows use ShouldSerialize methods
        /// heavily, so many keys appear only when nonzero or non-empty.
        /// </summary>
        public class ScheduleTDS2Json
        {
            /// <summary>
            /// Omitted entirely when null; TotalTDSonOthThanSals below is always written.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
            public long TotalTDSonOthThanSals { get; set; }
            /// <summary>
            /// One deduction row; identifiers and amounts are emitted only when set, except
            /// TDSCreditName, TANOfDeductor and AmtCarriedFwd, which are always written.
            /// </summary>
            public class TDSOthThanSalaryDtlsJson
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                /// <summary>
                /// PANofOtherPerson is dropped when null or "".
                /// </summary>
                public bool ShouldSerializePANofOtherPerson() { return string.IsNullOrEmpty(PANofOtherPerson) ? false : true; }

                /// <summary>
                /// Aadhaar is numeric here, so "not given" means 0: with AadhaarOfOtherPerson = 0
                /// the key is omitted, and with any nonzero value it is written as a JSON number.
                /// </summary>
                public long AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson() { return (AadhaarOfOtherPerson == 0) ? false : true; }

                public string TANOfDeductor { get; set; }
                /// <summary>
                /// Year stored as int in this schedule; DeductedYr = 0 removes the key.
                /// </summary>
                public int DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr() { return (DeductedYr == 0) ? false : true; }

                /// <summary>
                /// Brought-forward amount; 0 is left out, while nonzero values, negatives included,
                /// are written.
                /// </summary>
                public long BroughtFwdTDSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTDSAmt() { return (BroughtFwdTDSAmt == 0) ? false : true; }

                /// <summary>
                /// Nested credit object with no NullValueHandling attribute, so a null value is
                /// written as a null key unless serializer settings say otherwise.
                /// </summary>
                public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                public long GrossAmount { get; set; }
                public bool ShouldSerializeGrossAmount() { return (GrossAmount == 0) ? false : true; }

                public string HeadOfIncome { get; set; }
                public bool ShouldSerializeHeadOfIncome() { return string.IsNullOrEmpty(HeadOfIncome) ? false : true; }

                /// <summary>
                /// No ShouldSerialize method pairs with AmtCarriedFwd, so it is written even when
                /// 0, unlike GrossAmount above.
                /// </summary>
                public long AmtCarriedFwd { get; set; }

                /// <summary>
                /// Deducted and claimed amounts for one row; each long except TaxClaimedOwnHands is
                /// dropped when 0.
                /// </summary>
                public class TaxDeductCreditDtlsJson
                {
                    public long TaxDeductedOwnHands { get; set; }
                    public bool ShouldSerializeTaxDeductedOwnHands() { return (TaxDeductedOwnHands == 0) ? false : true; }

                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome() { return (TaxDeductedIncome == 0) ? false : true; }

                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS() { return (TaxDeductedTDS == 0) ? false : true; }

                    /// <summary>
                    /// TaxClaimedOwnHands has no ShouldSerialize method, so it is always written,
                    /// as 0 when unset, while its sibling claimed fields are not.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }

                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome() { return (TaxClaimedIncome == 0) ? false : true; }

                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS() { return (TaxClaimedTDS == 0) ? false : true; }

                    /// <summary>
                    /// Held as a string in this schedule and dropped when null or empty.
                    /// </summary>
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { return string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN) ? false : true; }

                }
            }
        }

        public partial class ScheduleTDS3Json
        {
            /// <summary>
            /// This list has no NullValueHandling attribute, unlike the other schedules here, so a
            /// null list is written as a null key unless the serializer is set to ignore nulls
            /// globally.
            /// </summary>
            public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
            public long TotalTDS3OnOthThanSal { get; set; }
            public partial class TDS3onOthThanSalDtlsJson
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public bool ShouldSerializePANofOtherPerson() { return string.IsNullOrEmpty(PANofOtherPerson) ? false : true; }

                public long AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson() { return (AadhaarOfOtherPerson == 0) ? false : true; }

                /// <summary>
                /// PANOfBuyerTenant is always written, possibly as null, while AadhaarOfBuyerTenant
                /// below is dropped at 0.
                /// </summary>
                public string PANOfBuyerTenant { get; set; }
                public long AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant() { return (AadhaarOfBuyerTenant == 0) ? false : true; }

                /// <summary>
                /// Year held as long here, against int in the other schedule; either way, 0 removes
                /// the key.
                /// </summary>
                public long DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr() { return (DeductedYr == 0) ? false : true; }

                public long BroughtFwdTDSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTDSAmt() { return (BroughtFwdTDSAmt == 0) ? false : true; }

                /// <summary>
                /// Uses Taxdeductcreditdtls1 nested in this row, a distinct type from the other
                /// schedule's TaxDeductCreditDtlsJson, even though the JSON key name is the same.
                /// </summary>
                public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }

                public long GrossAmount { get; set; }
                public bool ShouldSerializeGrossAmount() { return (GrossAmount == 0) ? false : true; }

                public string HeadOfIncome { get; set; }
                public bool ShouldSerializeHeadOfIncome() { return string.IsNullOrEmpty(HeadOfIncome) ? false : true; }
                /// <summary>
                /// Always written, zero included, because no ShouldSerialize method covers it.
                /// </summary>
                public long AmtCarriedFwd { get; set; }
                public partial class Taxdeductcreditdtls1
                {
                    /// <summary>
                    /// Each deducted and claimed amount is dropped when 0, except
                    /// TaxClaimedOwnHands, which is always written.
                    /// </summary>
                    public long TaxDeductedOwnHands { get; set; }
                    public bool ShouldSerializeTaxDeductedOwnHands() { return (TaxDeductedOwnHands == 0) ? false : true; }

                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome() { return (TaxDeductedIncome == 0) ? false : true; }

                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS() { return (TaxDeductedTDS == 0) ? false : true; }

                    /// <summary>
                    /// Always written, as 0 when unset, because no ShouldSerialize method covers
                    /// it.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }

                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome() { return (TaxClaimedIncome == 0) ? false : true; }

                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS() { return (TaxClaimedTDS == 0) ? false : true; }

                    /// <summary>
                    /// In this class the field is a long, so "absent" means 0: a value of 0 removes
                    /// the key, and any other value is written as a JSON number.
                    /// </summary>
                    public long TaxClaimedSpouseOthPrsnPAN { get; set; }
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { return (TaxClaimedSpouseOthPrsnPAN == 0) ? false : true; }

                    /// <summary>
                    /// Always written, as null when unset, because no ShouldSerialize method covers
                    /// it.
                    /// </summary>
                    public string SpouseOthPrsnAadhaar { get; set; }
                }
            }
        }
    }
}
