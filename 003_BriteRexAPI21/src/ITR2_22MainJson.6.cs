/*
 * Holds plain data types, nested inside ITR2_22MainJson.ITRJson, whose public properties Json.NET
 * writes out as JSON objects with the same names and nesting. None of these types calculates
 * anything, so every total, balance and flag must be set by the caller before serializing. Three
 * devices decide which members reach the output. ShouldSerializeX methods are called by name
 * before property X is written and can drop it. JsonProperty attributes with
 * NullValueHandling.Ignore drop a null object or list. Properties with neither are written
 * whenever the serializer's own settings allow. Amounts are Int64 and dates and codes are strings,
 * and none of them is checked or parsed here.
 */
using System;
using System.Xml.Serialization;
using System.Collections.Generic;

using Newtonsoft.Json; 
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Converters;  
using System.Security.Cryptography;

namespace BriteRex.API21
{
    public partial class ITR2_22MainJson
    {

        public partial class ITRJson
        {
            public partial class ScheduleFAJson
            {
                public partial class DtlsForeignCustodialAccJson
                {
                    /// <summary>
                    /// Declared partial, so the class's members can be split across several
                    /// declarations. None of the fields declared here has a JsonProperty attribute,
                    /// so null strings follow the serializer's settings.
                    /// </summary>
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress { get; set; }
                    public string ZipCode { get; set; }
                    public string AccountNumber { get; set; }
                    public string Status { get; set; }
                    /// <summary>
                    /// Held as text, and no date layout is enforced. The caller must supply
                    /// whatever format the consumer of the JSON expects.
                    /// </summary>
                    public string AccOpenDate { get; set; }
                    /// <summary>
                    /// These three Int64 amounts are 0 when never assigned, and 0 is what gets
                    /// written for them.
                    /// </summary>
                    public Int64 PeakBalanceDuringPeriod { get; set; }
                    public Int64 ClosingBalance { get; set; }
                    public Int64 GrossAmtPaidCredited { get; set; }
                    public string NatureOfAmount { get; set; }
                }
                /// <summary>
                /// Row for an equity or debt interest. It has no ShouldSerialize methods or null
                /// handling, so all twelve fields appear in every serialized entry, zeros included.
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
                    /// <summary>
                    /// Int64 holds whole units only, so the caller has to round or truncate any
                    /// fractional value before storing it.
                    /// </summary>
                    public Int64 InitialValOfInvstmnt { get; set; }
                    public Int64 PeakBalanceDuringPeriod { get; set; }
                    public Int64 ClosingBalance { get; set; }
                    public Int64 TotGrossAmtPaidCredited { get; set; }
                    public Int64 TotGrossProceeds { get; set; }
                }
                /// <summary>
                /// Cash value insurance row with eight fields and no omission rules. Each entry in
                /// the output carries all eight keys.
                /// </summary>
                public class DtlsForeignCashValueInsuranceJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// ContractDate is free text, like the other date fields in these rows.
                    /// </summary>
                    public string ContractDate { get; set; }
                    public Int64 CashValOrSurrenderVal { get; set; }
                    public Int64 TotGrossAmtPaidCredited { get; set; }
                }
                /// <summary>
                /// Financial interest row. IncTaxSch and IncTaxSchNo have no ShouldSerialize
                /// methods in this type, so they are written even when empty, unlike the same-named
                /// members in the rows further down.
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
                    /// <summary>
                    /// TotalInvestment, IncFromInt and IncTaxAmt are independent values. Nothing
                    /// here derives one from another.
                    /// </summary>
                    public Int64 TotalInvestment { get; set; }
                    public Int64 IncFromInt { get; set; }
                    public string NatureOfInc { get; set; }
                    public Int64 IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }
                }
                /// <summary>
                /// Immovable property row with the same income and tax-schedule fields as the
                /// financial interest row, and likewise no omission rules.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string Ownership { get; set; }
                    public string DateOfAcq { get; set; }
                    public Int64 TotalInvestment { get; set; }
                    public Int64 IncDrvProperty { get; set; }
                    public string NatureOfInc { get; set; }
                    public Int64 IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }
                }
                /// <summary>
                /// Other-assets row laid out like the immovable property row. NatureOfAsset takes
                /// the place of the property address.
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NatureOfAsset { get; set; }
                    public string Ownership { get; set; }
                    public string DateOfAcq { get; set; }
                    public Int64 TotalInvestment { get; set; }
                    public Int64 IncDrvAsset { get; set; }
                    public string NatureOfInc { get; set; }
                    public Int64 IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }
                }
                /// <summary>
                /// Account row in which three members are optional in the output. Json.NET matches
                /// each ShouldSerialize method to its property by the name after the prefix. If a
                /// property is renamed without renaming its method, the rule silently stops
                /// applying and the field is always written.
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
                    public Int64 PeakBalanceOrInvestment { get; set; }
                    /// <summary>
                    /// The flag is always written. Nothing here ties it to the amounts below, so an
                    /// amount left at 0 vanishes from the output even when the flag is set.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }
                    public Int64 IncAccuredInAcc { get; set; }
                    /// <summary>
                    /// Returns true only for a nonzero amount. A value of 0 omits the key, while a
                    /// negative value such as -500 is still written.
                    /// </summary>
                    public bool ShouldSerializeIncAccuredInAcc()
                    {
                        if (IncAccuredInAcc != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Same rule as IncAccuredInAcc: a key only when the amount is not 0.
                    /// </summary>
                    public Int64 IncOfferedAmt { get; set; }
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// IncOfferedSch has no ShouldSerialize method in this type. It is written even
                    /// when the IncOfferedSchNo key next to it is dropped.
                    /// </summary>
                    public string IncOfferedSch { get; set; }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Both null and "" hide the key. A string of spaces is not empty and is
                    /// written as it is.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }
                /// <summary>
                /// Trust row with four optional members. The country, the names and addresses,
                /// DateHeld and IncDrvTaxFlag are always written.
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
                    public Int64 IncDrvFromTrust { get; set; }
                    /// <summary>
                    /// A value of 0 omits IncDrvFromTrust; any other value, positive or negative,
                    /// is written.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Same nonzero test, applied to the offered amount.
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
                    /// Unlike in the signing-authority row, IncOfferedSch here is also dropped when
                    /// null or empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSch))
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// A null or empty IncOfferedSchNo is left out independently of IncOfferedSch,
                    /// so one can appear without the other.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }
                /// <summary>
                /// Row for income from other sources outside the country, with the same four
                /// optional members as the trust row.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NameOfPerson { get; set; }
                    public string AddressOfPerson { get; set; }
                    public Int64 IncDerived { get; set; }
                    /// <summary>
                    /// An IncDerived of 0 leaves the key out entirely rather than writing 0.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// NatureOfInc and IncDrvTaxFlag have no rule and are always written, even when
                    /// the amounts around them are dropped.
                    /// </summary>
                    public string NatureOfInc { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    public Int64 IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Nonzero test again: 0 omits the key, and any other value is written.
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
                    /// Null or empty hides the schedule name; any other text is written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSch))
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Applies the same null-or-empty test to the schedule number.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }
            //5Aof2014
            }
            /// <summary>
            /// Declared directly in ITRJson, beside ScheduleFAJson rather than inside it, so its
            /// full name is ITR2_22MainJson.ITRJson.Schedule5A2014Json.
            /// </summary>
            public class Schedule5A2014Json
            {
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// Only the Aadhaar value is optional. NameOfSpouse and PANOfSpouse are written
                /// even when empty.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (!string.IsNullOrEmpty(AadhaarOfSpouse))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Each head of income is its own Sch5AIncTypeJson instance. A head left null is
                /// dropped entirely, while an assigned instance writes all four of its amounts,
                /// zeros included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson HPHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
                /// <summary>
                /// Nothing here derives TotalHeadIncome from the three heads above. Keeping the
                /// figures consistent is up to the caller.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson TotalHeadIncome { get; set; }
                /// <summary>
                /// Shared by all four heads, so adding a field here adds it to every head object in
                /// the output.
                /// </summary>
                public class Sch5AIncTypeJson
                {
                    public Int64 IncRecvdUndHead { get; set; }
                    public Int64 AmtApprndOfSpouse { get; set; }
                    public Int64 AmtTDSDeducted { get; set; }
                    public Int64 TDSApprndOfSpouse { get; set; }
                }
            }
            /// <summary>
            /// Asset and liability schedule. The two asset groups are optional, while the liability
            /// amount is always written.
            /// </summary>
            public class ScheduleALJson
            {
                /// <summary>
                /// A null list omits the key, but an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MovableAssetJson MovableAsset { get; set; }
                /// <summary>
                /// Written as 0 when never set, even if both asset groups are absent.
                /// </summary>
                public Int64 LiabilityInRelatAssets { get; set; }
                /// <summary>
                /// AddressAL has no null handling attribute. A row without an address writes that
                /// key with a null value unless the serializer's settings say otherwise.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }
                    public AddressALJson AddressAL { get; set; }
                    public Int64 Amount { get; set; }

                    /// <summary>
                    /// Has two postal code fields, each dropped when unset. A caller can fill
                    /// PinCode for one kind of address and ZipCode for another, and an address with
                    /// neither carries no code at all.
                    /// </summary>
                    public class AddressALJson
                    {
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// A missing ResidenceName is dropped, while ResidenceNo above it is always
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (!string.IsNullOrEmpty(ResidenceName))
                                return true;
                            else
                                return false;
                        }
                        public string RoadOrStreet { get; set; }
                        /// <summary>
                        /// An empty RoadOrStreet is dropped just like ResidenceName.
                        /// </summary>
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (!string.IsNullOrEmpty(RoadOrStreet))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// LocalityOrArea, CityOrTownOrDistrict, StateCode and CountryCode are
                        /// written whether or not they are filled.
                        /// </summary>
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so 0 stands for unset and hides the key, while a
                        /// value such as 560001 is written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode is text, so the test is null or empty rather than zero.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (!string.IsNullOrEmpty(ZipCode))
                                return true;
                            else
                                return false;
                        }
                    }
                }
                /// <summary>
                /// Eight asset amounts with no omission rules. An unused category is written as 0
                /// rather than left out.
                /// </summary>
                public class MovableAssetJson
                {
                    public Int64 DepositsInBank { get; set; }
                    public Int64 SharesAndSecurities { get; set; }
                    public Int64 InsurancePolicies { get; set; }
                    public Int64 LoansAndAdvancesGiven { get; set; }
                    public Int64 CashInHand { get; set; }
                    public Int64 JewelleryBullionEtc { get; set; }
                    public Int64 ArchCollDrawPaintSulpArt { get; set; }
                    public Int64 VehiclYachtsBoatsAircrafts { get; set; }
                }
            }
            /// <summary>
            /// Income summary whose figures are all plain settable values. For example, TotalTI is
            /// not recalculated from Salaries, IncomeFromHP, CapGain and IncFromOS during
            /// serialization.
            /// </summary>
            public class PartB_TIJson
            {
                public Int64 Salaries { get; set; }
                public Int64 IncomeFromHP { get; set; }
                /// <summary>
                /// CapGain and IncFromOS are dropped when null, but Salaries and IncomeFromHP are
                /// always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJson CapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJson IncFromOS { get; set; }
                /// <summary>
                /// The Int64 figures from here down are written as given, 0 included, in the order
                /// declared.
                /// </summary>
                public Int64 TotalTI { get; set; }
                public Int64 CurrentYearLoss { get; set; }
                public Int64 BalanceAfterSetoffLosses { get; set; }
                public Int64 BroughtFwdLossesSetoff { get; set; }
                public Int64 GrossTotalIncome { get; set; }
                public Int64 IncChargeTaxSplRate111A112 { get; set; }
                public Int64 DeductionsUnderScheduleVIA { get; set; }
                public Int64 TotalIncome { get; set; }
                public Int64 IncChargeableTaxSplRates { get; set; }
                public Int64 NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public Int64 AggregateIncome { get; set; }
                public Int64 LossesOfCurrentYearCarriedFwd { get; set; }
                public Int64 DeemedIncomeUs115JC { get; set; }
                /// <summary>
                /// ShortTerm and LongTerm are optional sub-objects, but TotalCapGains is always
                /// written. A caller with only short-term gains can leave LongTerm null and still
                /// report a total.
                /// </summary>
                public class CapGainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShortTermJson ShortTerm { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LongTermJson LongTerm { get; set; }
                    public Int64 TotalCapGains { get; set; }
                    /// <summary>
                    /// The short-term buckets and TotalShortTerm are stored separately. Nothing
                    /// here sums the buckets.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public Int64 ShortTerm15Per { get; set; }
                        public Int64 ShortTerm30Per { get; set; }
                        public Int64 ShortTermAppRate { get; set; }
                        public Int64 ShortTermSplRateDTAA { get; set; }
                        public Int64 TotalShortTerm { get; set; }
                    }
                    /// <summary>
                    /// Long-term buckets follow the same pattern, with TotalLongTerm set by the
                    /// caller.
                    /// </summary>
                    public class LongTermJson
                    {
                        public Int64 LongTerm10Per { get; set; }
                        public Int64 LongTerm20Per { get; set; }
                        public Int64 LongTermSplRateDTAA { get; set; }
                        public Int64 TotalLongTerm { get; set; }
                    }
                }
                /// <summary>
                /// Four independent amounts. TotIncFromOS is not computed from the other three.
                /// </summary>
                public class IncFromOSJson
                {
                    public Int64 OtherSrcThanOwnRaceHorse { get; set; }
                    public Int64 IncChargblSplRate { get; set; }
                    public Int64 FromOwnRaceHorse { get; set; }
                    public Int64 TotIncFromOS { get; set; }
                }
            }
            /// <summary>
            /// Tax computation summary. Four amounts and the flag are always written, and the three
            /// nested groups are optional.
            /// </summary>
            public class PartB_TTIJson
            {
                public Int64 TaxPayDeemedTotIncUs115JC { get; set; }
                public Int64 Surcharge { get; set; }
                public Int64 HealthEduCess { get; set; }
                public Int64 TotalTaxPayablDeemedTotInc { get; set; }
                /// <summary>
                /// Each of the three groups disappears from the output when left null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJson TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJson Refund { get; set; }
                /// <summary>
                /// A plain string flag with no rule, written even when null under default settings.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }
                /// <summary>
                /// Mixes four optional sub-objects, each dropped when null, with Int64 amounts that
                /// are always written. Nothing links TotalSurcharge to the surcharge fields before
                /// it.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public Int64 Rebate87A { get; set; }
                    public Int64 TaxPayableOnRebate { get; set; }
                    public Int64 Surcharge25ofSI { get; set; }
                    public Int64 SurchargeOnAboveCrore { get; set; }
                    /// <summary>
                    /// The BeforeMarginal pair is stored alongside the pair above it. Each of the
                    /// four values must be supplied separately.
                    /// </summary>
                    public Int64 Surcharge25ofSIBeforeMarginal { get; set; }
                    public Int64 SurchargeOnAboveCroreBeforeMarginal { get; set; }
                    public Int64 TotalSurcharge { get; set; }
                    public Int64 EducationCess { get; set; }
                    public Int64 GrossTaxLiability { get; set; }
                    public Int64 GrossTaxPayable { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJson GrossTaxPay { get; set; }
                    public Int64 CreditUS115JD { get; set; }
                    public Int64 TaxPayAfterCreditUs115JD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    public Int64 NetTaxLiability { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntrstPayJson IntrstPay { get; set; }
                    public Int64 AggregateTaxInterestLiability { get; set; }
                    /// <summary>
                    /// Its four amounts are written together whenever the TaxPayableOnTI object
                    /// exists.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public Int64 TaxAtNormalRatesOnAggrInc { get; set; }
                        public Int64 TaxAtSpecialRates { get; set; }
                        public Int64 RebateOnAgriInc { get; set; }
                        public Int64 TaxPayableOnTotInc { get; set; }
                    }
                    /// <summary>
                    /// Optional group of three amounts, emitted only when GrossTaxPay is assigned.
                    /// </summary>
                    public class GrossTaxPayJson
                    {
                        public Int64 TaxInc17 { get; set; }
                        public Int64 TaxDeferred17 { get; set; }
                        public Int64 TaxDeferredPayableCY { get; set; }
                    }
                    /// <summary>
                    /// TotTaxRelief is a stored figure, not a sum of Section89, Section90 and
                    /// Section91.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public Int64 Section89 { get; set; }
                        public Int64 Section90 { get; set; }
                        public Int64 Section91 { get; set; }
                        public Int64 TotTaxRelief { get; set; }
                    }
                    /// <summary>
                    /// TotalIntrstPay is likewise a stored figure beside the individual interest
                    /// and fee amounts.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public Int64 IntrstPayUs234A { get; set; }
                        public Int64 IntrstPayUs234B { get; set; }
                        public Int64 IntrstPayUs234C { get; set; }
                        public Int64 LateFilingFee234F { get; set; }
                        public Int64 TotalIntrstPay { get; set; }
                    }
                }
                /// <summary>
                /// BalTaxPayable is always written, while the TaxesPaid breakdown is optional.
                /// </summary>
                public class TaxPaidJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxesPaidJson TaxesPaid { get; set; }
                    public Int64 BalTaxPayable { get; set; }
                    /// <summary>
                    /// TotalTaxesPaid is stored, not derived from AdvanceTax, TDS, TCS and
                    /// SelfAssessmentTax.
                    /// </summary>
                    public class TaxesPaidJson
                    {
                        public Int64 AdvanceTax { get; set; }
                        public Int64 TDS { get; set; }
                        public Int64 TCS { get; set; }
                        public Int64 SelfAssessmentTax { get; set; }
                        public Int64 TotalTaxesPaid { get; set; }
                    }
                }
                /// <summary>
                /// RefundDue is always written, 0 included, while bank details appear only when
                /// assigned.
                /// </summary>
                public class RefundJson
                {
                    public Int64 RefundDue { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }

                    /// <summary>
                    /// BankDtlsFlag is always written, while both lists are optional. A null list
                    /// omits its key and an empty one writes [].
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        public string BankDtlsFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
                    }
                    /// <summary>
                    /// All four fields are strings, including UseForRefund, so its values are
                    /// passed through unchecked.
                    /// </summary>
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForRefund { get; set; }
                    }
                    /// <summary>
                    /// Foreign bank entry whose four string fields are always written.
                    /// </summary>
                    public class ForeignBankDtlsJson
                    {
                        public string SWIFTCode { get; set; }
                        public string BankName { get; set; }
                        public string IBAN { get; set; }
                        public string CountryCode { get; set; }
                    }
                }
            }
            /// <summary>
            /// Nothing here sums the list. Payments with Amt 5000 and 7000 give a TotalTaxPayments
            /// of 12000 only if the caller sets it.
            /// </summary>
            public class ScheduleITJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                public Int64 TotalTaxPayments { get; set; }
                public class TaxPaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Same rule as the other string checks, with the branches swapped: null or
                    /// empty returns false and drops PaymentType.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is text, and SrlNoOfChaln and Amt are written even when 0.
                    /// </summary>
                    public string DateDep { get; set; }
                    public Int64 SrlNoOfChaln { get; set; }
                    public Int64 Amt { get; set; }
                }
            }
            /// <summary>
            /// TDS1 schedule: an optional list of salary rows plus a total that is always written
            /// and set by the caller.
            /// </summary>
            public class ScheduleTDS1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public Int64 TotalTDSonSalaries { get; set; }
                public class TDSonSalaryJson
                {
                    /// <summary>
                    /// The employer object is dropped when null, while the two amounts beside it
                    /// are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public Int64 IncChrgSal { get; set; }
                    public Int64 TotalTDSSal { get; set; }
                }
            }
            /// <summary>
            /// TDS2 schedule: an optional list of rows, plus a caller-set total that is always
            /// written.
            /// </summary>
            public class ScheduleTDS2Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public Int64 TotalTDSonOthThanSals { get; set; }
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// PANofOtherPerson and AadhaarOfOtherPerson are each left out when null or
                    /// empty.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// TANOfDeductor and TDSCreditName have no rule and are always written.
                    /// </summary>
                    public string TANOfDeductor { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Uses &gt; 0 rather than != 0, so a year of 0 and any negative year are both
                    /// left out, while a year such as 2021 is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Dropped when null. GrossAmount, AmtCarriedFwd and BroughtFwdTDSAmt around it
                    /// are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public Int64 GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// HeadOfIncome is omitted when null or empty, like the other optional strings.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(HeadOfIncome))
                            return true;
                        else
                            return false;
                    }
                    public Int64 AmtCarriedFwd { get; set; }
                }
            }
            public partial class ScheduleTDS3Json
            {
                /// <summary>
                /// Declared partial. The list of detail rows is dropped when null, and the total
                /// below is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public Int64 TotalTDS3OnOthThanSal { get; set; }
                public partial class TDS3onOthThanSalDtlsJson
                {
                    /// <summary>
                    /// TDS3onOthThanSalDtlsJson is also partial. Neither field declared here has a
                    /// JsonProperty attribute or a ShouldSerialize method in this declaration.
                    /// </summary>
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                }
            }
        }
    }
}
