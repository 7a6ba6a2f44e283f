/*
 * Holds the nested JSON layout of a return as plain classes that callers fill in and
 * Newtonsoft.Json then writes. Nothing here computes a value, so totals such as TotExpDisall or
 * TotalTaxesPaid go out exactly as set. The shape of the output is controlled in two ways. List
 * and schedule properties marked NullValueHandling.Ignore drop out when null. Public
 * ShouldSerializeX methods, which Newtonsoft.Json calls before writing property X, drop numbers
 * that are zero (or not positive) and strings that are null or empty. Every other long defaults to
 * 0 and is written even if never set.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_23MainJson
    {
        public partial class ITR7Json
        {
            public partial class PartB_TI3Json
            {
                public partial class ExpDisallowedJson
                {
                    /// <summary>
                    /// None of these members has a ShouldSerialize method, so a fresh instance
                    /// writes all nine keys with value 0. A long holds whole amounts only, so any
                    /// fractional figure must be made whole before it is assigned.
                    /// </summary>
                    public long ExpLoanBorrow { get; set; }
                    public long DeprRespAsset { get; set; }
                    public long ExpFormContri { get; set; }
                    public long CapExp { get; set; }
                    public long AmtDisallSubClauseiaSec40 { get; set; }
                    public long AmtDisallSubSec3Sec40A { get; set; }
                    public long AmtDisallSubSec3ASec40A { get; set; }
                    public long AnyOthDisall { get; set; }
                    /// <summary>
                    /// Not summed from the eight fields above: if they hold 100 and 50 and the rest
                    /// are 0, this stays 0 unless the caller sets it to 150.
                    /// </summary>
                    public long TotExpDisall { get; set; }
                }

                /// <summary>
                /// Every member is an unconditional long, so an instance that is created but never
                /// filled still serializes all six keys as 0.
                /// </summary>
                public class AdditionsJson
                {
                    public long IncChargSec115BBI { get; set; }
                    public long IncExemptNotAvail { get; set; }
                    public long IncChargSec122 { get; set; }
                    public long IncExpl3B { get; set; }
                    public long IncExpl1B { get; set; }
                    /// <summary>
                    /// Stored as given and not checked against the five additions above it.
                    /// </summary>
                    public long TotAdditions { get; set; }
                }

                /// <summary>
                /// Mixes plain amounts with the nested CapGain block, and Total is not derived from
                /// any of them.
                /// </summary>
                public class IncNotFormingJson
                {
                    public long IncFromHP { get; set; }
                    public long ProfitGainsBP { get; set; }
                    /// <summary>
                    /// Starts as null, and no attribute here suppresses a null, so how a missing
                    /// block appears depends on the serializer's null-value setting.
                    /// </summary>
                    public CapGainJson CapGain { get; set; }
                    public long IncOS { get; set; }
                    public long Total { get; set; }

                }
                /// <summary>
                /// Declared beside IncNotFormingJson rather than inside it, so it is referenced as
                /// PartB_TI3Json.CapGainJson. It groups the short-term and long-term breakdowns
                /// with two more totals, and none of these totals is computed from the others.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    /// <summary>
                    /// Holds whatever the caller assigns; it is not tied to
                    /// ShortTerm.TotalShortTerm plus LongTerm.TotalLongTerm.
                    /// </summary>
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }
                /// <summary>
                /// Four rate buckets plus a total, all unconditional longs written even at 0.
                /// </summary>
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    /// <summary>
                    /// Set by the caller; an entry of 10 in ShortTerm15Per leaves this at 0 until
                    /// it is assigned.
                    /// </summary>
                    public long TotalShortTerm { get; set; }
                }

                /// <summary>
                /// Same pattern as ShortTermJson with three buckets; TotalLongTerm is not derived.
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
            /// All three block properties start null, so code such as x.TaxPaid.TaxesPaid.TDS = 5
            /// throws NullReferenceException unless TaxPaid and then TaxesPaid are assigned first.
            /// </summary>
            public class PartB_TTIJson
            {
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public TaxPaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// Written as whatever string is set, and no member here restricts it to particular
                /// values.
                /// </summary>
                public string AssetOutsideIndiaFlg { get; set; }

                /// <summary>
                /// Scalar results sit between the nested TaxPayableOnTI, TaxRelief and IntrstPay
                /// blocks. Nothing links them, so GrossTaxLiability, NetTaxLiability and the
                /// aggregate must be computed and assigned by the caller.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public long Surcharge25ofSI { get; set; }
                    public long SurchargeOnTaxPayable { get; set; }
                    public long TotalSurcharge { get; set; }
                    public long EducationCess { get; set; }
                    /// <summary>
                    /// Not derived from TaxPayableOnTI, TotalSurcharge or EducationCess.
                    /// </summary>
                    public long GrossTaxLiability { get; set; }
                    public TaxReliefJson TaxRelief { get; set; }
                    public long NetTaxLiability { get; set; }
                    public IntrstPayJson IntrstPay { get; set; }
                    /// <summary>
                    /// Set by the caller; it is not NetTaxLiability plus IntrstPay.TotalIntrstPay
                    /// computed here.
                    /// </summary>
                    public long AggregateTaxInterestLiability { get; set; }

                    /// <summary>
                    /// Components of tax on total income. A long allows negative values, so a
                    /// rebate entered as positive or negative is written as given.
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
                    /// Both sections and the total are always written, so an instance with no
                    /// relief serializes as three keys with 0.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }

                    /// <summary>
                    /// Each interest line and the fee are unconditional, and TotalIntrstPay is not
                    /// their sum.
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
                /// Pairs the detailed payments block with a single balance figure; TaxesPaid starts
                /// null and must be created before use.
                /// </summary>
                public class TaxPaidJson
                {
                    public TaxesPaidJson TaxesPaid { get; set; }
                    /// <summary>
                    /// Signed, so a negative balance can be stored and is written unchanged.
                    /// </summary>
                    public long BalTaxPayable { get; set; }

                    /// <summary>
                    /// Four payment kinds and a total, with no link checked between TotalTaxesPaid
                    /// and the others.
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
                /// RefundDue and NetTaxPyblOn115TDInc are always written. BankAccountDtls is a
                /// nested object that the caller must create.
                /// </summary>
                public class RefundJson
                {
                    public long RefundDue { get; set; }
                    public long NetTaxPyblOn115TDInc { get; set; }
                    public BankAccountDtlsJson BankAccountDtls { get; set; }

                    /// <summary>
                    /// Two independent optional lists follow the flag; either, both or neither may
                    /// appear in the output.
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        public string BankDtlsFlag { get; set; } // YesNoType
                        /// <summary>
                        /// A null list removes the AddtnlBankDetails key, but an empty list is
                        /// still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                        /// <summary>
                        /// Same rule as AddtnlBankDetails: set it to null to leave the key out,
                        /// since an empty list serializes as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                        /// <summary>
                        /// All five members are strings written as set. The type names in the
                        /// trailing comments are not enforced anywhere in this class.
                        /// </summary>
                        public class AddtnlBankDetailsJson
                        {
                            public string IFSCCode { get; set; } // IFSCType
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; } // DescriptionType
                            public string UseForDigitalRcptPymnt { get; set; } // YesNoType
                            public string UseForRefund { get; set; } // YesNoType
                        }

                        /// <summary>
                        /// CountryCode is numeric, so an unset entry writes 0 rather than omitting
                        /// the key.
                        /// </summary>
                        public class ForeignBankDetailsJson
                        {
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            public long CountryCode { get; set; }
                            public string IBAN { get; set; }
                        }
                    }
                }


            }
            /// <summary>
            /// The list is dropped when null. TotalTaxPayments is always written whether or not the
            /// list is present.
            /// </summary>
            public class ScheduleITJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                /// <summary>
                /// Not computed from the list: two payments of 1000 and 500 leave this at 0 until
                /// the caller assigns 1500.
                /// </summary>
                public long TotalTaxPayments { get; set; }
                /// <summary>
                /// DateDep is a plain string, so its format is whatever the caller supplies.
                /// </summary>
                public class TaxPaymentJson
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
            }
            /// <summary>
            /// The list of entries is omitted when null, while TotalTDSonOthThanSals is always
            /// written and is not summed from the entries.
            /// </summary>
            public class ScheduleTDS2Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                /// <summary>
                /// Most fields come in pairs of a property and a ShouldSerialize method.
                /// Newtonsoft.Json pairs them only by the name ShouldSerialize plus the property
                /// name, so renaming one without the other silently removes the condition.
                /// </summary>
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; } //Conditional
                    /// <summary>
                    /// Returns false for null or "", but a whitespace-only value such as " " passes
                    /// and is written.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    } // This will serialize only if given condtion is true
                    public long AadhaarOfOtherPerson { get; set; } //Conditional
                    /// <summary>
                    /// Zero counts as absent, and zero is the default, so an unset value drops the
                    /// key while any nonzero value, including a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (AadhaarOfOtherPerson != 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    public string TANOfDeductor { get; set; }
                    /// <summary>
                    /// An int here but a long in ScheduleTDS3Json; in both, 0 omits the key.
                    /// </summary>
                    public int DeductedYr { get; set; } //Conditional
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    /// <summary>
                    /// A carried-forward amount of 0 is left out rather than written as 0.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; } //Conditional
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    /// <summary>
                    /// Starts null and has no null handling of its own, so it must be assigned for
                    /// the deducted and claimed amounts to appear.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    /// <summary>
                    /// Every member except TaxClaimedOwnHands is conditional, and the string starts
                    /// null. An untouched instance therefore serializes as just
                    /// {"TaxClaimedOwnHands":0}.
                    /// </summary>
                    public class TaxDeductCreditDtlsJson
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {
                            if (TaxDeductedOwnHands != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        public long TaxDeductedIncome { get; set; } //Conditional
                        public bool ShouldSerializeTaxDeductedIncome()
                        {
                            if (TaxDeductedIncome != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        public long TaxDeductedTDS { get; set; } //Conditional
                        public bool ShouldSerializeTaxDeductedTDS()
                        {
                            if (TaxDeductedTDS != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        /// <summary>
                        /// The only member of this class with no ShouldSerialize method, so it is
                        /// written even when 0.
                        /// </summary>
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; } //Conditional
                        public bool ShouldSerializeTaxClaimedIncome()
                        {
                            if (TaxClaimedIncome != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        public long TaxClaimedTDS { get; set; } //Conditional
                        public bool ShouldSerializeTaxClaimedTDS()
                        {
                            if (TaxClaimedTDS != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        /// <summary>
                        /// A string in this class, so it is omitted when null or empty. Its
                        /// counterpart in Taxdeductcreditdtls1 is a long that is omitted when 0.
                        /// </summary>
                        public string TaxClaimedSpouseOthPrsnPAN { get; set; } //Conditional
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {
                            if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                                return false;
                            else
                                return true;
                        } // This will serialize only if given condtion is true
                    }
                    /// <summary>
                    /// Declared after the nested class but belongs to the outer entry, so it
                    /// appears beside TaxDeductCreditDtls, not inside it.
                    /// </summary>
                    public long GrossAmount { get; set; } //Conditional
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    /// <summary>
                    /// Omitted when null or empty; any other text is written unchecked.
                    /// </summary>
                    public string HeadOfIncome { get; set; } //Conditional
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(HeadOfIncome))
                            return false;
                        else
                            return true;
                    } // This will serialize only if given condtion is true
                    /// <summary>
                    /// Unconditional, so each entry always carries this key, 0 by default.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }
            /// <summary>
            /// Unlike the TDS2, IT and TCS lists, this list has no NullValueHandling attribute, so
            /// a null list follows the serializer's general null setting instead of being dropped.
            /// </summary>
            public class ScheduleTDS3Json
            {
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
                /// <summary>
                /// Mirrors the TDS2 entry and adds buyer or tenant identifiers; DeductedYr here is
                /// a long, not an int.
                /// </summary>
                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; } //Conditional
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    } // This will serialize only if given condtion is true
                    public long AadhaarOfOtherPerson { get; set; } //Conditional
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (AadhaarOfOtherPerson != 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    /// <summary>
                    /// Has no ShouldSerialize method, so it is written even when null or empty,
                    /// subject to serializer settings.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    /// <summary>
                    /// Omitted when 0, which is also its default.
                    /// </summary>
                    public long AadhaarOfBuyerTenant { get; set; } //Conditional
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (AadhaarOfBuyerTenant != 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    public long DeductedYr { get; set; } //Conditional
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    public long BroughtFwdTDSAmt { get; set; } //Conditional
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    /// <summary>
                    /// The JSON key comes from the property name, so it matches the TDS2 entry's
                    /// key even though the class name differs.
                    /// </summary>
                    public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }
                    /// <summary>
                    /// As in TaxDeductCreditDtlsJson, an untouched instance writes only
                    /// {"TaxClaimedOwnHands":0}, because the numeric checks reject 0 and
                    /// SpouseOthPrsnAadhaar starts null.
                    /// </summary>
                    public class Taxdeductcreditdtls1
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {
                            if (TaxDeductedOwnHands != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        public long TaxDeductedIncome { get; set; } //Conditional
                        public bool ShouldSerializeTaxDeductedIncome()
                        {
                            if (TaxDeductedIncome != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        public long TaxDeductedTDS { get; set; } //Conditional
                        public bool ShouldSerializeTaxDeductedTDS()
                        {
                            if (TaxDeductedTDS != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; } //Conditional
                        public bool ShouldSerializeTaxClaimedIncome()
                        {
                            if (TaxClaimedIncome != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        public long TaxClaimedTDS { get; set; } //Conditional
                        public bool ShouldSerializeTaxClaimedTDS()
                        {
                            if (TaxClaimedTDS != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        /// <summary>
                        /// A long here, so it is dropped when 0 rather than when empty.
                        /// </summary>
                        public long TaxClaimedSpouseOthPrsnPAN { get; set; } //Conditional
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {
                            if (TaxClaimedSpouseOthPrsnPAN != 0)
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                        /// <summary>
                        /// A string here, so it is dropped when null or empty; " " would still be
                        /// written.
                        /// </summary>
                        public string SpouseOthPrsnAadhaar { get; set; } //Conditional
                        public bool ShouldSerializeSpouseOthPrsnAadhaar()
                        {
                            if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                                return false;
                            else
                                return true;
                        } // This will serialize only if given condtion is true
                    }
                    /// <summary>
                    /// A member of the outer entry, not of Taxdeductcreditdtls1, despite following
                    /// that class.
                    /// </summary>
                    public long GrossAmount { get; set; } //Conditional
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    public string HeadOfIncome { get; set; } //Conditional
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(HeadOfIncome))
                            return false;
                        else
                            return true;
                    } // This will serialize only if given condtion is true
                    /// <summary>
                    /// Always written, 0 if unset.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }
            /// <summary>
            /// The list is dropped when null, and TotalSchTCS is not derived from it.
            /// </summary>
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }
                /// <summary>
                /// Holds three nested objects (collector details, current-year amounts, claimed
                /// amounts). Each starts null with no null handling, so each must be created before
                /// its fields can be set.
                /// </summary>
                public class TCSDetailsJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; } //Conditional
                        /// <summary>
                        /// Same test as the TDS PAN checks, with the condition inverted: true only
                        /// for a non-empty string.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (!string.IsNullOrEmpty(PANofOtherPerson))
                                return true;
                            else
                                return false;
                        } // This will serialize only if given condtion is true
                    }
                    public int DeductedYr { get; set; } //Conditional mandatory
                    /// <summary>
                    /// Uses &gt; 0 rather than != 0, so a negative year is dropped as well as 0.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    } // This will serialize only if given condtion is true
                    /// <summary>
                    /// Unconditional, unlike the conditional brought-forward amounts in the TDS
                    /// entries.
                    /// </summary>
                    public long BroughtFwdTCSAmt { get; set; }
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    /// <summary>
                    /// Both amounts are written even when 0.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    /// <summary>
                    /// TCSAmtCollOwnHands carries a conditional marker but has no matching
                    /// ShouldSerialize method, so it is written even when 0.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; } //Conditional
                        /// <summary>
                        /// Shares its name with a long in TCSCurrFYDtlsJson but is an object here.
                        /// The two sit in different classes, so the keys do not clash.
                        /// </summary>
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; } //Conditional
                            /// <summary>
                            /// Only strictly positive amounts are written; 0 and negative values
                            /// are dropped.
                            /// </summary>
                            public bool ShouldSerializeTaxClaimedTCS()
                            {
                                if (TaxClaimedTCS > 0)
                                    return true;
                                else
                                    return false;
                            } // This will serialize only if given condtion is true
                            public string PANOfOthrPrsn { get; set; } //Conditional
                            public bool ShouldSerializePANOfOthrPrsn()
                            {
                                if (!string.IsNullOrEmpty(PANOfOthrPrsn))
                                    return true;
                                else
                                    return false;
                            } // This will serialize only if given condtion is true
                        }
                    }
                    /// <summary>
                    /// Always written, 0 if unset.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }
            /// <summary>
            /// Every scalar amount is unconditional, so all fourteen are written. Only the two
            /// payment schedules drop out, when they are null.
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
                /// Set ScheduleIT1 to null to omit it; an instance with an empty TaxPayments list
                /// is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                /// <summary>
                /// Wraps the payment list in a TaxPayment1 object, so the JSON nests
                /// TaxPayment1.TaxPayments. Total is not summed from the rows.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public long Total { get; set; }
                    public class TaxPayment1Json
                    {
                        /// <summary>
                        /// Has no NullValueHandling attribute, so a null list here follows the
                        /// serializer's general null setting.
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                /// <summary>
                /// Same shape as ScheduleIT1Json under the key TaxPayment2, and it reuses
                /// TaxPaymentsJson for its rows.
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
                /// Row type shared by both schedules. With default settings the key is written as
                /// the lower-case slno, and rows are not numbered automatically, so the caller must
                /// set it.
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
                /// Four income heads and a Total that is stored as set, not added up here.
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
            /// Date and Place are declared after the nested class but are members of
            /// VerificationJson, so they sit beside Declaration in the output.
            /// </summary>
            public class VerificationJson
            {
                public DeclarationJson Declaration { get; set; }
                public class DeclarationJson
                {
                    /// <summary>
                    /// All four are strings written as set, with no ShouldSerialize checks.
                    /// </summary>
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                    public string Capacity { get; set; }
                }
                /// <summary>
                /// A plain string, so the date format written is whatever the caller supplies.
                /// </summary>
                public string Date { get; set; }
                public string Place { get; set; }
            }
        }
    }
}
