// Nested classes that ITR5U_24MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                // Taken from ITR5_24MainJson (ITR5_24MainJson.10.cs), the nearest year that declares it.
                /// <summary>
                /// No ShouldSerialize methods here, so PinCode is written even when 0, unlike the
                /// other address classes.
                /// </summary>
                public class AddressDetail80GJson
                {
                    /// <summary>
                    /// With no JsonProperty settings on this class, an unset AddrDetail,
                    /// CityOrTownOrDistrict or StateCode is written as a JSON null instead of being
                    /// left out.
                    /// </summary>
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// When reading, a JSON object without a PinCode key leaves PinCode at 0, and
                    /// that 0 is then written back out.
                    /// </summary>
                    public long PinCode { get; set; }
                }
                // Taken from ITR5_24MainJson (ITR5_24MainJson.10.cs), the nearest year that declares it.
                public class OthersIncJson
                {
                    /// <summary>
                    /// OthersIncDtls has no NullValueHandling, so a null list is written as
                    /// "OthersIncDtls": null. A list that is set but empty is written as [].
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    /// <summary>
                    /// Each entry decides for itself whether NatureExempt appears. OthNatOfInc and
                    /// OthAmount have no rule, so they appear in every entry.
                    /// </summary>
                    public class OthersIncDtlsJson
                    {
                        public string NatureExempt { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by the pattern ShouldSerialize plus
                        /// the property name and calls it before writing NatureExempt. Renaming the
                        /// property or the method without the other silently drops the rule. Null
                        /// and "" return false, so the key is left out. A string of spaces returns
                        /// true and is written. The method only affects writing: reading a JSON
                        /// object that has no NatureExempt key leaves the property null.
                        /// </summary>
                        public bool ShouldSerializeNatureExempt()
                        {
                            if (String.IsNullOrEmpty(NatureExempt))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Example: an entry with only OthAmount = 500 set serializes to
                        /// OthNatOfInc null and OthAmount 500, with no NatureExempt key.
                        /// </summary>
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.13.cs), the nearest year that declares it.
                /// <summary>
                /// Updated-return figures; all the long amounts here are always written, with 0
                /// when unset.
                /// </summary>
                public class PartB_ATIJson
                {
                    /// <summary>
                    /// HeadOfInc has no NullValueHandling, so it is written as null when unset.
                    /// ScheduleIT1 and ScheduleIT2 below are left out instead.
                    /// </summary>
                    public HeadOfIncJson HeadOfInc { get; set; }
                    /// <summary>
                    /// These amounts are stored exactly as assigned. PartB_ATIJson is not partial
                    /// and has no methods, so no total such as TotRefund or NetPayable is ever
                    /// derived from the others here; each must be set explicitly.
                    /// </summary>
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
                    /// With NullValueHandling.Ignore, an unset ScheduleIT1 is omitted from the
                    /// output entirely. A set ScheduleIT1 is written even when its payment list is
                    /// empty. When reading, a JSON null for this key leaves the property as it was.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT1Json ScheduleIT1 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT2Json ScheduleIT2 { get; set; }

                    #region ChildClasses
                    public class ScheduleIT1Json
                    {
                        /// <summary>
                        /// TaxPayment1 has no null rule. A ScheduleIT1Json created without it is
                        /// written with "TaxPayment1": null next to Total.
                        /// </summary>
                        public TaxPayment1Json TaxPayment1 { get; set; }
                        /// <summary>
                        /// Total is not computed from the TaxPayments list, so it has to be kept in
                        /// step when entries change. It is written as 0 when unset.
                        /// </summary>
                        public long Total { get; set; }

                        public class TaxPayment1Json
                        {
                            /// <summary>
                            /// TaxPayment1Json and TaxPayment2Json both hold lists of the same
                            /// TaxPaymentsJson type, so a change to that class alters the JSON of
                            /// both schedules. A null list here is written as null.
                            /// </summary>
                            public List<TaxPaymentsJson> TaxPayments { get; set; }
                        }
                    }
                    public class ScheduleIT2Json
                    {
                        /// <summary>
                        /// ScheduleIT2Json matches ScheduleIT1Json field for field; only the
                        /// wrapper key, TaxPayment2, differs in the output.
                        /// </summary>
                        public TaxPayment2Json TaxPayment2 { get; set; }
                        public long Total { get; set; }

                        public class TaxPayment2Json
                        {
                            public List<TaxPaymentsJson> TaxPayments { get; set; }
                        }
                    }
                    /// <summary>
                    /// TaxPaymentsJson is the entry type shared by both schedules above. It is a
                    /// separate type from ScheduleITJson.TaxPaymentJson: it has slno and lacks
                    /// PaymentType, so the two produce different JSON shapes and cannot be swapped.
                    /// </summary>
                    public class TaxPaymentsJson
                    {
                        /// <summary>
                        /// slno has no skip rule and is written for every entry, 0 included, so
                        /// rows that need numbering must have it set.
                        /// </summary>
                        public long slno { get; set; }
                        public string BSRCode { get; set; }

                        /// <summary>
                        /// DateDep is a plain string. No date type or format is applied, so
                        /// whatever text is assigned is what gets written.
                        /// </summary>
                        public string DateDep { get; set; }

                        public long SrlNoOfChaln { get; set; }

                        public long Amt { get; set; }
                    }
                    public class HeadOfIncJson
                    {
                        /// <summary>
                        /// HeadOfIncJson holds values only and is not partial, so Total is never
                        /// computed from the four income fields. For example, 100, 200, 0 and 50
                        /// are written alongside whatever Total was assigned; it is 350 only if set
                        /// to 350.
                        /// </summary>
                        public long IncomeFromHP { get; set; }
                        public long IncomeFromBP { get; set; }
                        public long IncomeFromCG { get; set; }
                        public long IncomeFromOS { get; set; }
                        public long Total { get; set; }
                    }
                    #endregion ChildClasses
                }
                // Taken from ITR5_24MainJson (ITR5_24MainJson.10.cs), the nearest year that declares it.
                public partial class PartB_TIJson
                {
                    public partial class CapGainJson
                    {
                        /// <summary>
                        /// LongTerm is written as null when unset. Its counterpart property,
                        /// ShortTerm, is declared in the later CapGainJson block, not next to it.
                        /// </summary>
                        public LongTermJson LongTerm { get; set; }
                        /// <summary>
                        /// ShortTermLongTermTotal and TotalCapGains are stored values, not sums of
                        /// the ShortTerm and LongTerm objects. They can disagree with those objects
                        /// unless all are set together.
                        /// </summary>
                        public long ShortTermLongTermTotal { get; set; }
                        public long CapGains30Per115BBH { get; set; }
                        public long TotalCapGains { get; set; }


                        public class ShortTermJson
                        {
                            /// <summary>
                            /// The three short-term rate buckets, the DTAA bucket and
                            /// TotalShortTerm are independent longs. Each is always written, 0
                            /// included.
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
                            /// LongTermJson follows the same pattern as ShortTermJson:
                            /// TotalLongTerm is a stored value, not the sum of the three buckets
                            /// above it.
                            /// </summary>
                            public long LongTerm10Per { get; set; }
                            public long LongTerm20Per { get; set; }
                            public long LongTermSplRateDTAA { get; set; }
                            public long TotalLongTerm { get; set; }
                        }
                    }

                    public class IncFromOSJson
                    {
                        /// <summary>
                        /// All four IncFromOSJson amounts are always written. TotIncFromOS is not
                        /// derived from the other three.
                        /// </summary>
                        public long OtherSrcThanOwnRaceHorse { get; set; }
                        public long IncChargblSplRate { get; set; }
                        public long FromOwnRaceHorse { get; set; }
                        public long TotIncFromOS { get; set; }
                    }

                    public class DeductionsUndSchVIADtlJson
                    {
                        /// <summary>
                        /// TotDeductUndSchVIA is held separately from PartBchapterVIA and
                        /// PartCchapterVIA; nothing here adds the two together.
                        /// </summary>
                        public long PartBchapterVIA { get; set; }
                        public long PartCchapterVIA { get; set; }
                        public long TotDeductUndSchVIA { get; set; }
                    }
                }
                // Taken from ITR5_24MainJson (ITR5_24MainJson.10.cs), the nearest year that declares it.
                public class PartB_TTIJson
                {
                    /// <summary>
                    /// ComputationOfTaxLiability, TaxPaid and Refund have no null rule and are
                    /// written as null when unset. AssetOutsideIndiaFlg is likewise written as null
                    /// if it is not set.
                    /// </summary>
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                    public TaxPaidJson TaxPaid { get; set; }
                    public RefundJSon Refund { get; set; }
                    public string AssetOutsideIndiaFlg { get; set; }

                    public class ComputationOfTaxLiabilityJson
                    {
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                        public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                        public long GrossTaxPayable { get; set; }
                        /// <summary>
                        /// GrossTaxPay and TaxRelief, further down, are the only sub-objects of
                        /// ComputationOfTaxLiabilityJson that are omitted when null.
                        /// TaxPayableOnDeemedTI, TaxPayableOnTI and IntrstPay are written as null
                        /// instead.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }
                        /// <summary>
                        /// CreditUS115JD and TaxPaidUnderCredit sit between the two optional
                        /// objects but are always written, so when unset they show as 0 rather than
                        /// missing.
                        /// </summary>
                        public long CreditUS115JD { get; set; }
                        public long TaxPaidUnderCredit { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }
                        public long NetTaxLiability { get; set; }
                        public IntrstPayJson IntrstPay { get; set; }
                        /// <summary>
                        /// AggregateTaxInterestLiability, like GrossTaxPayable and NetTaxLiability,
                        /// is a stored figure. No member of this class combines TaxPayableOnTI,
                        /// TaxRelief or IntrstPay to produce it.
                        /// </summary>
                        public long AggregateTaxInterestLiability { get; set; }

                        public class TaxPayableOnDeemedTIJson
                        {
                            public long TaxDeemedTISec115JC { get; set; }
                            public long Surcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long TotalTax { get; set; }
                        }
                        public class TaxPayableOnTIJson
                        {
                            /// <summary>
                            /// Each of the eleven amounts in TaxPayableOnTIJson is always written,
                            /// 0 when unset. TotalSurcharge and GrossTaxLiability are not computed
                            /// from the surcharge and tax fields around them.
                            /// </summary>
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
                        public class TaxReliefJson
                        {
                            /// <summary>
                            /// TotTaxRelief is held separately from Section90 and Section91. For
                            /// example, values of 300 and 200 leave TotTaxRelief at 0 unless 500 is
                            /// assigned to it.
                            /// </summary>
                            public long Section90 { get; set; }
                            public long Section91 { get; set; }
                            public long TotTaxRelief { get; set; }
                        }
                        public class IntrstPayJson
                        {
                            /// <summary>
                            /// TotalIntrstPay is stored, not summed from the three interest amounts
                            /// and LateFilingFee234F. All five are always written.
                            /// </summary>
                            public long IntrstPayUs234A { get; set; }
                            public long IntrstPayUs234B { get; set; }
                            public long IntrstPayUs234C { get; set; }
                            public long LateFilingFee234F { get; set; }
                            public long TotalIntrstPay { get; set; }
                        }
                        public class GrossTaxPayJSon
                        {
                            /// <summary>
                            /// TaxInc17 and TaxDeferred17 are only reached when GrossTaxPay is set;
                            /// in that case both are written, 0 included.
                            /// </summary>
                            public long TaxInc17 { get; set; }
                            public long TaxDeferred17 { get; set; }
                        }

                    }

                    public class TaxPaidJson
                    {
                        /// <summary>
                        /// TaxesPaid is written as null when unset. The four long fields of
                        /// TaxPaidJson are always written.
                        /// </summary>
                        public TaxesPaidJson TaxesPaid { get; set; }
                        public long BalTaxPayable { get; set; }
                        public long NetTaxPayable115TD { get; set; }
                        public long TaxPayable115TD { get; set; }
                        public long NetRefundAdjust { get; set; }

                        public class TaxesPaidJson
                        {
                            /// <summary>
                            /// TotalTaxesPaid is not derived from AdvanceTax, TDS, TCS and
                            /// SelfAssessmentTax; every one of the five is written as assigned.
                            /// </summary>
                            public long AdvanceTax { get; set; }
                            public long TDS { get; set; }
                            public long TCS { get; set; }
                            public long SelfAssessmentTax { get; set; }
                            public long TotalTaxesPaid { get; set; }
                        }
                    }

                    public class RefundJSon
                    {
                        /// <summary>
                        /// RefundDue is always written, 0 when unset, while BankAccountDtls is
                        /// dropped entirely when it is null.
                        /// </summary>
                        public long RefundDue { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }

                        public class BankAccountDtlsJson
                        {
                            /// <summary>
                            /// BankDtlsFlag has no skip rule and is written as null if unset. The
                            /// two lists below are omitted when null, but a set, empty list is
                            /// still written as [].
                            /// </summary>
                            public string BankDtlsFlag { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                            public class AddtnlBankDetailsJson
                            {
                                /// <summary>
                                /// Bank entries are written field by field, with null for any unset
                                /// string. Nothing here checks the format of the code, name, number
                                /// or type text.
                                /// </summary>
                                public string IFSCCode { get; set; }
                                public string BankName { get; set; }
                                public string BankAccountNo { get; set; }
                                public string AccountType { get; set; }
                            }
							public class ForeignBankDetailsJson
							{
								/// <summary>
								/// ForeignBankDetailsJson behaves the same way: each unset string
								/// appears as null in the entry.
								/// </summary>
								public string SWIFTCode { get; set; }
								public string BankName { get; set; }
								public string CountryCode { get; set; }
								public string IBAN { get; set; }
							}
						}

                    }
                }
                // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the nearest year that declares it.
                public class ScheduleGSTJson
                {
                    /// <summary>
                    /// TurnoverGrsRcptForGSTIN has no NullValueHandling, so an unset list is
                    /// written as null. Each entry writes GSTINNo (null if unset) and
                    /// AmtTurnGrossRcptGSTIN (0 if unset).
                    /// </summary>
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        public string GSTINNo { get; set; }
                        public long AmtTurnGrossRcptGSTIN { get; set; }
                    }
                }
                // Taken from ITR5_24MainJson (ITR5_24MainJson.10.cs), the nearest year that declares it.
                public class ScheduleITJson
                {
                    /// <summary>
                    /// TaxPayment is left out when null. TotalTaxPayments below is always written
                    /// and is not summed from the list.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }
                    public long TotalTaxPayments { get; set; }

                    public class TaxPaymentJson
                    {
                        /// <summary>
                        /// BSRCode, DateDep, SrlNoOfChaln and Amt have no skip rule; an unset
                        /// string shows as null and an unset amount as 0.
                        /// </summary>
                        public string BSRCode { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }

                        public string PaymentType { get; set; }

                        
                        /// <summary>
                        /// PaymentType is omitted when it is null or "" and written otherwise. For
                        /// example, PaymentType = "" yields an entry with only BSRCode, DateDep,
                        /// SrlNoOfChaln and Amt.
                        /// </summary>
                        public bool ShouldSerializePaymentType() 
                        {
                            if (String.IsNullOrEmpty(PaymentType))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                // Taken from ITR5_24MainJson (ITR5_24MainJson.10.cs), the nearest year that declares it.
                public class ScheduleTCSJson
                {
                    /// <summary>
                    /// TCSDetails is left out when null. TotalSchTCS is always written and does not
                    /// depend on the entries.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }
                    public long TotalSchTCS { get; set; }

                    public class TCSDetailsJson
                    {
                        /// <summary>
                        /// EmployerOrDeductorOrCollectDetl, TCSCurrFYDtls and
                        /// TCSClaimedThisYearDtls have no null rule and are written as null when
                        /// unset.
                        /// </summary>
                        public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                        /// <summary>
                        /// DeductedYr is an int here but a long in the TDS2 and TDS3 entries, so
                        /// the same key has a narrower range in this schedule.
                        /// </summary>
                        public int DeductedYr { get; set; }
                        /// <summary>
                        /// The test here is DeductedYr &gt; 0, so both 0 and negative values are
                        /// omitted. The TDS2 and TDS3 entries use != 0 instead. For example,
                        /// DeductedYr = -1 is left out here but would be written there.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr > 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// BroughtFwdTCSAmt and AmtCarriedFwd are always written, 0 included. This
                        /// differs from BroughtFwdTDSAmt in the TDS3 entries, which is skipped at
                        /// 0.
                        /// </summary>
                        public long BroughtFwdTCSAmt { get; set; }
                        public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                        public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                        public long AmtCarriedFwd { get; set; }

                        public class EmployerOrDeductorOrCollectDetlJson
                        {
                            /// <summary>
                            /// TCSCreditName and TAN are written as null when unset; only
                            /// PANofOtherPerson has a skip rule.
                            /// </summary>
                            public string TCSCreditName { get; set; }
                            public string TAN { get; set; }
                            public string PANofOtherPerson { get; set; }
                            /// <summary>
                            /// Null or "" hides the PANofOtherPerson key. Any other string,
                            /// including spaces, is written.
                            /// </summary>
                            public bool ShouldSerializePANofOtherPerson()
                            {
                                if (String.IsNullOrEmpty(PANofOtherPerson))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        public class TCSCurrFYDtlsJson
                        {
                            /// <summary>
                            /// Both amounts here are plain longs. The name TCSAmtCollOthrHands
                            /// appears again in TCSClaimedThisYearDtlsJson as an object, so the
                            /// same JSON key holds a number in one place and an object in the
                            /// other.
                            /// </summary>
                            public long TCSAmtCollOwnHands { get; set; }
                            public long TCSAmtCollOthrHands { get; set; }
                        }
                        public class TCSClaimedThisYearDtlsJson
                        {
                            /// <summary>
                            /// TCSAmtCollOwnHands is a plain amount here too. TCSAmtCollOthrHands
                            /// is the nested object below and is written as null when unset.
                            /// </summary>
                            public long TCSAmtCollOwnHands { get; set; }
                            public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                            public class TCSAmtCollOthrHandsJson
                            {
                                public long TaxClaimedTCS { get; set; }
                                public string PANOfOthrPrsn { get; set; }

                                /// <summary>
                                /// The condition is written in negated form, but the outcome
                                /// matches the other PAN rules: null or "" leaves PANOfOthrPrsn
                                /// out, and anything else writes it. TaxClaimedTCS is always
                                /// written.
                                /// </summary>
                                public bool ShouldSerializePANOfOthrPrsn()
                                {
                                    if (!String.IsNullOrEmpty(PANOfOthrPrsn) )
                                        return true;
                                    else
                                        return false;
                                }
                            }
                        }
                    }
                }
                // Taken from ITR5_24MainJson (ITR5_24MainJson.10.cs), the nearest year that declares it.
                public class ScheduleTDS2Json
                {
                    /// <summary>
                    /// TDSOthThanSalaryDtls is left out when null. By contrast,
                    /// TDS3onOthThanSalDtls in ScheduleTDS3Json is written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                    public long TotalTDSonOthThanSals { get; set; }

                    public class TDSOthThanSalaryDtlsJson
                    {
                        /// <summary>
                        /// TDSCreditName and TANOfDeductor have no skip rule and appear as null
                        /// when unset.
                        /// </summary>
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Null or "" omits PANofOtherPerson. The same rule is repeated below for
                        /// AadhaarOfOtherPerson and HeadOfIncome, and each is checked on its own.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (String.IsNullOrEmpty(PANofOtherPerson))
                                return false;
                            else
                                return true;
                        }

                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (String.IsNullOrEmpty(AadhaarOfOtherPerson))
                                return false;
                            else
                                return true;
                        }
                        public string TANOfDeductor { get; set; }
                        public long DeductedYr { get; set; }
                        /// <summary>
                        /// Unlike the TCS rule, != 0 writes negative years; only exactly 0 is left
                        /// out.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// BroughtFwdTDSAmt has no ShouldSerialize method in this entry, so 0 is
                        /// written here. The TDS3 entry omits the key at 0.
                        /// </summary>
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// TaxDeductCreditDtls carries no null rule and is written as null when
                        /// unset.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        /// <summary>
                        /// GrossAmount is left out only when it is exactly 0; negative amounts are
                        /// written.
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
                            if (String.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// AmtCarriedFwd is always written, 0 included. It is not computed from
                        /// BroughtFwdTDSAmt or any other amount.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                    }
                }
                // Taken from ITR5_24MainJson (ITR5_24MainJson.10.cs), the nearest year that declares it.
                public class ScheduleTDS3Json
                {
                    /// <summary>
                    /// TDS3onOthThanSalDtls has no NullValueHandling, so an unset list is written
                    /// as null. TotalTDS3OnOthThanSal is always written.
                    /// </summary>
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                    public long TotalTDS3OnOthThanSal { get; set; }

                    public class TDS3onOthThanSalDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (String.IsNullOrEmpty(PANofOtherPerson))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (String.IsNullOrEmpty(AadhaarOfOtherPerson))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// PANOfBuyerTenant has no skip rule and is written as null when unset.
                        /// AadhaarOfBuyerTenant, just after it, is left out when null or "".
                        /// </summary>
                        public string PANOfBuyerTenant { get; set; }
                        public string AadhaarOfBuyerTenant { get; set; }
                        public bool ShouldSerializeAadhaarOfBuyerTenant()
                        {
                            if (String.IsNullOrEmpty(AadhaarOfBuyerTenant))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// DeductedYr uses the same != 0 rule as the TDS2 entry, so negative values
                        /// are written.
                        /// </summary>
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
                        /// This entry adds a 0 skip that the TDS2 entry lacks. For example,
                        /// BroughtFwdTDSAmt = 0 drops the key here but writes 0 in TDS2.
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
                            if (String.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// As in TDS2, AmtCarriedFwd is always written and stands apart from the
                        /// other amounts.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                    }
                }
                // Taken from ITR5_24MainJson (ITR5_24MainJson.10.cs), the nearest year that declares it.
                public class VerificationJson
                {
                    /// <summary>
                    /// Declaration is written as null when unset. Inside it, every field is a
                    /// string with no skip rule, so each unset one appears as null.
                    /// </summary>
                    public DeclarationJSon Declaration { get; set; }

                    public class DeclarationJSon
                    {
                        public string AssesseeVerName { get; set; }
                        public string FatherName { get; set; }
                        public string AssesseeVerPAN { get; set; }
                        public string Capacity { get; set; }
                        public string Place { get; set; }
                        /// <summary>
                        /// Date is plain text; no date format is applied or checked.
                        /// </summary>
                        public string Date { get; set; }
                    }
                }
                partial class ScheduleFAJson
                {
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the nearest year that declares it.
                    public class DetailsOfOthSourcesIncOutsideIndiaJson
                    {
                        /// <summary>
                        /// The location and party strings are always written, null when unset. Only
                        /// the income amounts, IncOfferedSch and IncOfferedSchNo have skip rules.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NameOfPerson { get; set; }
                        public string AddressOfPerson { get; set; }
                        public long IncDerived { get; set; }
                        /// <summary>
                        /// The != 0 test leaves IncDerived out only at exactly 0. IncOfferedAmt
                        /// below follows the same rule.
                        /// </summary>
                        public bool ShouldSerializeIncDerived()
                        {
                            if (IncDerived != 0)
                                return true;
                            else
                                return false;
                        }
                        public string NatureOfInc { get; set; }
                        /// <summary>
                        /// NatureOfInc and IncDrvTaxFlag carry no rule, so a reader sees both keys
                        /// even when they are null.
                        /// </summary>
                        public string IncDrvTaxFlag { get; set; }
                        public long IncOfferedAmt { get; set; }
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// IncOfferedSch and IncOfferedSchNo are each dropped when null or "". They
                        /// are checked separately, so one can appear without the other.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            else
                                return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            else
                                return true;
                        }
                    }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the nearest year that declares it.
                    public class DetailsOfTrustOutIndiaTrusteeJson
                    {
                        /// <summary>
                        /// The string fields from CountryName through IncDrvTaxFlag have no skip
                        /// rule and are written as null when unset. DateHeld is plain text with no
                        /// format check.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NameOfTrust { get; set; }
                        public string AddressOfTrust { get; set; }
                        public string NameOfOtherTrustees { get; set; }
                        public string AddressOfOtherTrustees { get; set; }
                        public string NameOfSettlor { get; set; }
                        public string AddressOfSettlor { get; set; }
                        public string NameOfBeneficiaries { get; set; }
                        public string AddressOfBeneficiaries { get; set; }
                        public string DateHeld { get; set; }
                        public string IncDrvTaxFlag { get; set; }
                        public long IncDrvFromTrust { get; set; }
                        /// <summary>
                        /// IncDrvFromTrust and IncOfferedAmt are left out at exactly 0 and written
                        /// for any other value, negatives included.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust()
                        {
                            if (IncDrvFromTrust != 0)
                                return true;
                            else
                                return false;
                        }
                        public long IncOfferedAmt { get; set; }
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// IncOfferedSch and IncOfferedSchNo use the same independent null-or-empty
                        /// rules as in DetailsOfOthSourcesIncOutsideIndiaJson.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            else
                                return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                partial class ScheduleFAJson
                {
                    partial class DetailsOfAccntsHvngSigningAuthJson
                    {
                        // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                        public string IncOfferedSchNo { get; set; }
                    }
                }
                partial class PartB_TIJson
                {
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long IncomeFromHP { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    /// <summary>
                    /// Nested sections in PartB_TIJson carry no NullValueHandling. An unset
                    /// ProfBusGain, CapGain, IncFromOS or DeductionsUndSchVIADtl is written as
                    /// null.
                    /// </summary>
                    public ProfBusGainJson ProfBusGain { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public CapGainJson CapGain { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public IncFromOSJson IncFromOS { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long TotalTI { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long CurrentYearLoss { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long BalanceAfterSetoffLosses { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long BroughtFwdLossesSetoff { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long GrossTotalIncome { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long IncChargeTaxSplRate111A112 { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long DeductionsUnder10Aor10AA { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long TotalIncome { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long IncChargeableTaxSplRates { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long AggregateIncome { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long LossesOfCurrentYearCarriedFwd { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public long DeemedTotIncSec115JC { get; set; }
                    // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                    public class ProfBusGainJson
                    {
                        /// <summary>
                        /// ProfBusGainJson amounts are always written, 0 included. TotProfBusGain
                        /// is a stored value, not the sum of the other four.
                        /// </summary>
                        public long ProfGainNoSpecBus { get; set; }
                        public long ProfGainSpecBus { get; set; }
                        public long ProfGainSpecifiedBus { get; set; }
                        public long IncChrgblTaxSplRate { get; set; }
                        public long TotProfBusGain { get; set; }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                partial class PartB_TIJson
                {
                    partial class CapGainJson
                    {
                        // Taken from ITR5_24MainJson (ITR5_24MainJson.9.cs), the same year's other return, which declares it.
                        /// <summary>
                        /// The ShortTerm sub-object has no skip rule either. When it is unset, it
                        /// is written as null.
                        /// </summary>
                        public ShortTermJson ShortTerm { get; set; }
                    }
                }
            }
        }
    }
}
