/*
 * Holds plain property classes that Newtonsoft.Json turns into JSON for ITR5 return data: the
 * foreign asset entries added to the partial ScheduleFAJson, the GST turnover list, the PartB_TI
 * and PartB_TTI income and tax figures, the tax payment, TDS and TCS schedules, and the
 * Declaration of VerificationJson. None of these classes computes, checks or links a value, so
 * code that fills them must set every figure and total itself before serializing. What reaches the
 * JSON is set by two rules: NullValueHandling.Ignore drops a marked property while it is null, and
 * a public ShouldSerializeX method drops property X when it returns false. Properties without
 * either rule are always written, with null or 0 as they stand.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleFAJson
                {
                    /// <summary>
                    /// NullValueHandling.Ignore leaves the key out only while this list is null; an
                    /// empty list is still written as [], so leave it null when there are no
                    /// entries.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }

                    /// <summary>
                    /// One foreign bank account entry. It has no ShouldSerialize methods, so every
                    /// property is written: a string left unset comes out as null and a long left
                    /// unset comes out as 0.
                    /// </summary>
                    public class DetailsForiegnBankJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string Bankname { get; set; }
                        public string AddressOfBank { get; set; }
                        public string ZipCode { get; set; }
                        public string ForeignAccountNumber { get; set; }
                        public string OwnerStatus { get; set; }
                        /// <summary>
                        /// Dates here are plain strings with no parsing or format check, so the
                        /// text is written exactly as it was set, and any required date format must
                        /// be applied before assignment.
                        /// </summary>
                        public string AccOpenDate { get; set; }
                        /// <summary>
                        /// Amounts are whole numbers in long, so any fractional part must be
                        /// rounded before assignment. Negative values are accepted and written
                        /// unchanged.
                        /// </summary>
                        public long PeakBalanceDuringYear { get; set; }
                        public long ClosingBalance { get; set; }
                        public long IntrstAccured { get; set; }

                    }

                    /// <summary>
                    /// One foreign custodial account entry. Each of its properties is always
                    /// written, and a missing value appears as null or 0 rather than as an absent
                    /// key.
                    /// </summary>
                    public class DtlsForeignCustodialAccJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string FinancialInstName { get; set; }
                        public string FinancialInstAddress { get; set; }
                        public string ZipCode { get; set; }
                        public string AccountNumber { get; set; }
                        public string Status { get; set; }
                        public string AccOpenDate { get; set; }
                        public long PeakBalanceDuringPeriod { get; set; }
                        public long ClosingBalance { get; set; }
                        /// <summary>
                        /// A gross amount of 0 is still written as 0 because this class has no
                        /// matching ShouldSerialize method. This differs from the entry classes
                        /// further down, which leave such amounts out.
                        /// </summary>
                        public long GrossAmtPaidCredited { get; set; }
                        public string NatureOfAmount { get; set; }

                    }

                    /// <summary>
                    /// One entry for an equity or debt interest held in a foreign entity. Every
                    /// property is always written, and the date is a free string like the other
                    /// dates in these classes.
                    /// </summary>
                    public class DtlsForeignEquityDebtInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string NameOfEntity { get; set; }
                        public string AddressOfEntity { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        public string InterestAcquiringDate { get; set; }
                        public long InitialValOfInvstmnt { get; set; }
                        public long PeakBalanceDuringPeriod { get; set; }
                        public long ClosingBalance { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }
                        public long TotGrossProceeds { get; set; }

                    }

                    /// <summary>
                    /// One entry for a foreign cash value or insurance contract. All eight
                    /// properties are always emitted, zeros and nulls included.
                    /// </summary>
                    public class DtlsForeignCashValueInsuranceJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string FinancialInstName { get; set; }
                        public string FinancialInstAddress { get; set; }
                        public string ZipCode { get; set; }
                        public string ContractDate { get; set; }
                        public long CashValOrSurrenderVal { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }

                    }

                    /// <summary>
                    /// One financial interest entry. NatureOfEntity is its only property that can
                    /// be left out; a property such as NatureOfInc is still written as null when
                    /// unset.
                    /// </summary>
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by its name, ShouldSerialize followed by the
                        /// property name, and calls it before writing NatureOfEntity. If the
                        /// property is renamed and this method is not, the key is silently written
                        /// again, null included.
                        /// </summary>
                        public bool ShouldSerializeNatureOfEntity()
                        {
                            // A null value and "" both return false, so either one drops the key.
                            // A value of only spaces is not empty, so it is written.
                            if (string.IsNullOrEmpty(NatureOfEntity))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Unlike NatureOfEntity above, this string has no suppression method and
                        /// is written as null when unset.
                        /// </summary>
                        public string NameOfEntity { get; set; }
                        public string AddressOfEntity { get; set; }
                        public string NatureOfInt { get; set; }
                        public string DateHeld { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncFromInt { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }

                    }

                    /// <summary>
                    /// One foreign immovable property entry. Only AddressOfProperty is conditional;
                    /// every other property is written on every entry.
                    /// </summary>
                    public class DetailsImmovablePropertyJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string ZipCode { get; set; }
                        public string AddressOfProperty { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so a property with no address produces no
                        /// AddressOfProperty key at all, rather than a null or an empty string.
                        /// </summary>
                        public bool ShouldSerializeAddressOfProperty()
                        {
                            if (string.IsNullOrEmpty(AddressOfProperty))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Ownership and the other strings that follow have no suppression method,
                        /// so each is written as null when not set.
                        /// </summary>
                        public string Ownership { get; set; }
                        public string DateOfAcq { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncDrvProperty { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }

                    }

                    /// <summary>
                    /// One entry for any other foreign asset. It has no conditional properties, so
                    /// its JSON always carries all twelve keys.
                    /// </summary>
                    public class DetailsOthAssetsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfAsset { get; set; }
                        public string Ownership { get; set; }
                        public string DateOfAcq { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncDrvAsset { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }

                    }

                    /// <summary>
                    /// One account over which signing authority is held. The three IncOffered
                    /// properties are written only when they carry a value, while the rest are
                    /// always present.
                    /// </summary>
                    public class DetailsOfAccntsHvngSigningAuthJson
                    {
                        public string NameOfInstitution { get; set; }
                        public string AddressOfInstitution { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string ZipCode { get; set; }
                        public string NameMentionedInAccnt { get; set; }
                        public string InstitutionAccountNumber { get; set; }
                        public long PeakBalanceOrInvestment { get; set; }
                        /// <summary>
                        /// This flag and IncAccuredInAcc are always written, even though the
                        /// IncOffered figures below can drop out. The classes do not tie the flag
                        /// to those figures, so the caller must keep them consistent.
                        /// </summary>
                        public string IncAccuredTaxFlag { get; set; }
                        public long IncAccuredInAcc { get; set; }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Only exactly 0 is suppressed. For example, IncOfferedAmt = 0 leaves the
                        /// key out, 2500 writes "IncOfferedAmt": 2500, and -10 is written too
                        /// because it is not 0.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so an unset schedule name produces no
                        /// IncOfferedSch key.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            else
                                return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Follows the same empty-string rule as IncOfferedSch. The amount,
                        /// schedule and schedule number are each checked on their own, so any one
                        /// of them can appear without the others.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// One entry for a trust outside India. All the name and address strings are
                    /// always written, while the income figures and the schedule fields below are
                    /// conditional.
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
                        public string DateHeld { get; set; }
                        /// <summary>
                        /// IncDrvTaxFlag is always written, but IncDrvFromTrust is dropped when it
                        /// is 0. A flag can therefore appear in the JSON without an amount beside
                        /// it.
                        /// </summary>
                        public string IncDrvTaxFlag { get; set; }
                        public long IncDrvFromTrust { get; set; }
                        /// <summary>
                        /// Suppresses the amount only when it equals 0. A trust with
                        /// IncDrvFromTrust = 0 produces JSON that has no IncDrvFromTrust key.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust()
                        {
                            if (IncDrvFromTrust != 0)
                                return true;
                            else
                                return false;
                        }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// This has the same zero rule as the amount above, but it is checked on
                        /// its own, so either amount can be present without the other.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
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
                    /// <summary>
                    /// One entry for income from other sources outside India. The entries are
                    /// written as the DetailsOfOthSourcesIncOutsideIndia list, which is dropped
                    /// entirely when null.
                    /// </summary>
                    public class DetailsOfOthSourcesIncOutsideIndiaJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string ZipCode { get; set; }
                        public string NameOfPerson { get; set; }
                        public string AddressOfPerson { get; set; }
                        public long IncDerived { get; set; }
                        /// <summary>
                        /// Suppresses IncDerived at exactly 0. NatureOfInc and IncDrvTaxFlag have
                        /// no such rule, so they stay in the output even when the amount is gone.
                        /// </summary>
                        public bool ShouldSerializeIncDerived()
                        {
                            if (IncDerived != 0)
                                return true;
                            else
                                return false;
                        }
                        public string NatureOfInc { get; set; }
                        public string IncDrvTaxFlag { get; set; }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Uses the same zero test as IncDerived. For example, IncDerived = 800 and
                        /// IncOfferedAmt = 0 write the first key and leave out the second.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// A null or "" schedule name is dropped. A value made only of spaces is
                        /// still written.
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

                /// <summary>
                /// Turnover per GST registration. The list has no NullValueHandling setting, so an
                /// unset TurnoverGrsRcptForGSTIN is written as null rather than left out, unless
                /// the serializer settings in use say otherwise.
                /// </summary>
                public class ScheduleGSTJson
                {
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        public string GSTINNo { get; set; }
                        /// <summary>
                        /// This is a non-nullable long, so an entry with no amount is written as 0.
                        /// </summary>
                        public long AmtTurnGrossRcptGSTIN { get; set; }
                    }
                }

                /// <summary>
                /// Income figures for the total income part of the return. Every long is always
                /// written and no property is computed, so the totals such as TotProfBusGain,
                /// TotalCapGains and TotalTI must be set by the caller to match their parts.
                /// </summary>
                public class PartB_TIJson
                {
                    public long IncomeFromHP { get; set; }
                    /// <summary>
                    /// Nested objects here have no null handling, so an unset ProfBusGain is
                    /// written as null rather than as an object full of zeros.
                    /// </summary>
                    public ProfBusGainJson ProfBusGain { get; set; }

                    public class ProfBusGainJson
                    {
                        public long ProfGainNoSpecBus { get; set; }
                        public long ProfGainSpecBus { get; set; }
                        public long ProfGainSpecifiedBus { get; set; }
                        public long IncChrgblTaxSplRate { get; set; }
                        /// <summary>
                        /// This is a stored value only. Nothing in this class adds the three profit
                        /// figures above, so a change to one of them does not update this total.
                        /// </summary>
                        public long TotProfBusGain { get; set; }
                    }

                    public CapGainJson CapGain { get; set; }

                    public class CapGainJson
                    {
                        /// <summary>
                        /// ShortTerm and LongTerm are separate objects, and either one can be null
                        /// and is then written as null. TotalCapGains is a separate long that is
                        /// not derived from them.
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
                        /// Setting ShortTerm.TotalShortTerm and LongTerm.TotalLongTerm does not
                        /// fill this field, so it stays 0 unless it is assigned directly.
                        /// </summary>
                        public long TotalCapGains { get; set; }
                    }

                    public IncFromOSJson IncFromOS { get; set; }

                    public class IncFromOSJson
                    {
                        public long OtherSrcThanOwnRaceHorse { get; set; }
                        public long IncChargblSplRate { get; set; }
                        public long FromOwnRaceHorse { get; set; }
                        /// <summary>
                        /// This is not derived from the three income figures above. If it is left
                        /// unset, it is written as 0 alongside non-zero parts.
                        /// </summary>
                        public long TotIncFromOS { get; set; }
                    }


                    /// <summary>
                    /// The long figures from here to DeemedTotIncSec115JC have no suppression, so a
                    /// 0 value always appears explicitly in the JSON.
                    /// </summary>
                    public long TotalTI { get; set; }
                    public long CurrentYearLoss { get; set; }
                    public long BalanceAfterSetoffLosses { get; set; }
                    public long BroughtFwdLossesSetoff { get; set; }
                    public long GrossTotalIncome { get; set; }
                    public long IncChargeTaxSplRate111A112 { get; set; }

                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }

                    /// <summary>
                    /// Deduction totals group. The two part figures and TotDeductUndSchVIA are
                    /// independent fields, with no sum enforced between them.
                    /// </summary>
                    public class DeductionsUndSchVIADtlJson
                    {
                        public long PartBchapterVIA { get; set; }
                        public long PartCchapterVIA { get; set; }
                        public long TotDeductUndSchVIA { get; set; }
                    }

                    public long IncNtFrmngPartOfTotalInc { get; set; }
                    public long DeductionsUnder10Aor10AA { get; set; }
                    public long IncInvstmntFundRefrd { get; set; }
                    public long IncBusTrustRefrd { get; set; }
                    /// <summary>
                    /// TotalIncome, AggregateIncome and the other results are stored as given.
                    /// These classes perform no arithmetic between any of these fields.
                    /// </summary>
                    public long TotalIncome { get; set; }
                    public long IncChargeableTaxSplRates { get; set; }
                    public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                    public long AggregateIncome { get; set; }
                    public long LossesOfCurrentYearCarriedFwd { get; set; }
                    public long DeemedTotIncSec115JC { get; set; }

                }

                /// <summary>
                /// Tax computation, taxes paid and refund part. It mixes always-written nested
                /// objects with a few NullValueHandling.Ignore members that disappear entirely when
                /// left null.
                /// </summary>
                public class PartB_TTIJson
                {
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                    public class ComputationOfTaxLiabilityJson
                    {
                        /// <summary>
                        /// Without null handling, an unset TaxPayableOnDeemedTI is written as null,
                        /// not left out.
                        /// </summary>
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }

                        public class TaxPayableOnDeemedTIJson
                        {
                            public long TaxDeemedTISec115JC { get; set; }
                            public long Surcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long TotalTax { get; set; }
                        }

                        /// <summary>
                        /// All eleven surcharge and liability figures are always written.
                        /// GrossTaxLiability is stored and not computed from the other ten.
                        /// </summary>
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

                        public long GrossTaxPayable { get; set; }

                        /// <summary>
                        /// GrossTaxPay is left out only while it is null. Once an object is
                        /// assigned, both of its longs are written even when they are 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }

                        public class GrossTaxPayJSon
                        {
                            public long TaxInc17 { get; set; }
                            public long TaxDeferred17 { get; set; }
                        }

                        public long CreditUS115JD { get; set; }
                        public long TaxPaidUnderCredit { get; set; }

                        /// <summary>
                        /// Assigning TaxRelief always writes Section90, Section91 and TotTaxRelief.
                        /// Leaving it null drops the whole TaxRelief key.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }

                        public class TaxReliefJson
                        {
                            public long Section90 { get; set; }
                            public long Section91 { get; set; }
                            public long TotTaxRelief { get; set; }
                        }

                        /// <summary>
                        /// NetTaxLiability sits beside the optional GrossTaxPay and TaxRelief
                        /// objects, but nothing here subtracts relief or credit from it; it holds
                        /// whatever value is set.
                        /// </summary>
                        public long NetTaxLiability { get; set; }

                        public IntrstPayJson IntrstPay { get; set; }
                        public class IntrstPayJson
                        {
                            public long IntrstPayUs234A { get; set; }
                            public long IntrstPayUs234B { get; set; }
                            public long IntrstPayUs234C { get; set; }
                            public long LateFilingFee234F { get; set; }
                            public long TotalIntrstPay { get; set; }
                        }

                        /// <summary>
                        /// AggregateTaxInterestLiability is a separate stored figure. It is not
                        /// derived from NetTaxLiability and IntrstPay.TotalIntrstPay.
                        /// </summary>
                        public long AggregateTaxInterestLiability { get; set; }
                    }

                    /// <summary>
                    /// TaxPaid has no null handling, so an unset TaxPaid is written as null.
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
                            /// <summary>
                            /// TotalTaxesPaid is stored on its own. It is not updated when
                            /// AdvanceTax, TDS, TCS or SelfAssessmentTax change.
                            /// </summary>
                            public long TotalTaxesPaid { get; set; }
                        }

                        /// <summary>
                        /// BalTaxPayable is a plain value that these classes do not compare against
                        /// the tax liability above.
                        /// </summary>
                        public long BalTaxPayable { get; set; }
                    }

                    /// <summary>
                    /// The refund object itself is always written, as null if unset. Only its bank
                    /// details inside can drop out.
                    /// </summary>
                    public RefundJSon Refund { get; set; }
                    public class RefundJSon
                    {
                        public long RefundDue { get; set; }

                        /// <summary>
                        /// A null BankAccountDtls drops the key. When it is set, BankDtlsFlag is
                        /// always written, and the two lists below each drop out separately when
                        /// null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }
                        public class BankAccountDtlsJson
                        {
                            public string BankDtlsFlag { get; set; }

                            /// <summary>
                            /// When set, this list is written even if it is empty, giving
                            /// "AddtnlBankDetails": []. Setting it to null leaves the key out.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }

                            public class AddtnlBankDetailsJson
                            {
                                public string IFSCCode { get; set; }
                                public string BankName { get; set; }
                                public string BankAccountNo { get; set; }
                                public string UseForRefund { get; set; }
                            }

                            /// <summary>
                            /// This list follows the same rule as AddtnlBankDetails: a null list
                            /// has no key, and an empty list is written as [].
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
                    /// This string has no suppression, so it is written as null when not set.
                    /// </summary>
                    public string AssetOutsideIndiaFlg { get; set; }


                }

                /// <summary>
                /// Tax payment schedule: a list of payment entries plus a stored total, with no
                /// check that TotalTaxPayments equals the sum of the Amt values.
                /// </summary>
                public class ScheduleITJson
                {
                    /// <summary>
                    /// A null list leaves out the TaxPayment key, while TotalTaxPayments is still
                    /// written, as 0 if unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }
                    public long TotalTaxPayments { get; set; }
                    public class TaxPaymentJson
                    {
                        public string BSRCode { get; set; }
                        public string DateDep { get; set; }
                        /// <summary>
                        /// This is held as a long, so any leading zeros a serial number might carry
                        /// are lost in the output.
                        /// </summary>
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }
                        public string PaymentType { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so a payment entry with no PaymentType has
                        /// no such key.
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

                /// <summary>
                /// TDS entries and their stored total. The list can be dropped when null, but
                /// TotalTDSonOthThanSals is always written.
                /// </summary>
                public class ScheduleTDS2Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                    public long TotalTDSonOthThanSals { get; set; }
                    public class TDSOthThanSalaryDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }

                        /// <summary>
                        /// Each of the two identity fields is checked on its own. An entry with
                        /// only AadhaarOfOtherPerson set writes that key and leaves out
                        /// PANofOtherPerson.
                        /// </summary>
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
                        /// TANOfDeductor has no suppression method and is written as null when not
                        /// set.
                        /// </summary>
                        public string TANOfDeductor { get; set; }
                        public long DeductedYr { get; set; }
                        /// <summary>
                        /// Suppresses DeductedYr at 0, so an entry whose year was never set has no
                        /// DeductedYr key rather than "DeductedYr": 0.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Unlike in ScheduleTDS3Json, this brought-forward amount has no
                        /// ShouldSerialize method here, so it is written even when it is 0.
                        /// </summary>
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// This nested object has no null handling, so an unset value is written as
                        /// "TaxDeductCreditDtls": null.
                        /// </summary>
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
                        /// <summary>
                        /// Returns false for null or "", so HeadOfIncome is dropped when not set.
                        /// </summary>
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// AmtCarriedFwd is always written, and nothing here derives it from the
                        /// brought-forward or claimed amounts.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                    }
                }
                /// <summary>
                /// Has the same shape as ScheduleTDS2Json with buyer or tenant identity fields
                /// added, but its list has no NullValueHandling setting, so a null
                /// TDS3onOthThanSalDtls is written as null.
                /// </summary>
                public class ScheduleTDS3Json
                {
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                    public long TotalTDS3OnOthThanSal { get; set; }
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
                        //PAN of Property Buyer / Tenant
                        public string PANOfBuyerTenant { get; set; }
                        //Aadhaar of Property Buyer / Tenant
                        public string AadhaarOfBuyerTenant { get; set; }

                        /// <summary>
                        /// Only the Aadhaar buyer field is conditional. PANOfBuyerTenant above has
                        /// no ShouldSerialize method, so it is written as null when unset.
                        /// </summary>
                        public bool ShouldSerializeAadhaarOfBuyerTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Suppresses DeductedYr at 0. An entry with DeductedYr = 0 omits the key,
                        /// and any non-zero year is written.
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
                        /// Here a brought-forward amount of 0 is left out, whereas the same
                        /// property in ScheduleTDS2Json is always written.
                        /// </summary>
                        public bool ShouldSerializeBroughtFwdTDSAmt()
                        {
                            if (BroughtFwdTDSAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// This object is written as null when unset, since no null handling is set
                        /// on it.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                        public long GrossAmount { get; set; }

                        /// <summary>
                        /// Suppresses GrossAmount only at exactly 0, the same zero rule used for
                        /// DeductedYr above.
                        /// </summary>
                        public bool ShouldSerializeGrossAmount()
                        {
                            if (GrossAmount != 0)
                                return true;
                            else
                                return false;
                        }
                        //Head of Income
                        public string HeadOfIncome { get; set; }

                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// AmtCarriedFwd has no suppression and is always present, 0 included.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                    }
                }

                /// <summary>
                /// TCS entries with a stored total. The list is dropped when null, and TotalSchTCS
                /// is always written.
                /// </summary>
                public class ScheduleTCSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }
                    public long TotalSchTCS { get; set; }
                    public class TCSDetailsJson
                    {
                        /// <summary>
                        /// This nested object is written as null when unset, because it has no null
                        /// handling.
                        /// </summary>
                        public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                        //Deducted Year
                        public long DeductedYr { get; set; }

                        /// <summary>
                        /// Suppresses DeductedYr at 0, so an unset year has no DeductedYr key.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Follows the same zero rule as DeductedYr. For example, BroughtFwdTCSAmt
                        /// = 0 leaves this key out, while 1200 writes it.
                        /// </summary>
                        public long BroughtFwdTCSAmt { get; set; }

                        public bool ShouldSerializeBroughtFwdTCSAmt()
                        {
                            if (BroughtFwdTCSAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// These three amounts have no suppression and are always written. Nothing
                        /// here checks that the amount claimed plus the amount carried forward
                        /// matches TotalTCS.
                        /// </summary>
                        public long TotalTCS { get; set; }
                        public long AmtTCSClaimedThisYear { get; set; }
                        public long AmtCarriedFwd { get; set; }
                    }
                }

                public partial class VerificationJson
                {
                    /// <summary>
                    /// Adds Declaration to the partial VerificationJson. It has no null handling,
                    /// so an unset Declaration is written as null.
                    /// </summary>
                    public DeclarationJSon Declaration { get; set; }
                }
            }
        }
    }
}
