/*
 * Defines a tree of plain data classes that Newtonsoft.Json writes to and reads from JSON, and
 * each property name becomes its JSON key unchanged. Beyond properties, the only code is a set of
 * public ShouldSerializeX methods. Newtonsoft finds each one by its name and skips property X when
 * it returns false: for a number when it is zero, for a string when it is null or empty.
 * Properties marked NullValueHandling.Ignore are skipped only when null. Under default settings,
 * properties with neither filter are written even when zero or null. Nested classes group row
 * types under the object that holds their list, and callers build the tree and fill every total
 * before serializing the root.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_26MainJson
    {
        public partial class ITR7Json
        {
            #region #GEN2
            #region Part A - GEN2
            public partial class PartA_GEN2Json
            {
                /// <summary>
                /// Holds flags, dates and nested detail blocks. The string properties are filtered
                /// in three different ways: some are dropped when null or empty through
                /// ShouldSerialize, some only when null through the attribute, and FirstReturnFlag
                /// and ProvisionsSec1310Applcbl are never dropped.
                /// </summary>
                public class OtherDetailsFor7Json
                {
                    /// <summary>
                    /// Its two text fields have no filter and are written even when null. The two
                    /// percentages disappear when exactly zero, and the row list disappears only
                    /// when null.
                    /// </summary>
                    public class OtherDetailsUs2_15Json
                    {
                        /// <summary>
                        /// One entry of AggAnnualRecptsofInst. Neither field is filtered, so every
                        /// entry writes both keys, for example
                        /// {"NameOfTheInstitution":null,"AggregateAnnualReceipts":0} for a fresh
                        /// instance.
                        /// </summary>
                        public class AggAnnualRecptsofInstJson
                        {
                            public string NameOfTheInstitution { get; set; }
                            public long AggregateAnnualReceipts { get; set; }
                        }
                        public string CharitablePurposeOfGeneralPublic { get; set; }
                        public string ActivityNature2_15 { get; set; }
                        public double PercntNatureOfTrade { get; set; }
                        /// <summary>
                        /// A value of 0.0 is omitted, and so is -0.0 because it compares equal to
                        /// zero. NaN is not equal to zero, so a NaN value would still be written.
                        /// When the key is absent, reading the JSON back leaves the property at 0.
                        /// </summary>
                        public bool ShouldSerializePercntNatureOfTrade() { if (PercntNatureOfTrade != 0) return true; else return false; }
                        public string ActivityRendering2_15 { get; set; }
                        public double PercntAnyTrade { get; set; }
                        /// <summary>
                        /// Same zero rule as PercntNatureOfTrade. A caller cannot emit an explicit
                        /// 0 for this key.
                        /// </summary>
                        public bool ShouldSerializePercntAnyTrade() { if (PercntAnyTrade != 0) return true; else return false; }
                        /// <summary>
                        /// A null list drops the key, but an empty list is written as []. Leave it
                        /// null when no rows should appear at all.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJson> AggAnnualRecptsofInst { get; set; }
                    }
                    public class OtherDetailsUs80GJson
                    {
                        /// <summary>
                        /// Written on every serialization, unlike the two fields below it, which
                        /// vanish when blank.
                        /// </summary>
                        public string ApprovalUs80G { get; set; }
                        public string ApprovalNo { get; set; }
                        /// <summary>
                        /// Null and "" both suppress the key. JSON read back without the key leaves
                        /// the property null, so an empty string does not survive a round trip.
                        /// </summary>
                        public bool ShouldSerializeApprovalNo() { if (String.IsNullOrEmpty(ApprovalNo)) return false; else return true; }
                        /// <summary>
                        /// Kept as text. Nothing here checks its format, so whatever string is set
                        /// is written as it is.
                        /// </summary>
                        public string DateOfApproval { get; set; }
                        public bool ShouldSerializeDateOfApproval() { if (String.IsNullOrEmpty(DateOfApproval)) return false; else return true; }
                    }
                    /// <summary>
                    /// This block as a whole is dropped only when its reference is null. A fresh
                    /// instance still writes {"RegUnForeignContribution":null}, because that first
                    /// field has no filter while the other four are all blank or zero.
                    /// </summary>
                    public class OtherDetailsFCJson
                    {
                        public string RegUnForeignContribution { get; set; }
                        public string RegistrationNo { get; set; }
                        public bool ShouldSerializeRegistrationNo() { if (string.IsNullOrEmpty(RegistrationNo)) return false; else return true; }
                        public string DateOfRegistration { get; set; }
                        public bool ShouldSerializeDateOfRegistration() { if (string.IsNullOrEmpty(DateOfRegistration)) return false; else return true; }
                        public long AmtReceivedFromOutSideIndia { get; set; }
                        /// <summary>
                        /// Zero is omitted, so a real amount of 0 and an unset amount produce
                        /// identical JSON, and both read back as 0.
                        /// </summary>
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia() { if (AmtReceivedFromOutSideIndia != 0) return true; else return false; }
                        public string PurposeOfReceivedAmt { get; set; }
                        public bool ShouldSerializePurposeOfReceivedAmt() { if (string.IsNullOrEmpty(PurposeOfReceivedAmt)) return false; else return true; }
                    }
                    /// <summary>
                    /// Has no attribute, so a null value is written as "OtherDetailsUs2_15":null
                    /// under default settings. OtherDetailsFC further down is omitted instead.
                    /// </summary>
                    public OtherDetailsUs2_15Json OtherDetailsUs2_15 { get; set; }
                    public string ChangeInActivitiesDuringYr { get; set; }
                    /// <summary>
                    /// Drops the key for null or "". The fields marked with the attribute, such as
                    /// FreshRegSec12A, drop it only for null.
                    /// </summary>
                    public bool ShouldSerializeChangeInActivitiesDuringYr() { if (string.IsNullOrEmpty(ChangeInActivitiesDuringYr)) return false; else return true; }
                    public string DateOfChange { get; set; }
                    public bool ShouldSerializeDateOfChange() { if (string.IsNullOrEmpty(DateOfChange)) return false; else return true; }
                    /// <summary>
                    /// Only null suppresses this key, and an empty string is written as "". Setting
                    /// "" here therefore behaves differently from setting "" on
                    /// ChangeInActivitiesDuringYr.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FreshRegSec12A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FreshRegGrantedUs12AA { get; set; }
                    /// <summary>
                    /// Same empty-string rule as DateOfChange. The date is text and is not parsed
                    /// or validated.
                    /// </summary>
                    public string DateOfFreshReg { get; set; }
                    public bool ShouldSerializeDateOfFreshReg() { if (string.IsNullOrEmpty(DateOfFreshReg)) return false; else return true; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OtherDetailsFCJson OtherDetailsFC { get; set; }
                    /// <summary>
                    /// This field and the next carry no filter, so they always appear, as null when
                    /// unset.
                    /// </summary>
                    public string FirstReturnFlag { get; set; }
                    public string ProvisionsSec1310Applcbl { get; set; }
                    /// <summary>
                    /// This and the next three flags appear only when non-null. An empty string is
                    /// still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Clause15Sec2ProvisioFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string SubClauseiSec12AViolateFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string SubClauseiiSec12AViolateFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string SubSec1Sec12AViolateFlag { get; set; }
                }
                /// <summary>
                /// AuditedSection and AuditFlag are always written, and every other field is
                /// omitted when blank or zero. A fresh instance therefore serializes to just those
                /// two keys with null values.
                /// </summary>
                public class AuditDetailsJson
                {
                    public string AuditedSection { get; set; }
                    public string AuditFlag { get; set; }
                     public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName() { if (String.IsNullOrEmpty(AudFrmName)) return false; else return true; }
                    public string AudFrmPAN { get; set; }
                    public bool ShouldSerializeAudFrmPAN() { if (String.IsNullOrEmpty(AudFrmPAN)) return false; else return true; }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar() { if (String.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true; }
                    public string AuditReportFurnishDate { get; set; }
                    public bool ShouldSerializeAuditReportFurnishDate() { if (String.IsNullOrEmpty(AuditReportFurnishDate)) return false; else return true; }
                    public long AckNumAudtRpt { get; set; }
                    /// <summary>
                    /// A long compared with zero, so 0 suppresses the key. Negative numbers are
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeAckNumAudtRpt() { if (AckNumAudtRpt != 0) return true; else return false; }
                    public string OtherSectionDesc { get; set; }
                    public bool ShouldSerializeOtherSectionDesc() { if (String.IsNullOrEmpty(OtherSectionDesc)) return false; else return true; }
                }
                /// <summary>
                /// AuditedAct and AuditedSection are always written, while the two fields with
                /// ShouldSerialize methods vanish when null or empty.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJson
                {
                    public string AuditedAct { get; set; }
                    public string AuditedActOther { get; set; }
                    public bool ShouldSerializeAuditedActOther() { if (String.IsNullOrEmpty(AuditedActOther)) return false; else return true; }
                    public string AuditedSection { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit() { if (String.IsNullOrEmpty(DateOfAudit)) return false; else return true; }
                }
                /// <summary>
                /// PartnerOrMemberName and Status are always written. The address object is dropped
                /// when null, and the share percentage and identifiers are dropped when zero or
                /// blank.
                /// </summary>
                public class PartnerOrMemberInfoJson
                {
                    /// <summary>
                    /// AddrDetail, CityOrTownOrDistrict, StateCode and CountryCode have no filter
                    /// and appear even when null. PinCode and ZipCode each vanish on their own, so
                    /// an address may carry either one, both or neither.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// An int compared with zero: 0 drops the key and any other value,
                        /// including a negative one, is written.
                        /// </summary>
                        public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode() { if (String.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    }
                    public string PartnerOrMemberName { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public double SharePercentage { get; set; }
                    /// <summary>
                    /// Same zero test as the other percentages. A double of 0.0 cannot be sent
                    /// explicitly.
                    /// </summary>
                    public bool ShouldSerializeSharePercentage() { if (SharePercentage != 0) return true; else return false; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (String.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() { if (String.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string Status { get; set; }
                }
                /// <summary>
                /// Unlike PartnerOrMemberInfoJson, ShareHoldingPercentage, MobileNo, Name,
                /// Relation, ResidentOfIndia and Address have no filter. A fresh instance therefore
                /// writes zeros and nulls for them, and drops only UniqueIdentNumber, IDCode and
                /// EmailAddress.
                /// </summary>
                public class AuthorFounderDtls5percentJson
                {
                    public string Name { get; set; }
                    public string Relation { get; set; }
                    public double ShareHoldingPercentage { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber() { if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true; }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode() { if (string.IsNullOrEmpty(IDCode)) return false; else return true; }
                    public string Address { get; set; }
                    /// <summary>
                    /// A long, so it is written as a number and keeps no leading zeros. A value of
                    /// 0 is still emitted because there is no ShouldSerialize method.
                    /// </summary>
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                    public bool ShouldSerializeEmailAddress() { if (String.IsNullOrEmpty(EmailAddress)) return false; else return true; }
                }
                /// <summary>
                /// A separate type from AuthorFounderDtls5percentJson, with fewer fields.
                /// BeneficialPercentage has no filter and is written even at 0, so changes to one
                /// class do not carry over to the other.
                /// </summary>
                public class AuthorFounderDtls5percentNonIndJson
                {
                    public string Name { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber() { if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true; }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode() { if (string.IsNullOrEmpty(IDCode)) return false; else return true; }
                    public string Address { get; set; }
                    public double BeneficialPercentage { get; set; }
                }
                /// <summary>
                /// This list is a member of PartA_GEN2Json itself, even though it sits among nested
                /// class declarations. It is dropped only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionUs13_3bDtlsJson> ContributionUs13_3bDtls { get; set; }
                /// <summary>
                /// Name and Address are always written. PAN, AadhaarCardNo and AadhaarEnrolmentId
                /// are each dropped independently when blank, so a row can carry any subset of the
                /// three.
                /// </summary>
                public class ContributionUs13_3bDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId() { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                }
                /// <summary>
                /// Also a member of PartA_GEN2Json rather than of a nested class. A null list drops
                /// the key and an empty list writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionHUFDtlsJson> ContributionHUFDtls { get; set; }
                /// <summary>
                /// Same shape and filters as ContributionUs13_3bDtlsJson but a distinct type. The
                /// JSON produced per row is identical in layout.
                /// </summary>
                public class ContributionHUFDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId() { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                }
            }
            #endregion
            #region Schedule I
            /// <summary>
            /// Pairs a row list with thirteen long totals. Nothing in this class sums the rows into
            /// the totals, so callers must set every Tot value themselves. All totals are written
            /// even when 0.
            /// </summary>
            public class ITRScheduleIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleIJson> ScheduleI { get; set; }
                public long TotAmountAccumlated { get; set; }
                public long TotAmountAppliedPreviousYear { get; set; }
                public long TotBalanceAfterPY { get; set; }
                public long TotAmtTxdErlAssYr { get; set; }
                public long TotBalAvailApp { get; set; }
                public long TotAmountAppliedDuringYear { get; set; }
                public long TotAmountAppliedDuringYearOtherPurpose { get; set; }
                public long TotAmountCreditedTrust { get; set; }
                public long TotBalanceAmount { get; set; }
                public long TotAmountInvested { get; set; }
                public long TotAmountInvestedInOtherMode { get; set; }
                public long TotAmountNotUtilized { get; set; }
                public long TotAmountDeemedUs11 { get; set; }
                /// <summary>
                /// Every numeric column is written even when 0. Only AccumulationPurpose is
                /// dropped, when it is null or empty.
                /// </summary>
                public class ScheduleIJson
                {
                    /// <summary>
                    /// Held as a number, whereas the year columns in ScheduleDJson and
                    /// YrOfAccDtlsJson are strings. The JSON type therefore differs between
                    /// schedules.
                    /// </summary>
                    public long AccumlatedYear { get; set; }
                    public long AmountAccumlated { get; set; }
                    public string AccumulationPurpose { get; set; }
                    public bool ShouldSerializeAccumulationPurpose() { if (string.IsNullOrEmpty(AccumulationPurpose)) return false; else return true; }
                    public long AmountAppliedPreviousYear { get; set; }
                    public long BalanceAfterPY { get; set; }
                    public long AmtTxdErlAssYr { get; set; }
                    public long BalAvailApp { get; set; }
                    public long AmountAppliedDuringYear { get; set; }
                    public long AmountAppliedDuringYearOtherPurpose { get; set; }
                    public long AmountCreditedTrust { get; set; }
                    public long BalanceAmount { get; set; }
                    public long AmountInvested { get; set; }
                    public long AmountInvestedInOtherMode { get; set; }
                    public long AmountNotUtilized { get; set; }
                    public long AmountDeemedUs11 { get; set; }
                }
            }
            #endregion       
            #region Schedule IA
            /// <summary>
            /// GrandTotal and each row's Total are plain stored values with no computation here. A
            /// null row list drops the key, while GrandTotal is always written.
            /// </summary>
            public class ITRScheduleIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccDtlsJson> YrOfAccDtls { get; set; }
                public long GrandTotal { get; set; }
                public class YrOfAccDtlsJson
                {
                    public string YrOfAccumulationIA { get; set; }
                    /// <summary>
                    /// Each column is its own property, and its name is the JSON key. Every row
                    /// writes all four columns plus Total, with 0 for any column left unset.
                    /// </summary>
                    public long AssYr22_23 { get; set; }
                    public long AssYr23_24 { get; set; }
                    public long AssYr24_25 { get; set; }
                    public long AssYr25_26 { get; set; }
                    public long Total { get; set; }
                }
            }
            #endregion
            #region Schedule D
            /// <summary>
            /// Holds rows and seven long totals. The totals are not derived from the rows here and
            /// are written even when 0.
            /// </summary>
            public class ITRScheduleDJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleDJson> ScheduleD { get; set; }
                public long TotOutOfDeemedAmtReqApp { get; set; }
                public long TotAmtTxdErlAssYr { get; set; }
                public long TotAmountAppliedPY { get; set; }
                public long TotAmountToBeApplied { get; set; }
                public long TotAmountAppliedCurrAY { get; set; }
                public long TotAmountNotAppliedCurrAY { get; set; }
                public long TotBalanceAmount { get; set; }
                public class ScheduleDJson
                {
                    /// <summary>
                    /// Text, unlike AccumlatedYear in ScheduleIJson, so it is written as a JSON
                    /// string.
                    /// </summary>
                    public string AppliedYear { get; set; }
                    public long AmountAppliedPY { get; set; }
                    public string DeemedApplicationReason { get; set; }
                    public string ReasonDesc { get; set; }
                    /// <summary>
                    /// Only ReasonDesc is filtered. DeemedApplicationReason above is written even
                    /// when null.
                    /// </summary>
                    public bool ShouldSerializeReasonDesc() { if (string.IsNullOrEmpty(ReasonDesc)) return false; else return true; }
                    public long OutOfDeemedAmtReqApp { get; set; }
                    public long AmtTxdErlAssYr { get; set; }
                    public long AmountToBeApplied { get; set; }
                    public long AmountAppliedCurrAY { get; set; }
                    public long AmountNotAppliedCurrAY { get; set; }
                    public long BalanceAmount { get; set; }
                }
            }
            #endregion
            #region Schedule DA
            /// <summary>
            /// Has the same layout as ITRScheduleIAJson plus the extra AssYrPriorToAY column. Its
            /// Total and GrandTotal are likewise stored values.
            /// </summary>
            public class ITRScheduleDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccumDtlsJson> YrOfAccumDtls { get; set; }
                public long GrandTotal { get; set; }
                public class YrOfAccumDtlsJson
                {
                    public string YrOfAccumulationDA { get; set; }
                    public long AssYrPriorToAY { get; set; }
                    public long AssYr22_23 { get; set; }
                    public long AssYr23_24 { get; set; }
                    public long AssYr24_25 { get; set; }
                    public long AssYr25_26 { get; set; }
                    public long Total { get; set; }
                }
            }
            #endregion
            #region Schedule J
            /// <summary>
            /// Holds six optional blocks, each dropped when null. An instance with none of them set
            /// serializes to {}.
            /// </summary>
            public class ITRScheduleJJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A1Json ScheduleJ_A1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A2Json ScheduleJ_A2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs11_5Json ScheduleJUs11_5 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs13_3Json ScheduleJUs13_3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJOtherInvstmtsJson ScheduleJOtherInvstmts { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJVoluntaryContributionJson ScheduleJVoluntaryContribution { get; set; }
                /// <summary>
                /// TotalInvestmentAmt is always written, and it is not computed from the rows.
                /// </summary>
                public class ScheduleJUs11_5Json
                {
                    public class ScheduleJUs11_5DtlsJson
                    {
                        public string InvestementOutOff { get; set; }
                        public string ModeOfInvestment { get; set; }
                        public long AmtOfInvestment { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJson> ScheduleJUs11_5Dtls { get; set; }
                    public long TotalInvestmentAmt { get; set; }
                }
                /// <summary>
                /// Rows write every field without filtering. PercentOfCapitalConcern is a string,
                /// so it is emitted as a JSON string rather than a number.
                /// </summary>
                public class ScheduleJUs13_3Json
                {
                    public class ScheduleJUs13_3DtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                        public long IncFromInvestment { get; set; }
                        public string PercentOfCapitalConcern { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJson> ScheduleJUs13_3Dtls { get; set; }
                    /// <summary>
                    /// These three totals are independent of the row list and are always written, 0
                    /// included.
                    /// </summary>
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                    public long TotalIncFromInvestment { get; set; }
                }
                /// <summary>
                /// Rows have the same first five columns as ScheduleJUs13_3DtlsJson but no income
                /// or percent fields. The block carries only two totals.
                /// </summary>
                public class ScheduleJOtherInvstmtsJson
                {
                    public class ScheduleJOtherInvstmtsDtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                    }
                   [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJOtherInvstmtsDtlsJson> ScheduleJOtherInvstmtsDtls { get; set; }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                }
               /// <summary>
               /// Every row value and every total is a long with no filter, so zeros are written
               /// throughout. A null row list is the only thing dropped.
               /// </summary>
               public class ScheduleJVoluntaryContributionJson
                {
                    public class ScheduleJVoluntaryContributionDtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public long ValueOfContribution { get; set; }
                        public long ValueOfContributionObj { get; set; }
                        public long AmtInvestedUs11 { get; set; }
                        public long BalIncUs11 { get; set; }
                    }
                   [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJVoluntaryContributionDtlsJson> ScheduleJVoluntaryContributionDtls { get; set; }
                    /// <summary>
                    /// Set by the caller and not summed from the rows here.
                    /// </summary>
                    public long TotalValueOfContribution { get; set; }
                    public long TotalValOfContrbnAppdTwrdsObj { get; set; }
                    public long TotalAmtInvestedUs11 { get; set; }
                    public long TotalBalIncUs11 { get; set; }
                }
                /// <summary>
                /// Rows write all numeric columns even at 0, and only FinacialYr is dropped when
                /// blank. CorpusDonation is written even when null.
                /// </summary>
                public class ScheduleJ_A1Json
                {
                    public class ScheduleJ_A1DtlsJson
                    {
                        public string CorpusDonation { get; set; }
                        public long OpeningBlc { get; set; }
                        public long ReceivedCorpus { get; set; }
                        public long AppliedPY { get; set; }
                        public long AmtDepositedBack { get; set; }
                        /// <summary>
                        /// This row column shares its name with the block total
                        /// TotAmtDepositedBack, but they are separate properties on different
                        /// classes. The block also carries TotTotAmtDepositedBack.
                        /// </summary>
                        public long TotAmtDepositedBack { get; set; }
                        public string FinacialYr { get; set; }
                        /// <summary>
                        /// Drops the key for null or "". When reading back, a missing key leaves
                        /// the property null.
                        /// </summary>
                        public bool ShouldSerializeFinacialYr() { if (string.IsNullOrEmpty(FinacialYr)) return false; else return true; }
                        public long ClosingBlc { get; set; }
                        public long Investment_11_5 { get; set; }
                        public long AmtTxdAssYr22_23 { get; set; }
                        public long Investment_11_5_Other { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJ_A1DtlsJson> ScheduleJ_A1Dtls { get; set; }
                    /// <summary>
                    /// Each total is a separate stored long that is always written. Keeping them
                    /// consistent with the rows is up to the caller.
                    /// </summary>
                    public long TotOpeningBlc { get; set; }
                    public long TotReceivedCorpus { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotAmtDepositedBack { get; set; }
                    public long TotTotAmtDepositedBack { get; set; }
                    public long TotClosingBlc { get; set; }
                    public long TotAmtTxdAssYr22_23 { get; set; }
                    public long TotInvestment_11_5 { get; set; }
                    public long TotInvestment_11_5_Other { get; set; }
                }
                /// <summary>
                /// Mirrors ScheduleJ_A1Json for loan rows. FinacialYr is the only filtered field,
                /// and every long, TotRepOfLoan included, is written even when 0.
                /// </summary>
                public class ScheduleJ_A2Json
                {
                    public class ScheduleJ_A2DtlsJson
                    {
                        public long OpeningBlc { get; set; }
                        public long LoanBorrow { get; set; }
                        public long AppliedPY { get; set; }
                        public long Repayment { get; set; }
                        public string FinacialYr { get; set; }
                        public bool ShouldSerializeFinacialYr() { if (string.IsNullOrEmpty(FinacialYr)) return false; else return true; }
                        public long TotRepOfLoan { get; set; }
                        public long ClosingBlc { get; set; }
                    }
                   [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJ_A2DtlsJson> ScheduleJ_A2Dtls { get; set; }
                    /// <summary>
                    /// These six totals are stored values that are always written, with no link to
                    /// the rows in code.
                    /// </summary>
                    public long TotOpeningBlc { get; set; }
                    public long TotLoanBorrow { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotRepayment { get; set; }
                    public long TotTotRepOfLoan { get; set; }
                    public long TotClosingBlc { get; set; }
                }
            }
            #endregion
            #endregion  
        }
    }
}
