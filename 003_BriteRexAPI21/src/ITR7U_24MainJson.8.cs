/*
 * Declares nested data classes whose public properties mirror the key layout of a JSON return
 * document, so Newtonsoft.Json can write and read them by property name. Amounts are held as long
 * values, and totals sit beside their parts as plain stored fields: no code here sums the parts.
 * Output is trimmed in two ways. NullValueHandling.Ignore attributes drop null lists and objects.
 * Public ShouldSerialize methods, which Json.NET finds by the name ShouldSerialize plus the
 * property name, drop empty strings and zero or non-positive numbers. Several outer classes each
 * declare their own CapGainJson, ShortTermJson and similar types with identical members; these are
 * separate CLR types that produce the same JSON shape.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7U_24MainJson
    {

        public partial class ITR7Json
        {
            public partial class PartB_TIJson
            {
                public partial class TIAdditionsJson
                {
                    /// <summary>
                    /// Holds a single amount; being nested in the partial TIAdditionsJson, its JSON
                    /// key is the property name of whatever member refers to it.
                    /// </summary>
                    public class ExemptionUs11_13DtlJson
                    {
                        /// <summary>
                        /// With no JsonProperty name given, the JSON key under default settings is
                        /// the property name exactly as spelled, so renaming it changes the output.
                        /// </summary>
                        public long AnonymousDonationVC { get; set; }
                    }
                }
                /// <summary>
                /// Separate from PartB_TI2Json.ProfBusGainJson even though the members match; an
                /// instance of one cannot be assigned to a property typed as the other.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }
                /// <summary>
                /// Groups short-term and long-term amounts with their combined totals; the
                /// ShortTermJson and LongTermJson types here are nested inside this class.
                /// </summary>
                public class CapGainJson
                {
                    /// <summary>
                    /// No NullValueHandling here, so an unset ShortTerm is written as JSON null
                    /// under default settings rather than being left out.
                    /// </summary>
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    /// <summary>
                    /// Stored as given; nothing in this class adds TotalShortTerm and TotalLongTerm
                    /// to fill it, so the caller keeps it consistent.
                    /// </summary>
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                    /// <summary>
                    /// Its full name is PartB_TIJson.CapGainJson.ShortTermJson, which differs from
                    /// the sibling ShortTermJson declared directly inside PartB_TI2Json and
                    /// PartB_TI3Json.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        /// <summary>
                        /// Plain stored total of the four rate buckets above; for example 100, 200,
                        /// 0 and 0 give 300 only if the caller sets it.
                        /// </summary>
                        public long TotalShortTerm { get; set; }
                    }
                    /// <summary>
                    /// Mirrors ShortTermJson, with three rate buckets and a stored total.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        /// <summary>
                        /// Not derived from the three buckets above; it is serialized as whatever
                        /// value was set, including 0.
                        /// </summary>
                        public long TotalLongTerm { get; set; }
                    }
                }
                /// <summary>
                /// Wraps one total so the JSON nests it under an object key rather than writing a
                /// bare number.
                /// </summary>
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }
            }
            /// <summary>
            /// Mostly a flat list of long amounts, with three nested objects for business gains,
            /// capital gains and other-source income; every long is written, zero included, because
            /// this class has no ShouldSerialize methods.
            /// </summary>
            public class PartB_TI2Json
            {
                /// <summary>
                /// Stored total for the exemption fields that follow; the class does not recompute
                /// it from them.
                /// </summary>
                public long TotExemptionUs10_21to29 { get; set; }
                public long ExemptionUs1021 { get; set; }
                public long ExemptionUs10_23A { get; set; }
                public long ExemptionUs10_23AAA { get; set; }
                public long ExemptionUs10_23B { get; set; }
                public long ExemptionUs10_23EC { get; set; }
                public long ExemptionUs10_23ED { get; set; }
                public long ExemptionUs10_23EE { get; set; }
                public long ExemptionUs10_29A { get; set; }
                /// <summary>
                /// Second stored subtotal, covering the next run of exemption fields; like the
                /// first, it is kept apart from its parts.
                /// </summary>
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
                public long ExemptionUs10_46A { get; set; }
                public long ExemptionUs10_46B { get; set; }
                public long ExemptionUs10_47 { get; set; }
                public long IncomeChargeable11_3 { get; set; }
                public long ExemptionUs13_A { get; set; }
                public long ExemptionUs13_B { get; set; }
                public long VoluntaryContributions { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// C# resolves ProfBusGainJson to the nested class declared below inside
                /// PartB_TI2Json, not the one in PartB_TIJson, because the innermost enclosing
                /// scope is searched first.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }
                /// <summary>
                /// Typed as PartB_TI2Json.CapGainJson; a null value is written as JSON null, since
                /// no attribute suppresses it.
                /// </summary>
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }
                /// <summary>
                /// Stored figure beside GrossIncome and CurrentYearLoss; nothing here subtracts one
                /// from the other to produce it.
                /// </summary>
                public long GrossTotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                /// <summary>
                /// Stored aggregate; the class keeps no link between it and the other income
                /// fields.
                /// </summary>
                public long AggregateIncome { get; set; }
                public long IncChrgbleMaxMarginalRates { get; set; }

                /// <summary>
                /// Same members as PartB_TIJson.ProfBusGainJson, but a distinct type scoped to this
                /// class.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }
                /// <summary>
                /// Unlike the PartB_TIJson version, its ShortTermJson and LongTermJson are siblings
                /// rather than nested types; the property types still resolve through the enclosing
                /// class.
                /// </summary>
                public class CapGainJson
                {
                    /// <summary>
                    /// Resolves to PartB_TI2Json.ShortTermJson, declared just below, through the
                    /// enclosing class scope.
                    /// </summary>
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }
                /// <summary>
                /// Declared at the PartB_TI2Json level, so its full name is
                /// PartB_TI2Json.ShortTermJson.
                /// </summary>
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    /// <summary>
                    /// Stored total of the four buckets; the caller must set it, because nothing
                    /// here sums them.
                    /// </summary>
                    public long TotalShortTerm { get; set; }
                }
                /// <summary>
                /// Long-term buckets at three rate categories plus a stored total, matching the
                /// JSON shape of the other LongTermJson types.
                /// </summary>
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }
                /// <summary>
                /// Single-total wrapper, kept separate from the identically shaped
                /// PartB_TIJson.IncFromOSJson.
                /// </summary>
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }
            }
            /// <summary>
            /// Wraps a single computation object under the key ComputationIncChargeable; the
            /// remaining nested classes are types used inside that object.
            /// </summary>
            public class PartB_TI3Json
            {
                /// <summary>
                /// Null here is written as JSON null under default settings, because this property
                /// carries no NullValueHandling attribute.
                /// </summary>
                public ComputationIncChargeableJson ComputationIncChargeable { get; set; }

                /// <summary>
                /// Holds the step figures of the chargeable-income computation, with three nested
                /// objects for disallowed expenses, additions and income not forming part of it;
                /// all figures are stored values.
                /// </summary>
                public class ComputationIncChargeableJson
                {
                    public long TotIncPrevYr { get; set; }
                    public long TotExpIncur { get; set; }
                    /// <summary>
                    /// Resolves to PartB_TI3Json.ExpDisallowedJson, which is declared as a sibling
                    /// of this class rather than inside it.
                    /// </summary>
                    public ExpDisallowedJson ExpDisallowed { get; set; }
                    public AdditionsJson Additions { get; set; }
                    public long IncChargSec114 { get; set; }
                    /// <summary>
                    /// Stored sum; no arithmetic in this class ties it to the fields before it.
                    /// </summary>
                    public long SumTotal { get; set; }
                    public IncNotFormingJson IncNotForming { get; set; }
                    public long LossCurYrToBeSetOff { get; set; }
                    public long TotalInc { get; set; }
                    public long IncIncludedChargRateSpec { get; set; }
                    public long AnonymousDonation { get; set; }
                    /// <summary>
                    /// The same property name also appears in AdditionsJson; the two are separate
                    /// keys at different nesting depths and are not kept equal by this code.
                    /// </summary>
                    public long IncChargSec115BBI { get; set; }
                    /// <summary>
                    /// Spelled IncChagrgSec13, and under default settings that exact spelling
                    /// becomes the JSON key.
                    /// </summary>
                    public long IncChagrgSec13 { get; set; }

                }

                /// <summary>
                /// Lists disallowed expense amounts and their stored total.
                /// </summary>
                public class ExpDisallowedJson
                {
                    public long ExpCorpusStandingCredit { get; set; }
                    public long ExpLoanBorrow { get; set; }
                    public long DeprRespAsset { get; set; }
                    public long ExpFormContri { get; set; }
                    public long CapExp { get; set; }
                    public long AmtDisallSubClauseiaSec40 { get; set; }
                    public long AmtDisallSubSec3Sec40A { get; set; }
                    public long AmtDisallSubSec3ASec40A { get; set; }
                    public long AnyOthDisall { get; set; }
                    /// <summary>
                    /// Set by the caller; it is not computed from the nine amounts above.
                    /// </summary>
                    public long TotExpDisall { get; set; }
                }

                /// <summary>
                /// Lists added income amounts and a stored total.
                /// </summary>
                public class AdditionsJson
                {
                    public long IncChargSec115BBI { get; set; }
                    public long IncExemptNotAvail { get; set; }
                    public long IncChargSec122 { get; set; }
                    public long IncExpl3B { get; set; }
                    public long IncExpl1B { get; set; }
                    public long AnyOthrIncome { get; set; }
                    /// <summary>
                    /// Stored total of the additions; nothing here keeps it in step with the
                    /// individual fields.
                    /// </summary>
                    public long TotAdditions { get; set; }
                }

                /// <summary>
                /// Breaks income not forming part of the computation into heads, with capital gains
                /// nested and a stored overall Total.
                /// </summary>
                public class IncNotFormingJson
                {
                    public long IncFromHP { get; set; }
                    public long ProfitGainsBP { get; set; }
                    /// <summary>
                    /// Resolves to PartB_TI3Json.CapGainJson through the enclosing class, so this
                    /// is a third distinct capital-gains type.
                    /// </summary>
                    public CapGainJson CapGain { get; set; }
                    public long IncOS { get; set; }
                    public long Total { get; set; }

                }
                /// <summary>
                /// Same JSON shape as the other CapGainJson types, but declared in PartB_TI3Json
                /// scope.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }
                /// <summary>
                /// Short-term buckets for PartB_TI3Json; cannot be assigned to or from the
                /// PartB_TI2Json type of the same name.
                /// </summary>
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
                /// <summary>
                /// Long-term buckets for PartB_TI3Json with a stored TotalLongTerm.
                /// </summary>
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }

            }
            /// <summary>
            /// Groups tax liability, taxes paid and refund details, plus a flag string, into one
            /// JSON object.
            /// </summary>
            public class PartB_TTIJson
            {
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public TaxPaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// A plain string with no ShouldSerialize method, so a null value is written as
                /// JSON null under default settings.
                /// </summary>
                public string AssetOutsideIndiaFlg { get; set; }

                /// <summary>
                /// Holds tax figures from tax on income through surcharge, cess, relief and
                /// interest to the aggregate liability, each as a stored value.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    /// <summary>
                    /// Nested object; when null it is written as JSON null, because this property
                    /// carries no attribute.
                    /// </summary>
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public long Surcharge25ofSI { get; set; }
                    public long SurchargeOnTaxPayable { get; set; }
                    /// <summary>
                    /// Stored total of the two surcharge fields above; nothing in this class adds
                    /// them.
                    /// </summary>
                    public long TotalSurcharge { get; set; }
                    public long EducationCess { get; set; }
                    public long GrossTaxLiability { get; set; }
                    public TaxReliefJson TaxRelief { get; set; }
                    /// <summary>
                    /// Stored value; it is not derived from GrossTaxLiability and TaxRelief in this
                    /// class.
                    /// </summary>
                    public long NetTaxLiability { get; set; }
                    public IntrstPayJson IntrstPay { get; set; }
                    /// <summary>
                    /// Final stored figure of this block; the caller keeps it consistent with
                    /// NetTaxLiability and TotalIntrstPay.
                    /// </summary>
                    public long AggregateTaxInterestLiability { get; set; }

                    /// <summary>
                    /// Components of tax on total income with a stored result in
                    /// TaxPayableOnTotInc.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRates { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long DonationUs115BC { get; set; }
                        public long TaxIncChargUs115BBI { get; set; }
                        public long TaxAtMarginalRate { get; set; }
                        public long RebateOnAgricultureInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }
                    }
                    /// <summary>
                    /// Two relief amounts and their stored total TotTaxRelief.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    /// <summary>
                    /// Interest and fee amounts with a stored TotalIntrstPay; each is written even
                    /// when 0.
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
                /// Pairs the itemized payments with the stored balance still payable.
                /// </summary>
                public class TaxPaidJson
                {
                    public TaxesPaidJson TaxesPaid { get; set; }
                    /// <summary>
                    /// Stored value; this class does not subtract TotalTaxesPaid from any liability
                    /// to produce it.
                    /// </summary>
                    public long BalTaxPayable { get; set; }

                    /// <summary>
                    /// Four payment kinds and their stored total TotalTaxesPaid.
                    /// </summary>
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
                /// Holds the refund figures and the bank account block the refund refers to.
                /// </summary>
                public class RefundJson
                {
                    public long RefundDue { get; set; }
                    public long NetTaxPyblOn115TDInc { get; set; }
                    /// <summary>
                    /// Written as JSON null when unset, since no NullValueHandling attribute is
                    /// applied here.
                    /// </summary>
                    public BankAccountDtlsJson BankAccountDtls { get; set; }

                    /// <summary>
                    /// Holds a flag string, a list of domestic bank accounts and an optional list
                    /// of foreign accounts.
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// Carries no NullValueHandling, so a null list is written as JSON null
                        /// while a null ForeignBankDetails is dropped.
                        /// </summary>
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                        /// <summary>
                        /// Omitted from output when null; an empty list is not null and is still
                        /// written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                        /// <summary>
                        /// One domestic account entry; the account number key is left out when the
                        /// number is empty.
                        /// </summary>
                        public class BankDetailTypeJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Json.NET calls this because its name is ShouldSerialize plus the
                            /// property name; if BankAccountNo is null or "", the key is omitted,
                            /// while "0" is written. Renaming the property without renaming this
                            /// method makes Json.NET stop calling it, and the key is then written
                            /// in every case.
                            /// </summary>
                            public bool ShouldSerializeBankAccountNo()
                            {
                                if (string.IsNullOrEmpty(this.BankAccountNo))
                                    return false;
                                return true;
                            }

                            /// <summary>
                            /// Dropped when null; an empty string is still written, because only
                            /// null is tested.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string AccountType { get; set; }
                        }
                        /// <summary>
                        /// One foreign account entry; every string is written, null included, since
                        /// no conditions apply.
                        /// </summary>
                        public class ForeignBankDetailsJson
                        {
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            public string CountryCode { get; set; }
                            public string IBAN { get; set; }
                        }

                    }



                }


            }
            /// <summary>
            /// Holds a list of tax payment entries and their stored total.
            /// </summary>
            public class ScheduleITJson
            {
                /// <summary>
                /// Omitted when null; a non-null empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                /// <summary>
                /// Stored total; it is not summed from the Amt values of TaxPayment.
                /// </summary>
                public long TotalTaxPayments { get; set; }
                /// <summary>
                /// One payment entry with its code, deposit date, serial number and amount.
                /// </summary>
                public class TaxPaymentJson
                {
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// Kept as a string, so the date text is written exactly as set, with no
                    /// parsing or format check here.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
            }
            /// <summary>
            /// Holds a list of detail entries and a stored total.
            /// </summary>
            public class ScheduleTDS2Json
            {
                /// <summary>
                /// A null list is dropped from output; an empty list is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                /// <summary>
                /// Stored total; nothing in this class sums the entries to fill it.
                /// </summary>
                public long TotalTDSonOthThanSals { get; set; }
                /// <summary>
                /// One detail entry in which most fields carry a ShouldSerialize method, so empty
                /// strings and zero numbers are left out of the JSON.
                /// </summary>
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }

                    /// <summary>
                    /// Returns false for null or "", so the PAN key is written only when text is
                    /// present.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.PANofOtherPerson))
                            return false;
                        return true;
                    }
                    public long AadhaarOfOtherPerson { get; set; }

                    /// <summary>
                    /// Uses != 0, so a negative value such as -1 is still written and only exactly
                    /// 0 is dropped.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (this.AadhaarOfOtherPerson != 0)
                            return true;
                        return false;
                    }
                    public string TANOfDeductor { get; set; }
                    /// <summary>
                    /// Declared int here, while the TDS3 entry declares DeductedYr as long; both
                    /// write the same JSON number.
                    /// </summary>
                    public int DeductedYr { get; set; }

                    /// <summary>
                    /// Drops the key when DeductedYr is 0, the int default, so an entry with no
                    /// year set omits it.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }

                    /// <summary>
                    /// Zero is treated as absent: 0 drops the key, while 500 writes
                    /// "BroughtFwdTDSAmt": 500.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (this.BroughtFwdTDSAmt != 0)
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// Has no condition, so a null TaxDeductCreditDtls is written as JSON null
                    /// under default settings.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }

                    /// <summary>
                    /// Written only when non-zero; a gross amount of 0 leaves the key out.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (this.GrossAmount != 0)
                            return true;
                        return false;
                    }

                    public string HeadOfIncome { get; set; }

                    /// <summary>
                    /// Returns false for null or an empty string, so a blank head of income is not
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(this.HeadOfIncome))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Has no ShouldSerialize method, so 0 is still written here.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                    /// <summary>
                    /// Deducted and claimed amounts; most are written only when non-zero, and the
                    /// spouse or other-person PAN only when non-empty.
                    /// </summary>
                    public class TaxDeductCreditDtlsJson
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        /// <summary>
                        /// A zero TaxDeductedOwnHands is dropped from output.
                        /// </summary>
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {
                            if (this.TaxDeductedOwnHands != 0)
                                return true;
                            return false;
                        }
                        public long TaxDeductedIncome { get; set; }

                        public bool ShouldSerializeTaxDeductedIncome()
                        {
                            if (this.TaxDeductedIncome != 0)
                                return true;
                            return false;
                        }
                        public long TaxDeductedTDS { get; set; }
                        public bool ShouldSerializeTaxDeductedTDS()
                        {
                            if (this.TaxDeductedTDS != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// Has no ShouldSerialize method, unlike its neighbours, so this key is
                        /// written even when 0.
                        /// </summary>
                        public long TaxClaimedOwnHands { get; set; }

                        public long TaxClaimedIncome { get; set; }

                        public bool ShouldSerializeTaxClaimedIncome()
                        {
                            if (this.TaxClaimedIncome != 0)
                                return true;
                            return false;
                        }
                        public long TaxClaimedTDS { get; set; }

                        public bool ShouldSerializeTaxClaimedTDS()
                        {
                            if (this.TaxClaimedTDS != 0)
                                return true;
                            return false;
                        }
                        public string TaxClaimedSpouseOthPrsnPAN { get; set; }

                        /// <summary>
                        /// Writes the PAN only when it is neither null nor "".
                        /// </summary>
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {
                            if (string.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN))
                                return false;
                            return true;
                        }
                    }
                }

            }

            /// <summary>
            /// Holds a list of detail entries and a stored total; the list property carries no
            /// NullValueHandling attribute.
            /// </summary>
            public class ScheduleTDS3Json
            {
                /// <summary>
                /// A null list here is written as JSON null under default settings, whereas the
                /// TDS2 list is dropped when null.
                /// </summary>
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
                /// <summary>
                /// Detail entry shaped like the TDS2 one, with added buyer or tenant fields and a
                /// differently named credit-details type.
                /// </summary>
                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }

                    public string PANofOtherPerson { get; set; }

                    public bool ShouldSerializePANofOtherPerson()
                    { if (string.IsNullOrEmpty(this.PANofOtherPerson)) return false; return true; }
                    public long AadhaarOfOtherPerson { get; set; }

                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (this.AadhaarOfOtherPerson != 0)
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// Has no ShouldSerialize method, so this string is written even when null or
                    /// empty.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public long AadhaarOfBuyerTenant { get; set; }

                    /// <summary>
                    /// Written only when the value is non-zero.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {

                        if (this.AadhaarOfBuyerTenant != 0)
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// Declared long here; the zero test matches the int version in TDS2.
                    /// </summary>
                    public long DeductedYr { get; set; }

                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }

                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (this.BroughtFwdTDSAmt != 0)
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// Typed as Taxdeductcreditdtls1, nested below, but the JSON key is still
                    /// TaxDeductCreditDtls because keys follow the property name.
                    /// </summary>
                    public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }

                    public bool ShouldSerializeGrossAmount()
                    {
                        if (this.GrossAmount != 0)
                            return true;
                        return false;
                    }
                    public string HeadOfIncome { get; set; }

                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(this.HeadOfIncome))
                            return false;

                        return true;
                    }

                    public long AmtCarriedFwd { get; set; }

                    /// <summary>
                    /// Members match TaxDeductCreditDtlsJson in TDS2, except that
                    /// TaxClaimedSpouseOthPrsnPAN is a long and there is an added
                    /// SpouseOthPrsnAadhaar string.
                    /// </summary>
                    public class Taxdeductcreditdtls1
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {
                            if (this.TaxDeductedOwnHands != 0)
                                return true;
                            return false;
                        }
                        public long TaxDeductedIncome { get; set; }
                        public bool ShouldSerializeTaxDeductedIncome()
                        {
                            if (this.TaxDeductedIncome != 0)
                                return true;
                            return false;
                        }
                        public long TaxDeductedTDS { get; set; }
                        public bool ShouldSerializeTaxDeductedTDS()
                        {
                            if (this.TaxDeductedTDS != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// No ShouldSerialize method, so 0 is written for this key.
                        /// </summary>
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; }

                        public bool ShouldSerializeTaxClaimedIncome()
                        {
                            if (this.TaxClaimedIncome != 0)
                                return true;
                            return false;
                        }
                        public long TaxClaimedTDS { get; set; }

                        public bool ShouldSerializeTaxClaimedTDS()
                        {
                            if (this.TaxClaimedTDS != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// Declared long in this class, so it is tested against 0 rather than for
                        /// an empty string.
                        /// </summary>
                        public long TaxClaimedSpouseOthPrsnPAN { get; set; }

                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {

                            // Writes the value only when it is non-zero; 0 omits the key.
                            if (this.TaxClaimedSpouseOthPrsnPAN != 0)
                                return true;
                            return false;
                        }

                        /// <summary>
                        /// Declared string here, so it is tested for null or "" rather than against
                        /// zero.
                        /// </summary>
                        public string SpouseOthPrsnAadhaar { get; set; }

                        public bool ShouldSerializeSpouseOthPrsnAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.SpouseOthPrsnAadhaar))
                                return false;
                            return true;
                        }
                    }

                }

            }

            /// <summary>
            /// Holds a list of collection entries and their stored total.
            /// </summary>
            public class ScheduleTCSJson
            {
                /// <summary>
                /// A null list is dropped; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                /// <summary>
                /// Stored total, not computed from TCSDetails.
                /// </summary>
                public long TotalSchTCS { get; set; }
                /// <summary>
                /// One collection entry with collector details, year, brought-forward amount,
                /// current-year and claimed breakdowns, and the carried-forward amount.
                /// </summary>
                public class TCSDetailsJson
                {
                    /// <summary>
                    /// The nested class that follows groups the credit name, TAN and an optional
                    /// PAN.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }

                        public string PANofOtherPerson { get; set; }

                        public bool ShouldSerializePANofOtherPerson()
                        { if (!string.IsNullOrEmpty(this.PANofOtherPerson)) return true; return false; }

                    }

                    public int DeductedYr { get; set; }

                    /// <summary>
                    /// Uses &gt; 0, not != 0, so both 0 and negative values such as -1 are omitted
                    /// here.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr > 0)
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// Has no ShouldSerialize method, so it is written even when 0.
                    /// </summary>
                    public long BroughtFwdTCSAmt { get; set; }
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }

                    /// <summary>
                    /// Own-hands and other-hands amounts, each written as given, zero included.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }

                    /// <summary>
                    /// Reuses the name TCSAmtCollOthrHands, but here it is a nested object rather
                    /// than the long it is in TCSCurrFYDtlsJson.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        /// <summary>
                        /// Written as JSON null when unset, since no attribute applies.
                        /// </summary>
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }

                        /// <summary>
                        /// Holds a claimed amount and a PAN, each written only when meaningful.
                        /// </summary>
                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }

                            /// <summary>
                            /// Writes the amount only when it is strictly positive; 0 and negative
                            /// values are dropped.
                            /// </summary>
                            public bool ShouldSerializeTaxClaimedTCS()
                            {
                                if (this.TaxClaimedTCS > 0)
                                    return true;
                                return false;
                            }

                            public string PANOfOthrPrsn { get; set; }
                            /// <summary>
                            /// Writes the PAN only when it is neither null nor "".
                            /// </summary>
                            public bool ShouldSerializePANOfOthrPrsn()
                            { if (!string.IsNullOrEmpty(this.PANOfOthrPrsn)) return true; return false; }

                        }

                    }
                    /// <summary>
                    /// No ShouldSerialize method, so the carried-forward amount is always written
                    /// by this class, 0 included.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                }
            }

            public partial class PartB_ATIJson
            {
                /// <summary>
                /// Written as JSON null when unset, since no attribute suppresses it.
                /// </summary>
                public HeadOfIncJson HeadOfInc { get; set; }
                public long LatestTotInc { get; set; }
                /// <summary>
                /// Stored beside LatestTotInc; nothing in this class derives one from the other.
                /// </summary>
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
                /// <summary>
                /// Stored result; it is not computed from the liability and tax fields around it.
                /// </summary>
                public long NetPayable { get; set; }
                public long TaxUS140B { get; set; }
                public long TaxDue10_11 { get; set; }
                /// <summary>
                /// Dropped from the output when null, so a document without this schedule has no
                /// ScheduleIT1 key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }

                /// <summary>
                /// Same rule as ScheduleIT1: the key appears only when an object is assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }

                public partial class ScheduleIT1Json
                {
                    /// <summary>
                    /// Written as JSON null when unset, since this property carries no
                    /// NullValueHandling attribute.
                    /// </summary>
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    /// <summary>
                    /// Stored total beside TaxPayment1; it is written even when 0.
                    /// </summary>
                    public long Total { get; set; }
                }

            }
        }
    }
}
