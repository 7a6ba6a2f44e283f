/*
 * Nested data classes that Newtonsoft.Json reads from and writes to JSON. Each nested class
 * becomes one JSON object, and each List property becomes a JSON array. Two mechanisms shape the
 * output. Properties marked NullValueHandling.Ignore are left out when their reference is null.
 * ShouldSerializeX methods, which Json.NET finds by naming convention and calls for each object
 * while writing, drop a property when it holds 0 or an empty string. Neither mechanism affects
 * reading: a key missing from input JSON leaves the property at its default of 0 or null. Nothing
 * here computes or checks totals, so every total property carries whatever the caller assigned
 * before serializing.
 */
using System;
using System.Collections.Generic;

using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR2UMainJson
    {
        public partial class ITRJson
    {
        public partial class ScheduleFAJson
        {
            /// <summary>
            /// An entry with no ShouldSerialize methods and no ignore attributes, so every property
            /// is written on each serialization. Zero amounts appear as 0, and under default
            /// serializer settings unset strings appear as null.
            /// </summary>
            public class DetailsFinancialInterestJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string NatureOfInt { get; set; }
                /// <summary>
                /// The date is held as a plain string and written exactly as assigned. No format is
                /// parsed, checked or applied in this class.
                /// </summary>
                public string DateHeld { get; set; }
                /// <summary>
                /// Amounts are whole numbers in long, so any fractional value has to be rounded by
                /// whoever fills the object before it is assigned.
                /// </summary>
                public long TotalInvestment { get; set; }
                public long IncFromInt { get; set; }
                public string NatureOfInc { get; set; }
                /// <summary>
                /// IncTaxAmt is written even when 0, unlike the similarly named offered-income
                /// amounts in the classes further down, which are skipped at 0.
                /// </summary>
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }
            /// <summary>
            /// Same all-written shape as the financial-interest entry. AddressOfProperty, Ownership
            /// and DateOfAcq stand in for the entity fields, and IncDrvProperty stands in for
            /// IncFromInt.
            /// </summary>
            public class DetailsImmovablePropertyJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string AddressOfProperty { get; set; }
                public string Ownership { get; set; }
                public string DateOfAcq { get; set; }
                public long TotalInvestment { get; set; }
                /// <summary>
                /// Written even when 0, because this class defines no ShouldSerializeIncDrvProperty
                /// method.
                /// </summary>
                public long IncDrvProperty { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }

            }
            /// <summary>
            /// Third all-written entry of the same pattern, with NatureOfAsset and IncDrvAsset as
            /// its distinguishing fields.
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
            /// Unlike the three entries above, this one drops some optional values. IncAccuredInAcc
            /// and IncOfferedAmt are skipped when 0, and IncOfferedSchNo when null or empty.
            /// IncOfferedSch has no such method and is always written.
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
                /// <summary>
                /// The peak balance is always written, even at 0, because it has no ShouldSerialize
                /// guard.
                /// </summary>
                public long PeakBalanceOrInvestment { get; set; }
                /// <summary>
                /// The flag is written as assigned. Nothing in this class ties whether the amounts
                /// below appear to the flag's value.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                /// <summary>
                /// Json.NET matches this method to IncAccuredInAcc by name. Any nonzero value,
                /// negatives included, is written, and exactly 0 removes the key: 5000 gives
                /// "IncAccuredInAcc": 5000, while 0 gives no key at all.
                /// </summary>
                public Boolean ShouldSerializeIncAccuredInAcc()
                {
                    if (IncAccuredInAcc != 0)
                        return true;
                    else
                        return false;
                }
                public long IncOfferedAmt { get; set; }
                /// <summary>
                /// Same zero test for IncOfferedAmt, so an amount left at its default of 0 never
                /// reaches the output.
                /// </summary>
                public Boolean ShouldSerializeIncOfferedAmt()
                {
                    if (IncOfferedAmt != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// No guard here, so under default settings a null IncOfferedSch is written as null
                /// even when the amount beside it was dropped.
                /// </summary>
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
                /// <summary>
                /// string.IsNullOrEmpty treats null and "" alike, so both drop the key. A string of
                /// spaces is not empty and is written.
                /// </summary>
                public Boolean ShouldSerializeIncOfferedSchNo()
                {
                    if (!string.IsNullOrEmpty(IncOfferedSchNo))
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Each name and address here is one free-text string and is written even when null.
            /// Only the four income fields at the end are conditional.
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
                /// The flag itself is always written, and its value does not decide whether the
                /// income fields below appear.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                /// <summary>
                /// Nonzero test, the same as for the amounts in the signing-authority entry: 0
                /// drops the key, and any other value is kept.
                /// </summary>
                public Boolean ShouldSerializeIncDrvFromTrust()
                {
                    if (IncDrvFromTrust != 0)
                        return true;
                    else
                        return false;
                }
                public long IncOfferedAmt { get; set; }
                /// <summary>
                /// Zero test for the offered amount, as in the other entries of this schedule.
                /// </summary>
                public Boolean ShouldSerializeIncOfferedAmt()
                {
                    if (IncOfferedAmt != 0)
                        return true;
                    else
                        return false;
                }
                public string IncOfferedSch { get; set; }
                /// <summary>
                /// Unlike the signing-authority entry, IncOfferedSch also has a guard here. So all
                /// three offered-income fields disappear together when they are left at their
                /// defaults.
                /// </summary>
                public Boolean ShouldSerializeIncOfferedSch()
                {
                    if (!string.IsNullOrEmpty(IncOfferedSch))
                        return true;
                    else
                        return false;
                }
                public string IncOfferedSchNo { get; set; }
                /// <summary>
                /// Null or empty drops the key, matching the guard on IncOfferedSch just above.
                /// </summary>
                public Boolean ShouldSerializeIncOfferedSchNo()
                {
                    if (!string.IsNullOrEmpty(IncOfferedSchNo))
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Same conditional tail as the trust entry, but the derived amount is IncDerived and
            /// the party is a single person's name and address.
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
                /// IncDerived is written only when nonzero, so an entry with no derived income has
                /// no such key.
                /// </summary>
                public Boolean ShouldSerializeIncDerived()
                {
                    if (IncDerived != 0)
                        return true;
                    else
                        return false;
                }
                public string NatureOfInc { get; set; }
                /// <summary>
                /// Unguarded flag that is always written, while the amount, schedule and schedule
                /// number after it can each be omitted independently.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncOfferedAmt { get; set; }
                public Boolean ShouldSerializeIncOfferedAmt()
                {
                    if (IncOfferedAmt != 0)
                        return true;
                    else
                        return false;
                }
                public string IncOfferedSch { get; set; }
                public Boolean ShouldSerializeIncOfferedSch()
                {
                    if (!string.IsNullOrEmpty(IncOfferedSch))
                        return true;
                    else
                        return false;
                }
                public string IncOfferedSchNo { get; set; }
                /// <summary>
                /// Null or empty drops the key. Together with the two guards above, an entry filled
                /// only with country, person and nature fields serializes without any
                /// offered-income keys.
                /// </summary>
                public Boolean ShouldSerializeIncOfferedSchNo()
                {
                    if (!string.IsNullOrEmpty(IncOfferedSchNo))
                        return true;
                    else
                        return false;
                }
            }

        }
        /// <summary>
        /// Holds one spouse's identity plus four blocks of the same Sch5AIncTypeJson shape. A block
        /// left null is omitted entirely, but a block filled with zeros is written with all four
        /// zero amounts.
        /// </summary>
        public class Schedule5A2014Json
        {
            public string NameOfSpouse { get; set; }
            /// <summary>
            /// The name and this identifier are always written, while the Aadhaar value next to
            /// them is optional.
            /// </summary>
            public string PANOfSpouse { get; set; }
            public string AadhaarOfSpouse { get; set; }
            /// <summary>
            /// An empty or null AadhaarOfSpouse removes the key instead of writing an empty value.
            /// </summary>
            public Boolean ShouldSerializeAadhaarOfSpouse()
            {
                if (!string.IsNullOrEmpty(AadhaarOfSpouse))
                    return true;
                else
                    return false;
            }
            /// <summary>
            /// The attribute applies to this member only, overriding the serializer-wide null
            /// setting. A null block is dropped rather than written as null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Sch5AIncTypeJson HPHeadIncome { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
            /// <summary>
            /// Set independently: nothing here sums the three head blocks into this one.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Sch5AIncTypeJson TotalHeadIncome { get; set; }

            /// <summary>
            /// All four amounts are written whenever the block exists, zeros included. The
            /// spouse-apportioned figures are not derived from the received ones in this class.
            /// </summary>
            public class Sch5AIncTypeJson
            {
                public long IncRecvdUndHead { get; set; }
                public long AmtApprndOfSpouse { get; set; }
                public long AmtTDSDeducted { get; set; }
                public long TDSApprndOfSpouse { get; set; }
            }

        }
        /// <summary>
        /// Asset schedule with a list of immovable entries, one movable-asset block and a liability
        /// figure that is always written.
        /// </summary>
        public class ScheduleALJson
        {
            public class ImmovableDetailsJson
            {
                public string Description { get; set; }
                /// <summary>
                /// Every address line is optional apart from ResidenceNo, locality, city, state and
                /// country. PinCode and ZipCode are each skipped when unset, but the code does not
                /// require that exactly one of them is set.
                /// </summary>
                public class AddressALJson
                {
                    public string ResidenceNo { get; set; }
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// Empty or null ResidenceName removes the key.
                    /// </summary>
                    public Boolean ShouldSerializeResidenceName()
                    {
                        if (!string.IsNullOrEmpty(ResidenceName))
                            return true;
                        else
                            return false;
                    }
                    public string RoadOrStreet { get; set; }
                    /// <summary>
                    /// Same null-or-empty test for the street line.
                    /// </summary>
                    public Boolean ShouldSerializeRoadOrStreet()
                    {
                        if (!string.IsNullOrEmpty(RoadOrStreet))
                            return true;
                        else
                            return false;
                    }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// Held as int, so a value with leading zeros keeps only its numeric value. The
                    /// method below treats 0 as unset.
                    /// </summary>
                    public int PinCode { get; set; }
                    public Boolean ShouldSerializePinCode()
                    {
                        // 0, the default for an unassigned int, drops the key. Negative values are
                        // written.
                        if (PinCode != 0)
                            return true;
                        else
                            return false;
                    }
                    public string ZipCode { get; set; }
                    public Boolean ShouldSerializeZipCode()
                    {
                        // Null or empty drops ZipCode, so an address holding only a PinCode
                        // serializes without a ZipCode key.
                        if (!string.IsNullOrEmpty(ZipCode))
                            return true;
                        else
                            return false;
                    }
                }
                /// <summary>
                /// No ignore attribute, so under default settings a null address is written as null
                /// rather than omitted.
                /// </summary>
                public AddressALJson AddressAL { get; set; }
                /// <summary>
                /// Always written, even at 0.
                /// </summary>
                public long Amount { get; set; }
            }
            /// <summary>
            /// All eight categories are plain longs with no guards, so every one is written
            /// whenever the block exists.
            /// </summary>
            public class MovableAssetJson
            {
                public long DepositsInBank { get; set; }
                public long SharesAndSecurities { get; set; }
                public long InsurancePolicies { get; set; }
                public long LoansAndAdvancesGiven { get; set; }
                public long CashInHand { get; set; }
                public long JewelleryBullionEtc { get; set; }
                public long ArchCollDrawPaintSulpArt { get; set; }
                public long VehiclYachtsBoatsAircrafts { get; set; }
            }
            /// <summary>
            /// Only a null list is omitted. An empty list is not null and is written as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<ImmovableDetailsJson> ImmovableDetails { get; set; }

            /// <summary>
            /// Left out when null. When present, all of its fields are written.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public MovableAssetJson MovableAsset { get; set; }

            /// <summary>
            /// Always written; no guard applies.
            /// </summary>
            public long LiabilityInRelatAssets { get; set; }
        }
        /// <summary>
        /// Income summary. Nothing here adds the heads together, so TotalTI, GrossTotalIncome,
        /// TotalIncome and AggregateIncome hold whatever the caller assigned.
        /// </summary>
        public class PartB_TIJson
        {
            /// <summary>
            /// Capital-gain block. Its short-term and long-term parts are each dropped when null,
            /// while the grand total is always written.
            /// </summary>
            public class CapGainJson
            {
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    /// <summary>
                    /// Not computed from the four rate buckets above. The caller sets it.
                    /// </summary>
                    public long TotalShortTerm { get; set; }
                }
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    /// <summary>
                    /// Likewise set by the caller, not summed from the long-term buckets.
                    /// </summary>
                    public long TotalLongTerm { get; set; }
                }
                /// <summary>
                /// A null ShortTerm is omitted, and TotalCapGains is still written beside it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJson ShortTerm { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJson LongTerm { get; set; }
                public long TotalCapGains { get; set; }
            }
            /// <summary>
            /// Other-source income broken down, with TotIncFromOS as a caller-set total.
            /// </summary>
            public class IncFromOSJson
            {
                public long OtherSrcThanOwnRaceHorse { get; set; }
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                public long TotIncFromOS { get; set; }

            }
            /// <summary>
            /// Top-level amounts of this class have no guards, so each is written even when 0.
            /// </summary>
            public long Salaries { get; set; }
            public long IncomeFromHP { get; set; }
            /// <summary>
            /// Dropped when null, as is IncFromOS below.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CapGainJson CapGain { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncFromOSJson IncFromOS { get; set; }
            public long TotalTI { get; set; }
            public long CurrentYearLoss { get; set; }
            public long BalanceAfterSetoffLosses { get; set; }
            public long BroughtFwdLossesSetoff { get; set; }
            public long GrossTotalIncome { get; set; }
            public long IncChargeTaxSplRate111A112 { get; set; }
            public long DeductionsUnderScheduleVIA { get; set; }
            public long TotalIncome { get; set; }
            public long IncChargeableTaxSplRates { get; set; }
            public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
            public long AggregateIncome { get; set; }
            public long LossesOfCurrentYearCarriedFwd { get; set; }
            public long DeemedIncomeUs115JC { get; set; }
        }
        /// <summary>
        /// Tax computation, taxes paid and refund. Its three sub-blocks are each dropped when null,
        /// and its scalar amounts are always written.
        /// </summary>
        public class PartB_TTIJson
        {
            /// <summary>
            /// Liability chain held as separate caller-set fields. No surcharge, cess or total is
            /// derived from another field in this class.
            /// </summary>
            public class ComputationOfTaxLiabilityJson
            {
                public class TaxPayableOnTIJson
                {
                    public long TaxAtNormalRatesOnAggrInc { get; set; }
                    public long TaxAtSpecialRates { get; set; }
                    public long RebateOnAgriInc { get; set; }
                    /// <summary>
                    /// Set by the caller. It is not computed from the normal-rate, special-rate and
                    /// rebate values above.
                    /// </summary>
                    public long TaxPayableOnTotInc { get; set; }
                }
                public class GrossTaxPayJson
                {
                    /// <summary>
                    /// Both amounts are written whenever this block is present.
                    /// </summary>
                    public long TaxInc17 { get; set; }
                    public long TaxDeferred17 { get; set; }
                }
                public class TaxReliefJson
                {
                    public long Section89 { get; set; }
                    public long Section90 { get; set; }
                    public long Section91 { get; set; }
                    /// <summary>
                    /// Caller-set total. The section amounts above are not summed here.
                    /// </summary>
                    public long TotTaxRelief { get; set; }
                }
                public class IntrstPayJson
                {
                    public long IntrstPayUs234A { get; set; }
                    public long IntrstPayUs234B { get; set; }
                    public long IntrstPayUs234C { get; set; }
                    public long LateFilingFee234F { get; set; }
                    /// <summary>
                    /// Set by the caller. Nothing adds up the interest lines and the late fee.
                    /// </summary>
                    public long TotalIntrstPay { get; set; }
                }
                /// <summary>
                /// Dropped when null, like the other sub-blocks of this class.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                /// <summary>
                /// Always written, even when 0, as are the surcharge and cess amounts that follow.
                /// </summary>
                public long Rebate87A { get; set; }
                public long TaxPayableOnRebate { get; set; }
                public long Surcharge25ofSI { get; set; }
                public long SurchargeOnAboveCrore { get; set; }
                public long Surcharge25ofSIBeforeMarginal { get; set; }
                public long SurchargeOnAboveCroreBeforeMarginal { get; set; }
                public long TotalSurcharge { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public long GrossTaxPayable { get; set; }
                /// <summary>
                /// Omitted when null. GrossTaxPayable above is a separate scalar and is still
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public GrossTaxPayJson GrossTaxPay { get; set; }
                public long CreditUS115JD { get; set; }
                public long TaxPayAfterCreditUs115JD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReliefJson TaxRelief { get; set; }
                /// <summary>
                /// Written unconditionally, even when TaxRelief above was omitted.
                /// </summary>
                public long NetTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntrstPayJson IntrstPay { get; set; }
                public long AggregateTaxInterestLiability { get; set; }
            }
            /// <summary>
            /// Paid taxes with one nested block and a balance. The balance is not derived from
            /// TotalTaxesPaid here.
            /// </summary>
            public class TaxPaidJson
            {
                public class TaxesPaidJson
                {
                    public long AdvanceTax { get; set; }
                    public long TDS { get; set; }
                    public long TCS { get; set; }
                    public long SelfAssessmentTax { get; set; }
                    public long TotalTaxesPaid { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxesPaidJson TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }
            }
            /// <summary>
            /// RefundDue is always written. The bank details are dropped as a whole when null.
            /// </summary>
            public class RefundJson
            {
                /// <summary>
                /// Four strings with no guards, so each is written, as null when unset under
                /// default settings.
                /// </summary>
                public class BankDetailTypeJson
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    /// <summary>
                    /// Held as a string flag and written as assigned, with no values enforced.
                    /// </summary>
                    public string UseForRefund { get; set; }
                }
                public class ForeignBankDtlsJson
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    public string IBAN { get; set; }
                    public string CountryCode { get; set; }
                }
                /// <summary>
                /// The flag is always written. Each of the two lists is dropped only when null, and
                /// an empty list is written as [].
                /// </summary>
                public class BankAccountDtlsJson
                {
                    public string BankDtlsFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
                }
                public long RefundDue { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJson BankAccountDtls { get; set; }
            }
            /// <summary>
            /// These four amounts sit at the top of the class and are always written.
            /// </summary>
            public long TaxPayDeemedTotIncUs115JC { get; set; }
            public long Surcharge { get; set; }
            public long HealthEduCess { get; set; }
            public long TotalTaxPayablDeemedTotInc { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public TaxPaidJson TaxPaid { get; set; }
            /// <summary>
            /// Left out when null, so a return with no refund block has no Refund key.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public RefundJson Refund { get; set; }
            /// <summary>
            /// A plain string flag, written even when null under default settings.
            /// </summary>
            public string AssetOutIndiaFlag { get; set; }
        }
        /// <summary>
        /// Payment list plus a caller-set total. The total is not summed from the Amt values in the
        /// list.
        /// </summary>
        public class ScheduleITJson
        {
            public class TaxPaymentJson
            {
                public string PaymentType { get; set; }
                /// <summary>
                /// The test is phrased the other way round from the rest of this file but has the
                /// same effect: null or empty drops the key, and any other value writes it.
                /// </summary>
                public Boolean ShouldSerializePaymentType()
                {
                    if (string.IsNullOrEmpty(PaymentType))
                        return false;
                    else
                        return true;
                }
                public string BSRCode { get; set; }
                public string DateDep { get; set; }
                /// <summary>
                /// Both this serial number and Amt are longs without guards, so they are written
                /// even when 0.
                /// </summary>
                public long SrlNoOfChaln { get; set; }
                public long Amt { get; set; }
            }
            /// <summary>
            /// A null list is omitted, and an empty list is written as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TaxPaymentJson> TaxPayment { get; set; }
            public long TotalTaxPayments { get; set; }
        }
        /// <summary>
        /// Salary withholding entries in a list, with a caller-set total written even when 0.
        /// </summary>
        public class ScheduleTDS1Json
        {
            public class TDSonSalaryJson
            {
                /// <summary>
                /// Left out when null. The two amounts beside it are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                public long IncChrgSal { get; set; }
                public long TotalTDSSal { get; set; }
            }
            /// <summary>
            /// Dropped only when null. TotalTDSonSalaries is not computed from the entries.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TDSonSalaryJson> TDSonSalary { get; set; }
            public long TotalTDSonSalaries { get; set; }
        }
        /// <summary>
        /// Non-salary withholding entries. Four of the entry's fields are guarded, and the
        /// brought-forward amount and GrossAmount are not.
        /// </summary>
        public class ScheduleTDS2Json
        {
            public class TDSOthThanSalaryDtlsJson
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public Boolean ShouldSerializePANofOtherPerson()
                {
                    // Null or empty drops the key, as does the guard on the Aadhaar value that
                    // follows.
                    if (!string.IsNullOrEmpty(PANofOtherPerson))
                        return true;
                    else
                        return false;
                }
                public string AadhaarOfOtherPerson { get; set; }
                public Boolean ShouldSerializeAadhaarOfOtherPerson()
                {
                    if (!string.IsNullOrEmpty(AadhaarOfOtherPerson))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// No guard, so the TAN is always written.
                /// </summary>
                public string TANOfDeductor { get; set; }
                public int DeductedYr { get; set; }
                /// <summary>
                /// This test is &gt; 0 rather than != 0, so a negative year is dropped as well as
                /// 0.
                /// </summary>
                public Boolean ShouldSerializeDeductedYr()
                {
                    if (DeductedYr > 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Written even when 0 in this schedule, unlike the same-named field in
                /// ScheduleTDS3Json, which is guarded.
                /// </summary>
                public long BroughtFwdTDSAmt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                /// <summary>
                /// Null or empty drops HeadOfIncome.
                /// </summary>
                public Boolean ShouldSerializeHeadOfIncome()
                {
                    if (!string.IsNullOrEmpty(HeadOfIncome))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Always written, even when 0.
                /// </summary>
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// Omitted only when null, and TotalTDSonOthThanSals is still written.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
            public long TotalTDSonOthThanSals { get; set; }
        }
        /// <summary>
        /// Same entry fields as ScheduleTDS2Json minus the TAN, plus the buyer/tenant identifiers.
        /// Here BroughtFwdTDSAmt and GrossAmount are also skipped when 0.
        /// </summary>
        public class ScheduleTDS3Json
        {
            public class TDS3onOthThanSalDtlsJson
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public Boolean ShouldSerializePANofOtherPerson()
                {
                    if (!string.IsNullOrEmpty(PANofOtherPerson))
                        return true;
                    else
                        return false;
                }
                public string AadhaarOfOtherPerson { get; set; }
                public Boolean ShouldSerializeAadhaarOfOtherPerson()
                {
                    if (!string.IsNullOrEmpty(AadhaarOfOtherPerson))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Always written, while the buyer/tenant Aadhaar below it is optional.
                /// </summary>
                public string PANOfBuyerTenant { get; set; }
                public string AadhaarOfBuyerTenant { get; set; }
                public Boolean ShouldSerializeAadhaarOfBuyerTenant()
                {
                    if (!string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                        return true;
                    else
                        return false;
                }
                public int DeductedYr { get; set; }
                /// <summary>
                /// Same &gt; 0 test as in ScheduleTDS2Json: zero and negative years are dropped.
                /// </summary>
                public Boolean ShouldSerializeDeductedYr()
                {
                    if (DeductedYr > 0)
                        return true;
                    else
                        return false;
                }
                public long BroughtFwdTDSAmt { get; set; }
                /// <summary>
                /// Nonzero test, so a zero brought-forward amount leaves no key, unlike in
                /// ScheduleTDS2Json.
                /// </summary>
                public Boolean ShouldSerializeBroughtFwdTDSAmt()
                {
                    if (BroughtFwdTDSAmt != 0)
                        return true;
                    else
                        return false;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                /// <summary>
                /// GrossAmount is skipped at 0 here. In ScheduleTDS2Json it is always written.
                /// </summary>
                public Boolean ShouldSerializeGrossAmount()
                {
                    if (GrossAmount != 0)
                        return true;
                    else
                        return false;
                }
                public string HeadOfIncome { get; set; }
                public Boolean ShouldSerializeHeadOfIncome()
                {
                    if (!string.IsNullOrEmpty(HeadOfIncome))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The only amount in this entry without a guard, so it is written even when 0.
                /// </summary>
                public long AmtCarriedFwd { get; set; }
            }

            /// <summary>
            /// A null list is dropped, while TotalTDS3OnOthThanSal is still written.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
            public long TotalTDS3OnOthThanSal { get; set; }
        }
        public partial class ScheduleTCSJson
        {
            public partial class TCSJson
            {
                /// <summary>
                /// Left out of the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
            }
            /// <summary>
            /// Omitted only when null. An empty list is written as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TCSJson> TCS { get; set; }
            /// <summary>
            /// Caller-set total, always written and not computed from the list.
            /// </summary>
            public long TotalSchTCS { get; set; }
        }
    }    
    }
}
