/*
 * Defines the Json.NET object shapes for several sections of a tax-return JSON document: foreign
 * tax relief, foreign assets, spouse income split, assets and liabilities, income totals, tax
 * computation and refund. Each outer class holds single nested objects or lists of nested row
 * classes, and serialization walks from the outer property down through them. Output is trimmed in
 * two ways: [JsonProperty(NullValueHandling.Ignore)] drops a null object or list, and
 * ShouldSerializeX methods drop a zero number or a null or empty string. The types hold values
 * only, with no shared state, validation or required order of calls.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR2U_22MainJson
    {
        public partial class ITRJson
        {
            #region Schedule TR1          
            public partial class ScheduleTR1Json
            {
                public partial class ScheduleTRJson
                {
                    /// <summary>
                    /// Stored as a whole number with no fractional part, like every amount in these
                    /// classes, so any rounding has to happen before assignment.
                    /// </summary>
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// Json.NET looks for a public method named ShouldSerialize plus the property
                    /// name and calls it before writing that property. Returning false for both
                    /// null and "" keeps the key out of the JSON entirely. For example, "" gives no
                    /// ReliefClaimedUsSection key, while "90" writes it. This method has no effect
                    /// on deserialization, where a missing key simply leaves the property null.
                    /// </summary>
                    public Boolean ShouldSerializeReliefClaimedUsSection() { if (!string.IsNullOrEmpty(this.ReliefClaimedUsSection)) { return true; } else { return false; } }
                }
            }
            #endregion
            #region Schedule FA
            /// <summary>
            /// The foreign-asset schedule: ten row classes, each with a matching list property at
            /// the end of the class. A row type has no meaning on its own until it is added to its
            /// list.
            /// </summary>
            public class ScheduleFAJson
            {
                /// <summary>
                /// One foreign bank account row. None of its members has a ShouldSerialize method,
                /// so every key is always written: a zero balance appears as 0, and an unset string
                /// is written as null under the serializer's default null handling.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string Bankname { get; set; }
                    public string AddressOfBank { get; set; }
                    public string ZipCode { get; set; }
                    public string ForeignAccountNumber { get; set; }
                    public string OwnerStatus { get; set; }
                    /// <summary>
                    /// The date is kept as a plain string and written exactly as assigned, with no
                    /// parsing or format check here, so the caller must supply the format the
                    /// consumer expects.
                    /// </summary>
                    public string AccOpenDate { get; set; }
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    public long IntrstAccured { get; set; }
                }
                /// <summary>
                /// One custodial account row. Its shape matches the bank row, with added gross
                /// amount and nature fields. Every key is always emitted.
                /// </summary>
                public class DtlsForeignCustodialAccJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress { get; set; }
                    public string ZipCode { get; set; }
                    public string AccountNumber { get; set; }
                    public string Status { get; set; }
                    public string AccOpenDate { get; set; }
                    public long PeakBalanceDuringPeriod { get; set; }
                    public long ClosingBalance { get; set; }
                    public long GrossAmtPaidCredited { get; set; }
                    public string NatureOfAmount { get; set; }
                }
                /// <summary>
                /// One equity or debt interest row. It carries the initial, peak and closing values
                /// plus gross amounts and proceeds, and no member is ever omitted.
                /// </summary>
                public class DtlsForeignEquityDebtInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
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
                /// One cash-value insurance row. Every key is always emitted, including a zero
                /// CashValOrSurrenderVal.
                /// </summary>
                public class DtlsForeignCashValueInsuranceJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress { get; set; }
                    public string ZipCode { get; set; }
                    public string ContractDate { get; set; }
                    public long CashValOrSurrenderVal { get; set; }
                    public long TotGrossAmtPaidCredited { get; set; }
                }
                /// <summary>
                /// One financial interest row. It pairs the income amount with the tax schedule
                /// name and number where that income is reported. Nothing here links those fields
                /// or checks them against each other.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NatureOfEntity { get; set; }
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
                /// One immovable property row. It has the same income and schedule tail as the
                /// financial interest row, and all keys are always written.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string AddressOfProperty { get; set; }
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
                /// One row for other assets. It uses the same layout as the property row, with
                /// IncDrvAsset in place of IncDrvProperty.
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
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
                /// One account where signing authority is held. Unlike the earlier rows, the income
                /// amounts and schedule number are written only when set. Its IncOfferedSch has no
                /// such method, so that key is always written.
                /// </summary>
                public class DetailsOfAccntsHvngSigningAuthJson
                {
                    public string NameOfInstitution { get; set; }
                    public string AddressOfInstitution { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NameMentionedInAccnt { get; set; }
                    public string InstitutionAccountNumber { get; set; }
                    public long PeakBalanceOrInvestment { get; set; }
                    public string IncAccuredTaxFlag { get; set; }
                    public long IncAccuredInAcc { get; set; }
                    /// <summary>
                    /// Only a nonzero amount is written, and a negative one counts as nonzero. For
                    /// example, 0 omits the key, while 1500 or -1 writes it. A consumer therefore
                    /// cannot tell an explicit zero from an absent value.
                    /// </summary>
                    public Boolean ShouldSerializeIncAccuredInAcc() { if (this.IncAccuredInAcc != 0) { return true; } else { return false; } }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// The same nonzero rule applies to the offered amount, independently of
                    /// IncAccuredInAcc, so either key can appear without the other.
                    /// </summary>
                    public Boolean ShouldSerializeIncOfferedAmt() { if (this.IncOfferedAmt != 0) { return true; } else { return false; } }
                    public string IncOfferedSch { get; set; }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// The schedule number is omitted when null or empty, but the schedule name
                    /// just above has no such method and is always emitted, possibly as null.
                    /// </summary>
                    public Boolean ShouldSerializeIncOfferedSchNo() { if (!string.IsNullOrEmpty(this.IncOfferedSchNo)) { return true; } else { return false; } }
                }
                /// <summary>
                /// One trust row. Its names and addresses are always written, while both income
                /// amounts and both schedule fields are written only when set.
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
                {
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
                    /// Zero income derived from the trust drops the key. IncDrvTaxFlag just above
                    /// has no such method and is still written.
                    /// </summary>
                    public Boolean ShouldSerializeIncDrvFromTrust() { if (this.IncDrvFromTrust != 0) { return true; } else { return false; } }
                    public long IncOfferedAmt { get; set; }
                    public Boolean ShouldSerializeIncOfferedAmt() { if (this.IncOfferedAmt != 0) { return true; } else { return false; } }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// Null or "" drops the schedule name. Combined with the two neighbouring
                    /// methods, an unset offer writes none of IncOfferedAmt, IncOfferedSch or
                    /// IncOfferedSchNo.
                    /// </summary>
                    public Boolean ShouldSerializeIncOfferedSch() { if (!string.IsNullOrEmpty(this.IncOfferedSch)) { return true; } else { return false; } }
                    public string IncOfferedSchNo { get; set; }
                    public Boolean ShouldSerializeIncOfferedSchNo() { if (!string.IsNullOrEmpty(this.IncOfferedSchNo)) { return true; } else { return false; } }
                }
                /// <summary>
                /// One row for income from other sources outside the country. It follows the trust
                /// row's omission rules, with IncDerived as the gated amount.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NameOfPerson { get; set; }
                    public string AddressOfPerson { get; set; }
                    public long IncDerived { get; set; }
                    /// <summary>
                    /// A nonzero IncDerived is written, and 0 is dropped. NatureOfInc and
                    /// IncDrvTaxFlag below are not gated and appear even when IncDerived is
                    /// omitted.
                    /// </summary>
                    public Boolean ShouldSerializeIncDerived() { if (this.IncDerived != 0) { return true; } else { return false; } }
                    public string NatureOfInc { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    public long IncOfferedAmt { get; set; }
                    public Boolean ShouldSerializeIncOfferedAmt() { if (this.IncOfferedAmt != 0) { return true; } else { return false; } }
                    public string IncOfferedSch { get; set; }
                    public Boolean ShouldSerializeIncOfferedSch() { if (!string.IsNullOrEmpty(this.IncOfferedSch)) { return true; } else { return false; } }
                    public string IncOfferedSchNo { get; set; }
                    public Boolean ShouldSerializeIncOfferedSchNo() { if (!string.IsNullOrEmpty(this.IncOfferedSchNo)) { return true; } else { return false; } }
                }
                /// <summary>
                /// A null list removes the key, but an empty list is still written as []. Callers
                /// that want a section absent must leave the list null rather than clearing it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
                /// <summary>
                /// This follows the same null-versus-empty rule as the other nine lists. The row
                /// order in the JSON array is the order of the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
            }
            #endregion Schedule FA

            #region Schedule 5A-2014
            /// <summary>
            /// Splits income between the filer and a spouse. It holds the spouse's identity and
            /// four income-head objects that share one shape.
            /// </summary>
            public class Schedule5A2014Json
            {
                /// <summary>
                /// A shared shape for one income head: the amount received and the spouse's part of
                /// it, then the tax deducted and the spouse's part of that. Nothing here enforces
                /// that a part is no larger than its whole.
                /// </summary>
                public class Sch5AIncTypeJson
                {
                    public long IncRecvdUndHead { get; set; }
                    public long AmtApprndOfSpouse { get; set; }
                    public long AmtTDSDeducted { get; set; }
                    public long TDSApprndOfSpouse { get; set; }
                }
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// The Aadhaar value is written only when non-empty, while the name and PAN above
                /// are always written, possibly as null.
                /// </summary>
                public Boolean ShouldSerializeAadhaarOfSpouse() { if (!string.IsNullOrEmpty(this.AadhaarOfSpouse)) { return true; } else { return false; } }
                /// <summary>
                /// Each head object is independent. A null head drops its key, and the same
                /// Sch5AIncTypeJson instance could be assigned to several heads and would then be
                /// written once under each of them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson HPHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
                /// <summary>
                /// TotalHeadIncome is a separate object, and no code here sums the three heads into
                /// it. It is serialized exactly as assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson TotalHeadIncome { get; set; }
            }
            #endregion

            #region Schedule AL
            /// <summary>
            /// The assets and liabilities schedule: a list of immovable items, one movable-asset
            /// object and a single liability amount.
            /// </summary>
            public class ScheduleALJson
            {
                /// <summary>
                /// One immovable asset: a description, an address and a value.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    /// <summary>
                    /// The address for an immovable asset. Several optional parts are gated so that
                    /// they disappear when unset, while house number, locality, city, state and
                    /// country codes are always written.
                    /// </summary>
                    public class AddressALJson
                    {
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        public Boolean ShouldSerializeResidenceName() { if (!string.IsNullOrEmpty(this.ResidenceName)) { return true; } else { return false; } }
                        public string RoadOrStreet { get; set; }
                        public Boolean ShouldSerializeRoadOrStreet() { if (!string.IsNullOrEmpty(this.RoadOrStreet)) { return true; } else { return false; } }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// The pin code is a number rather than a string, so a leading zero cannot
                        /// be kept. A value like 012345 would be stored and written as 12345.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// A pin code of 0 is treated as unset and dropped. An address can
                        /// therefore carry the numeric PinCode, the string ZipCode, both or
                        /// neither, depending on which was assigned.
                        /// </summary>
                        public Boolean ShouldSerializePinCode() { if (this.PinCode != 0) { return true; } else { return false; } }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// The zip code is dropped when null or "", which allows a non-numeric
                        /// postal code to be stored alongside or instead of PinCode.
                        /// </summary>
                        public Boolean ShouldSerializeZipCode() { if (!string.IsNullOrEmpty(this.ZipCode)) { return true; } else { return false; } }
                    }
                    public string Description { get; set; }
                    /// <summary>
                    /// This property has no JsonProperty attribute, so a null address is still
                    /// written as "AddressAL": null under the serializer's default null handling.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// The movable asset category values. Every one is always written, so an unused
                /// category appears as 0.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MovableAssetJson MovableAsset { get; set; }
                /// <summary>
                /// Unlike the two members above, this plain long has no omission rule and is always
                /// present, as 0 when unset.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }
            }
            #endregion

            #region Part B-TI
            /// <summary>
            /// The total income computation. Every figure is stored as assigned, and no member of
            /// this class derives a total from its parts, so the caller must keep the totals and
            /// sub-totals consistent.
            /// </summary>
            public class PartB_TIJson
            {
                /// <summary>
                /// Capital gains split into short-term and long-term groups, each with its own
                /// total, plus an overall TotalCapGains.
                /// </summary>
                public class CapGainJson
                {
                    /// <summary>
                    /// Short-term buckets by rate type. TotalShortTerm is just another stored field
                    /// here, not a computed sum.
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
                    /// Long-term buckets by rate type, with a stored TotalLongTerm.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                    /// <summary>
                    /// A null short-term or long-term object drops its key, but TotalCapGains below
                    /// is always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShortTermJson ShortTerm { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LongTermJson LongTerm { get; set; }
                    public long TotalCapGains { get; set; }
                }
                /// <summary>
                /// Income from other sources, split by its parts, with a stored total in
                /// TotIncFromOS.
                /// </summary>
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    public long IncChargblSplRate { get; set; }
                    public long FromOwnRaceHorse { get; set; }
                    public long TotIncFromOS { get; set; }
                }
                /// <summary>
                /// Plain long figures like these are always written, 0 included. Only the two
                /// nested objects in this class can be omitted, and only when they are null.
                /// </summary>
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJson CapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJson IncFromOS { get; set; }
                /// <summary>
                /// The remaining figures are laid out in the order of the computation, but each is
                /// independent storage and nothing here enforces the arithmetic between them.
                /// </summary>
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
            #endregion

            #region Part B-TTI
            public partial class PartB_TTIJson
            {
                /// <summary>
                /// The tax liability computation: nested objects for tax on total income, gross
                /// tax, relief and interest, interleaved with stored rebate, surcharge, cess and
                /// liability figures.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    /// <summary>
                    /// Tax at normal and special rates, the agricultural rebate and the resulting
                    /// payable, all as assigned values.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRatesOnAggrInc { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long RebateOnAgriInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }
                    }
                    /// <summary>
                    /// Gross tax figures, with the deferred amounts kept separate from the current
                    /// year's payable.
                    /// </summary>
                    public class GrossTaxPayJson
                    {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                        public long TaxDeferredPayableCY { get; set; }
                    }
                    /// <summary>
                    /// Relief split by section, with a stored total.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    /// <summary>
                    /// Interest by section plus the late filing fee, with a stored total that
                    /// includes whatever the caller put there.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    /// <summary>
                    /// The surcharge fields appear in pairs, before and after marginal adjustment.
                    /// All of them are always written, so a filer with no surcharge still gets
                    /// zeros for every key.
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
                    /// The JSON key order follows the declaration order here, so nested objects sit
                    /// between the scalar figures they relate to. A null object just drops out of
                    /// that sequence.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJson GrossTaxPay { get; set; }
                    public long CreditUS115JD { get; set; }
                    public long TaxPayAfterCreditUs115JD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    public long NetTaxLiability { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntrstPayJson IntrstPay { get; set; }
                    public long AggregateTaxInterestLiability { get; set; }
                }
                /// <summary>
                /// Taxes paid and the balance still payable after them.
                /// </summary>
                public class TaxPaidJson
                {
                    /// <summary>
                    /// Paid amounts by kind, with a stored TotalTaxesPaid that is not recomputed
                    /// from the parts.
                    /// </summary>
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        public long TotalTaxesPaid { get; set; }
                    }
                    /// <summary>
                    /// A null TaxesPaid drops its key, but BalTaxPayable is always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxesPaidJson TaxesPaid { get; set; }
                    public long BalTaxPayable { get; set; }
                }

                public partial class RefundJson
                {
                    /// <summary>
                    /// The bank accounts for a refund: a flag plus domestic and foreign account
                    /// lists.
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// The flag is always written, even when both lists are null and omitted.
                        /// Nothing here ties the flag's value to whether the lists are present.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// A null list is omitted and an empty list is written as []. The same rule
                        /// applies to ForeignBankDetails below.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
                    }
                    /// <summary>
                    /// The refund amount is always written, 0 included, whether or not bank details
                    /// are attached.
                    /// </summary>
                    public long RefundDue { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }

                    /// <summary>
                    /// A domestic account entry. UseForRefund is a string field, so any marking of
                    /// the refund account is carried as text, not as a boolean.
                    /// </summary>
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForRefund { get; set; }
                    }
                    public partial class ForeignBankDtlsJson
                    {
                        /// <summary>
                        /// A foreign account is identified by SWIFT code, bank name and IBAN. All
                        /// three are always written, null when unset.
                        /// </summary>
                        public string SWIFTCode { get; set; }
                        public string BankName { get; set; }
                        public string IBAN { get; set; }
                    }
                }

                /// <summary>
                /// These four deemed-income figures sit at the top level of the object, outside
                /// ComputationOfTaxLiability, and are always written.
                /// </summary>
                public long TaxPayDeemedTotIncUs115JC { get; set; }
                public long Surcharge { get; set; }
                public long HealthEduCess { get; set; }
                public long TotalTaxPayablDeemedTotInc { get; set; }
                /// <summary>
                /// The three nested sections are each dropped independently when null, so any
                /// combination of them can appear in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJson TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJson Refund { get; set; }
                /// <summary>
                /// A plain string with no omission rule, written as null when unset under the
                /// serializer's default null handling.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }
            }
            #endregion
        }
    }
}
