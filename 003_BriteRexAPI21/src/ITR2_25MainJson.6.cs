/*
 * Defines the object shapes that Newtonsoft.Json turns into JSON for several return schedules:
 * foreign-source income, tax relief, foreign assets, spouse-apportioned income, the asset and
 * liability statement, total-income figures and tax-liability figures. The classes hold data only
 * and compute nothing; totals and derived amounts are written exactly as the caller set them.
 * Callers build the nested objects and lists, then serialize the outer object. What appears in the
 * output is decided by two mechanisms. JsonProperty with NullValueHandling.Ignore drops a null
 * child object or list. Public ShouldSerializeX methods, found by Newtonsoft by name, drop a
 * property when its string is null or empty or its number is zero.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleFSIJson
            {
                /// <summary>
                /// One row of foreign-source income for a single country. The three identity
                /// strings have no attribute, so a null one follows the serializer's configured
                /// null handling. Each income block is dropped only when the reference is null. To
                /// emit a block of zeros, assign an instance with default values instead of leaving
                /// it null.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// The attribute-level Ignore applies whatever the serializer settings are. A
                    /// null IncFromSal produces no key at all, not "IncFromSal": null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromSal { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncCapGain { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncOthSrc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalScheduleFSIIncTypeJson TotalCountryWise { get; set; }

                    /// <summary>
                    /// One income-head block, shared by the salary, house property, capital gain
                    /// and other-source properties. Its four long amounts are always written,
                    /// including zero, because none of them has a ShouldSerialize method.
                    /// </summary>
                    public class ScheduleFSIIncTypeJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        /// <summary>
                        /// A null or empty string is left out of the output. Any other value is
                        /// written as is, and no check limits it to particular section codes.
                        /// </summary>
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Newtonsoft pairs this method with the property by name alone. Renaming
                        /// either one breaks the pairing, and the property is then always written.
                        /// IsNullOrEmpty does not trim: "" is omitted, but " " is emitted.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        { if (!string.IsNullOrEmpty(DTAAReliefUs90or90A)) return true; else return false; }
                    }
                    /// <summary>
                    /// Same four amounts as ScheduleFSIIncTypeJson but without the relief-section
                    /// string, so the country-wise total never carries one. The class does not add
                    /// up the head blocks; TotalCountryWise holds whatever the caller stores.
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }
            /// <summary>
            /// Container for the tax-relief schedule: per-country rows plus summary totals and a
            /// few conditionally written fields. The totals are independent properties and are not
            /// derived from the rows here.
            /// </summary>
            public class ScheduleTR1Json
            {
                /// <summary>
                /// One country's tax paid and relief claimed, with an optional section string that
                /// is dropped when null or empty.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// Whole-number amounts: a long carries no fractional part, so any rounding
                    /// happens before the value is assigned.
                    /// </summary>
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                    public bool ShouldSerializeReliefClaimedUsSection()
                    { if (!string.IsNullOrEmpty(ReliefClaimedUsSection)) return true; else return false; }
                }

                /// <summary>
                /// A null list omits the ScheduleTR key entirely. An empty but non-null list is
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                /// <summary>
                /// These four totals are always written, zero included. Keeping them consistent
                /// with the ScheduleTR rows is the caller's job.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// The flag key appears only when the string is non-empty. Null and "" both remove
                /// it.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                { if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false; else return true; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Only an exact zero suppresses the key, so a negative refund amount would still
                /// be written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                { if (AmtTaxRefunded != 0) return true; else return false; }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Left out when null or empty. No format is checked, so any non-empty text is
                /// emitted verbatim.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                { if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false; else return true; }
            }
            /// <summary>
            /// Foreign-asset schedule made of ten independent lists, one per asset or interest
            /// category. Each list key is written only when the list reference is non-null. An
            /// empty list still shows up as [], so callers that want a category absent must leave
            /// it null.
            /// </summary>
            public class ScheduleFAJson
            {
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }

                /// <summary>
                /// Foreign bank account row. Dates are plain strings with no format enforced here,
                /// and the three balances are whole numbers written even when zero.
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
                    public string AccOpenDate { get; set; }
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    public long IntrstAccured { get; set; }
                }
                /// <summary>
                /// Custodial account row. Structurally close to the bank row, but it adds a gross
                /// amount and its nature string; all fields are always written.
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
                /// Equity or debt interest row. The initial value, peak, closing and two gross
                /// totals are separate longs with no relation checked between them.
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
                /// Cash-value insurance row. It has a contract date string and two amounts and no
                /// conditional fields.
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
                /// Financial-interest row. The income amount, taxable amount and the schedule name
                /// and number it is reported under are all written unconditionally, even when empty
                /// or zero.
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
                /// Immovable property row. The layout matches the financial-interest row, except
                /// that AddressOfProperty and Ownership replace the entity fields.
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
                /// Other-asset row. It mirrors the immovable property row, with NatureOfAsset in
                /// place of the address.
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
                /// Row for accounts with signing authority. IncAccuredTaxFlag is always written,
                /// while the amounts and schedule number after it are written only when non-zero or
                /// non-empty. A row with the flag set but zero amounts therefore carries the flag
                /// alone.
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
                    /// A zero accrued amount removes the key. For example, a value of 0 yields no
                    /// IncAccuredInAcc in the JSON, while 1 yields it.
                    /// </summary>
                    public bool ShouldSerializeIncAccuredInAcc() { if (IncAccuredInAcc != 0) return true; else return false; }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Same zero rule as the accrued amount, applied independently, so either
                    /// amount can appear without the other.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                    /// <summary>
                    /// Unlike the schedule number below it, this string has no ShouldSerialize
                    /// method here and is written even when null or empty.
                    /// </summary>
                    public string IncOfferedSch { get; set; }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Only the schedule number is conditional in this class.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    { if (!string.IsNullOrEmpty(IncOfferedSchNo)) return true; else return false; }
                }
                /// <summary>
                /// Trust row where the person is a trustee. Names and addresses of the trust, the
                /// other trustees, the settlor and the beneficiaries are single strings, so
                /// multiple parties must already be combined into one value before serialization.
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
                    /// <summary>
                    /// Always written, whereas the amounts and schedule fields that follow are each
                    /// suppressed independently when zero or empty.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }
                    public long IncDrvFromTrust { get; set; }
                    /// <summary>
                    /// Omitted when exactly zero, matching the rule used for IncOfferedAmt below.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust() { if (IncDrvFromTrust != 0) return true; else return false; }
                    public long IncOfferedAmt { get; set; }
                    public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// In this class the schedule string is conditional too, so a row with an
                    /// offered amount but no schedule emits the amount alone.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    { if (!string.IsNullOrEmpty(IncOfferedSch)) return true; else return false; }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    { if (!string.IsNullOrEmpty(IncOfferedSchNo)) return true; else return false; }
                }
                /// <summary>
                /// Row for other income derived outside India from a named person. Its
                /// conditional-output rules match the trustee row, including independent
                /// suppression of the derived amount, offered amount, schedule and schedule number.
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
                    /// IncDerived of 0 drops the key, and NatureOfInc and IncDrvTaxFlag are still
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeIncDerived() { if (IncDerived != 0) return true; else return false; }
                    public string NatureOfInc { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    public long IncOfferedAmt { get; set; }
                    public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// Null or empty drops the key. A value such as " " is still emitted because no
                    /// trimming is done.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    { if (!string.IsNullOrEmpty(IncOfferedSch)) return true; else return false; }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    { if (!string.IsNullOrEmpty(IncOfferedSchNo)) return true; else return false; }
                }
            }
            /// <summary>
            /// Spouse apportionment schedule: spouse identity strings plus up to four income-head
            /// blocks, each dropped when null.
            /// </summary>
            public class Schedule5A2014Json
            {
                /// <summary>
                /// Name and PAN have no ShouldSerialize methods and are written regardless of
                /// value.
                /// </summary>
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// The Aadhaar key appears only when the string is non-empty.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse() { if (!string.IsNullOrEmpty(AadhaarOfSpouse)) return true; else return false; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson HPHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson TotalHeadIncome { get; set; }

                /// <summary>
                /// Received income and TDS under one head, each paired with the portion apportioned
                /// to the spouse. Nothing here checks that an apportioned part stays within its
                /// whole; all four longs are always written.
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
            /// Asset and liability statement: a list of immovable items, one movable-asset block
            /// and a liability total. The list and the block are omitted only when null. The
            /// liability amount is always written, even as 0.
            /// </summary>
            public class ScheduleALJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MovableAssetJson MovableAsset { get; set; }
                public long LiabilityInRelatAssets { get; set; }

                /// <summary>
                /// One immovable asset with its description, address and amount. AddressAL has no
                /// attribute, so a null address follows the serializer's default null handling
                /// rather than being forcibly dropped.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }
                    public AddressALJson AddressAL { get; set; }
                    /// <summary>
                    /// Address block whose optional parts are suppressed individually. ResidenceNo,
                    /// LocalityOrArea, CityOrTownOrDistrict, StateCode and CountryCode are always
                    /// written.
                    /// </summary>
                    public class AddressALJson
                    {
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// Dropped when null or empty, like RoadOrStreet below.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        { if (!string.IsNullOrEmpty(ResidenceName)) return true; else return false; }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        { if (!string.IsNullOrEmpty(RoadOrStreet)) return true; else return false; }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// The PIN code is an int, so 0 is the "not set" value that the paired
                        /// method suppresses. A code with a leading zero cannot be kept in this
                        /// type.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Zero omits the key. Nothing here prevents PinCode and ZipCode from both
                        /// being written when both are set.
                        /// </summary>
                        public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// Dropped when null or empty, independently of PinCode.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        { if (!string.IsNullOrEmpty(ZipCode)) return true; else return false; }
                    }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// Eight movable-asset categories as whole-number values, each always written
                /// including zero. There is no total field; any sum belongs to the caller.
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
            }
            /// <summary>
            /// Total-income computation figures. Every long is written as set, with no arithmetic
            /// linking them here: GrossTotalIncome, TotalIncome and AggregateIncome are not
            /// recomputed from the parts. Only the two nested blocks can be omitted, and only when
            /// null.
            /// </summary>
            public class PartB_TIJson
            {
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }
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

                /// <summary>
                /// Capital-gain breakdown. The short-term and long-term blocks are dropped when
                /// null, while the three totals are always written, so a null block can sit next to
                /// a non-zero total.
                /// </summary>
                public class CapGainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShortTermJson ShortTerm { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }

                    /// <summary>
                    /// Short-term gains split into rate buckets plus a total. TotalShortTerm is not
                    /// derived from the buckets.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm20Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }
                    /// <summary>
                    /// Long-term gains by rate bucket. LongTerm12_5Per keeps its underscore in the
                    /// JSON key because no JsonProperty name is given.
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
                /// Other-source income components and their total, all always written.
                /// </summary>
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    public long IncChargblSplRate { get; set; }
                    public long FromOwnRaceHorse { get; set; }
                    public long TotIncFromOS { get; set; }
                }
            }
            public partial class PartB_TTIJson
            {
                /// <summary>
                /// Deemed-income tax figures. These four longs are independent of
                /// ComputationOfTaxLiability and are always written.
                /// </summary>
                public long TaxPayDeemedTotIncUs115JC { get; set; }
                public long Surcharge { get; set; }
                public long HealthEduCess { get; set; }
                public long TotalTaxPayablDeemedTotInc { get; set; }
                /// <summary>
                /// The three nested blocks follow the same rule: a null reference drops the key,
                /// and any instance is written in full.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJson TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJson Refund { get; set; }
                /// <summary>
                /// Written even when null or empty, unlike the flag strings elsewhere in this
                /// document that have ShouldSerialize methods.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }

                public partial class ComputationOfTaxLiabilityJson
                {
                    /// <summary>
                    /// TaxPayableOnTI is dropped when null. The long fields after it are always
                    /// written as given.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    /// <summary>
                    /// The rebate, the surcharges (including their before-marginal variants) and
                    /// the cess are stored side by side. TotalSurcharge, GrossTaxLiability and
                    /// GrossTaxPayable are not computed from them in this class.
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJson GrossTaxPay { get; set; }
                    /// <summary>
                    /// The credit and the tax-after-credit figure are independent values, and
                    /// nothing here checks their difference.
                    /// </summary>
                    public long CreditUS115JD { get; set; }
                    public long TaxPayAfterCreditUs115JD { get; set; }
                }
            }
        }
    }
}
