/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from JSON under
 * ITR7U_23MainJson.ITR7Json: general details, audit and partner records, the 139_8A block, and
 * schedules I, IA, D, DA and J. No method here computes anything. The only logic is a set of
 * ShouldSerializeX methods, which the serializer finds by name and calls before writing property
 * X, dropping the key when the method returns false. Strings are dropped when null or empty and
 * numbers when zero, while properties marked NullValueHandling.Ignore are dropped only when null.
 * Row lists and their Tot or Total fields are separate properties, so callers must fill both.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_23MainJson
    {
        public partial class ITR7Json
        {
            public partial class PartA_GEN2Json
            {
                public partial class OtherDetailsFor7Json
                {
                    public partial class OtherDetailsUs2_15Json
                    {
                        /// <summary>
                        /// Newtonsoft.Json pairs this method with PercntNatureOfTrade by its exact
                        /// name, and the key is left out when the value equals zero. Renaming the
                        /// property or the method without the other silently stops the omission.
                        /// Reading JSON never calls these methods, so on input a missing key just
                        /// leaves the property at its default.
                        /// </summary>
                        public bool ShouldSerializePercntNatureOfTrade()
                        {
                            if (PercntNatureOfTrade != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Has no ShouldSerialize method and no attribute, so it is written on
                        /// every serialization. A null value comes out as null unless the caller's
                        /// serializer settings drop nulls.
                        /// </summary>
                        public string ActivityRendering2_15 { get; set; }
                        public double PercntAnyTrade { get; set; }
                        /// <summary>
                        /// The comparison on a double is exact: 0.0 and -0.0 both equal 0 and are
                        /// omitted, while a small value such as 0.01 is written.
                        /// </summary>
                        public bool ShouldSerializePercntAnyTrade()
                        {
                            if (PercntAnyTrade != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Ignore applies only to a null list; an empty list is still written as
                        /// []. The attribute sets no PropertyName, so the JSON key stays the C#
                        /// property name, and renaming the property changes the output.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJson> AggAnnualRecptsofInst { get; set; }
                        /// <summary>
                        /// Each row pairs a text name with a whole-number receipts amount. Neither
                        /// field has a ShouldSerialize method, so both are written for every row,
                        /// an amount of 0 included.
                        /// </summary>
                        public class AggAnnualRecptsofInstJson
                        {
                            public string NameOfTheInstitution { get; set; }
                            public long AggregateAnnualReceipts { get; set; }
                        }
                    }
                    /// <summary>
                    /// ApprovalUs80G is always written, while ApprovalNo and DateOfApproval are
                    /// left out when null or empty. A record with only ApprovalUs80G set therefore
                    /// serializes to a single key.
                    /// </summary>
                    public class OtherDetailsUs80GJson
                    {
                        public string ApprovalUs80G { get; set; }
                        public string ApprovalNo { get; set; }
                        public bool ShouldSerializeApprovalNo()
                        {
                            // string.IsNullOrEmpty treats only null and "" as empty. A value made
                            // of a single space passes this check and is written as it stands.
                            if (string.IsNullOrEmpty(ApprovalNo))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Held as plain text, so nothing here parses or checks the date format;
                        /// the string goes out exactly as set.
                        /// </summary>
                        public string DateOfApproval { get; set; }
                        public bool ShouldSerializeDateOfApproval()
                        {
                            if (string.IsNullOrEmpty(DateOfApproval))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// RegUnForeignContribution is always written. The registration number,
                    /// registration date, amount and purpose are each dropped when empty or zero,
                    /// so a record with only the first field set carries one key.
                    /// </summary>
                    public class OtherDetailsFCJson
                    {
                        public string RegUnForeignContribution { get; set; }
                        public string RegistrationNo { get; set; }
                        public bool ShouldSerializeRegistrationNo()
                        {
                            if (string.IsNullOrEmpty(RegistrationNo))
                                return false;
                            else
                                return true;
                        }
                        public string DateOfRegistration { get; set; }
                        public bool ShouldSerializeDateOfRegistration()
                        {
                            if (string.IsNullOrEmpty(DateOfRegistration))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// A whole-number amount that is omitted at 0. On deserialization a missing
                        /// key leaves a new object at 0 anyway, so a value of 0 survives a
                        /// write-then-read round trip.
                        /// </summary>
                        public long AmtReceivedFromOutSideIndia { get; set; }
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia()
                        {
                            if (AmtReceivedFromOutSideIndia != 0)
                                return true;
                            else
                                return false;
                        }
                        public string PurposeOfReceivedAmt { get; set; }
                        public bool ShouldSerializePurposeOfReceivedAmt()
                        {
                            if (string.IsNullOrEmpty(PurposeOfReceivedAmt))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                /// <summary>
                /// AuditedSection and AuditFlag have no ShouldSerialize method and are always
                /// written. Every other field is a string that is dropped when null or empty, so
                /// unset fields disappear from the output instead of showing as "".
                /// </summary>
                public class AuditDetailsJson
                {
                    public string AuditedSection { get; set; }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit()
                    {
                        if (string.IsNullOrEmpty(DateOfAudit))
                            return false;
                        else
                            return true;
                    }
                    public string AuditorName { get; set; }
                    public bool ShouldSerializeAuditorName()
                    {
                        if (string.IsNullOrEmpty(AuditorName))
                            return false;
                        else
                            return true;
                    }
                    public string AuditorMemNo { get; set; }
                    public bool ShouldSerializeAuditorMemNo()
                    {
                        if (string.IsNullOrEmpty(AuditorMemNo))
                            return false;
                        else
                            return true;
                    }
                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName()
                    {
                        if (string.IsNullOrEmpty(AudFrmName))
                            return false;
                        else
                            return true;
                    }
                    public string AudFrmPAN { get; set; }
                    public bool ShouldSerializeAudFrmPAN()
                    {
                        if (string.IsNullOrEmpty(AudFrmPAN))
                            return false;
                        else
                            return true;
                    }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        if (string.IsNullOrEmpty(AudFrmAadhaar))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Separate from DateOfAudit above. Each has its own key and its own omission
                    /// check, and nothing here copies one into the other.
                    /// </summary>
                    public string AuditDate { get; set; }
                    public bool ShouldSerializeAuditDate()
                    {
                        if (string.IsNullOrEmpty(AuditDate))
                            return false;
                        else
                            return true;
                    }
                    public string AuditReportFurnishDate { get; set; }
                    public bool ShouldSerializeAuditReportFurnishDate()
                    {
                        if (string.IsNullOrEmpty(AuditReportFurnishDate))
                            return false;
                        else
                            return true;
                    }
                    public string OtherSectionDesc { get; set; }
                    public bool ShouldSerializeOtherSectionDesc()
                    {
                        if (string.IsNullOrEmpty(OtherSectionDesc))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// AuditedAct and AuditedSection are always written; AuditedActOther and
                /// DateOfAudit are dropped when empty. This class has its own
                /// ShouldSerializeDateOfAudit, which governs only its own DateOfAudit and not the
                /// one in AuditDetailsJson.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJson
                {
                    public string AuditedAct { get; set; }
                    public string AuditedActOther { get; set; }
                    public bool ShouldSerializeAuditedActOther()
                    {
                        if (string.IsNullOrEmpty(AuditedActOther))
                            return false;
                        else
                            return true;
                    }
                    public string AuditedSection { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit()
                    {
                        if (string.IsNullOrEmpty(DateOfAudit))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// PartnerOrMemberName and Status are always written. The address is dropped when
                /// null, the share percentage when zero, and the PAN and AadhaarCardNo strings when
                /// empty.
                /// </summary>
                public class PartnerOrMemberInfoJson
                {
                    public string PartnerOrMemberName { get; set; }
                    /// <summary>
                    /// A null address removes the whole nested object. A non-null but empty
                    /// AddressDetailWithZipCodeJson is still written: PinCode 0 and a null ZipCode
                    /// are dropped, while the other four string fields are emitted, as null if
                    /// unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public double SharePercentage { get; set; }
                    public bool ShouldSerializeSharePercentage()
                    {
                        // For example, a share of 0 is omitted and a share of 12.5 is written as
                        // 12.5; reading JSON without the key leaves 0.
                        if (SharePercentage != 0)
                            return true;
                        else
                            return false;
                    }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(PAN))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }
                    public string Status { get; set; }
                    /// <summary>
                    /// Carries both an int PinCode and a string ZipCode, and each is dropped when
                    /// unset (0 or empty). An address can therefore carry either one, both or
                    /// neither in its output.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                /// <summary>
                /// Unlike SharePercentage in PartnerOrMemberInfoJson, ShareHoldingPercentage has no
                /// ShouldSerialize method, so 0 is written as 0. MobileNo is likewise always
                /// present, 0 included. Only UniqueIdentNumber, IDCode and EmailAddress are left
                /// out when empty.
                /// </summary>
                public class AuthorFounderDtls5percentJson
                {
                    public string Name { get; set; }
                    public string Relation { get; set; }
                    public double ShareHoldingPercentage { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber()
                    {
                        if (string.IsNullOrEmpty(UniqueIdentNumber))
                            return false;
                        else
                            return true;
                    }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode()
                    {
                        if (string.IsNullOrEmpty(IDCode))
                            return false;
                        else
                            return true;
                    }
                    public string Address { get; set; }
                    /// <summary>
                    /// Stored as a long, so it is written as a JSON number, not as text.
                    /// </summary>
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                    public bool ShouldSerializeEmailAddress()
                    {
                        if (string.IsNullOrEmpty(EmailAddress))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Shares the identity fields and their empty-string omission with
                /// AuthorFounderDtls5percentJson but has no relation, mobile or email field.
                /// BeneficialPercentage has no ShouldSerialize method and is written even at 0.
                /// </summary>
                public class AuthorFounderDtls5percentNonIndJson
                {
                    public string Name { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber()
                    {
                        if (string.IsNullOrEmpty(UniqueIdentNumber))
                            return false;
                        else
                            return true;
                    }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode()
                    {
                        if (string.IsNullOrEmpty(IDCode))
                            return false;
                        else
                            return true;
                    }
                    public string Address { get; set; }
                    public double BeneficialPercentage { get; set; }
                }
                /// <summary>
                /// Has the same members and omission rules as ContributionHUFDtlsJson but is a
                /// distinct type, so a change to one does not carry over to the other. Name and
                /// Address are always written; the three identifier strings are dropped when empty.
                /// </summary>
                public class ContributionUs13_3bDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(PAN))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                            return false;
                        else
                            return true;
                    }
                }
                public class ContributionHUFDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(PAN))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// PAN, Name, AssessmentYear, PreviouslyFiledForThisAY, LaidOutIn_139_8A,
            /// ITRFormUpdatingInc and UpdatedReturnDuringPeriod are always written. The Aadhaar
            /// strings and PreviouslyFiledForThisAY_139_8A are dropped when empty, and the two
            /// nested objects are dropped when null.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN { get; set; }
                /// <summary>
                /// The initializer runs when the object is constructed, before the deserializer
                /// assigns properties. JSON without an AssessmentYear key therefore leaves "2021",
                /// while a key in the input replaces it. A new instance serializes "2021" unless
                /// the caller assigns another value.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
                public string Name { get; set; }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
                public string PreviouslyFiledForThisAY { get; set; }
                /// <summary>
                /// Independent of PreviouslyFiledForThisAY on the line above. That one is always
                /// written, while this one is dropped when null or empty.
                /// </summary>
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A null Applicable_139_8A removes the key entirely. A set instance is written
                /// with its own per-field rules.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                /// <summary>
                /// ITRForm is dropped when empty, but AcknowledgementNo and OrigRetFiledDate have
                /// no ShouldSerialize method and are always written, as null if unset.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;
                    }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
                /// <summary>
                /// Both strings have no omission rule and appear on every serialization.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                /// <summary>
                /// Dropped when null. A set instance always writes its reasons list, while
                /// DateofNotice and DIN follow their own empty-string checks.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// Unlike most lists in this file, this one has no NullValueHandling attribute,
                    /// so a null list is not dropped by an attribute. Each row holds a single
                    /// reason string.
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                    /// <summary>
                    /// Dropped when null or empty; the same rule applies to DIN below.
                    /// </summary>
                    public string DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        else
                            return true;
                    }
                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Has no omission rule and is always written.
                /// </summary>
                public string UpdatedReturnDuringPeriod { get; set; }
            }
            /// <summary>
            /// Holds the ScheduleI rows plus a Tot field for each amount column except
            /// AccumlatedYear. Nothing in this class sums the rows, so each Tot holds whatever the
            /// caller assigns. For example, two rows with AmountAccumlated 1000 and 2500 leave
            /// TotAmountAccumlated at 0 until the caller sets 3500.
            /// </summary>
            public class ITRScheduleIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleIJson> ScheduleI { get; set; }
                /// <summary>
                /// Only AccumulationPurpose is dropped when empty. Every long column,
                /// AccumlatedYear included, is written on every row, zeros included.
                /// </summary>
                public class ScheduleIJson
                {
                    public long AccumlatedYear { get; set; }
                    public long AmountAccumlated { get; set; }
                    public string AccumulationPurpose { get; set; }
                    public bool ShouldSerializeAccumulationPurpose()
                    {
                        if (string.IsNullOrEmpty(AccumulationPurpose))
                            return false;
                        else
                            return true;
                    }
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
                /// <summary>
                /// The Tot fields have no ShouldSerialize methods, so a total of 0 is still
                /// written.
                /// </summary>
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
            }
            /// <summary>
            /// Holds only the row list, dropped when null. Each row has a string label, five
            /// per-year long columns and a Total, all always written. Total is not computed from
            /// the columns here: values of 100 and 200 still leave Total at 0 unless the caller
            /// sets 300.
            /// </summary>
            public class ITRScheduleIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccDtlsJson> YrOfAccDtls { get; set; }
                public class YrOfAccDtlsJson
                {
                    public string YrOfAccumulationIA { get; set; }
                    public long AssYr18_19 { get; set; }
                    public long AssYr19_20 { get; set; }
                    public long AssYr20_21 { get; set; }
                    public long AssYr21_22 { get; set; }
                    public long AssYr22_23 { get; set; }
                    public long Total { get; set; }
                }
            }
            /// <summary>
            /// Row amounts AmountAppliedPY, OutOfDeemedAmtReqApp, AmtTxdErlAssYr, AmountToBeApplied
            /// and AmountAppliedCurrAY are dropped at 0. AppliedYear, AmountNotAppliedCurrAY,
            /// BalanceAmount and every Tot field are always written. For example, a row with
            /// AmountAppliedCurrAY 0 and BalanceAmount 0 writes "BalanceAmount": 0 and no
            /// AmountAppliedCurrAY key.
            /// </summary>
            public class ITRScheduleDJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleDJson> ScheduleD { get; set; }
                public class ScheduleDJson
                {
                    public string AppliedYear { get; set; }
                    public long AmountAppliedPY { get; set; }
                    public bool ShouldSerializeAmountAppliedPY()
                    {
                        if (AmountAppliedPY != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Both reason strings are dropped when null or empty, so a row may carry
                    /// neither, one, or both.
                    /// </summary>
                    public string DeemedApplicationReason { get; set; }
                    public bool ShouldSerializeDeemedApplicationReason()
                    {
                        if (string.IsNullOrEmpty(DeemedApplicationReason))
                            return false;
                        else
                            return true;
                    }
                    public string ReasonDesc { get; set; }
                    public bool ShouldSerializeReasonDesc()
                    {
                        if (string.IsNullOrEmpty(ReasonDesc))
                            return false;
                        else
                            return true;
                    }
                    public long OutOfDeemedAmtReqApp { get; set; }
                    public bool ShouldSerializeOutOfDeemedAmtReqApp()
                    {
                        if (OutOfDeemedAmtReqApp != 0)
                            return true;
                        else
                            return false;
                    }
                    public long AmtTxdErlAssYr { get; set; }
                    public bool ShouldSerializeAmtTxdErlAssYr()
                    {
                        if (AmtTxdErlAssYr != 0)
                            return true;
                        else
                            return false;
                    }
                    public long AmountToBeApplied { get; set; }
                    public bool ShouldSerializeAmountToBeApplied()
                    {
                        if (AmountToBeApplied != 0)
                            return true;
                        else
                            return false;
                    }
                    public long AmountAppliedCurrAY { get; set; }
                    public bool ShouldSerializeAmountAppliedCurrAY()
                    {
                        if (AmountAppliedCurrAY != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Unlike the amounts above, these two have no ShouldSerialize method, so 0 is
                    /// written.
                    /// </summary>
                    public long AmountNotAppliedCurrAY { get; set; }
                    public long BalanceAmount { get; set; }
                }
                /// <summary>
                /// Plain values set by the caller, written even at 0, and not derived from the
                /// ScheduleD rows.
                /// </summary>
                public long TotOutOfDeemedAmtReqApp { get; set; }
                public long TotAmtTxdErlAssYr { get; set; }
                public long TotAmountAppliedPY { get; set; }
                public long TotAmountToBeApplied { get; set; }
                public long TotAmountAppliedCurrAY { get; set; }
                public long TotAmountNotAppliedCurrAY { get; set; }
                public long TotBalanceAmount { get; set; }
            }
            /// <summary>
            /// Mirrors ITRScheduleIAJson but with its own key names (YrOfAccumDtls,
            /// YrOfAccumulationDA) and AssYrPriorToAY as the first year column. The two row types
            /// are therefore not interchangeable in JSON. Total is again a plain caller-set value.
            /// </summary>
            public class ITRScheduleDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccumDtlsJson> YrOfAccumDtls { get; set; }
                public class YrOfAccumDtlsJson
                {
                    public string YrOfAccumulationDA { get; set; }
                    public long AssYrPriorToAY { get; set; }
                    public long AssYr19_20 { get; set; }
                    public long AssYr20_21 { get; set; }
                    public long AssYr21_22 { get; set; }
                    public long AssYr22_23 { get; set; }
                    public long Total { get; set; }
                }
            }
            public partial class ITRScheduleJJson
            {
                /// <summary>
                /// Dropped when null. Each of the five other Schedule J sub-objects below follows
                /// the same rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A1Json ScheduleJ_A1 { get; set; }
                /// <summary>
                /// Holds a row list and nine Tot fields, all plain longs that are always written.
                /// Nothing here keeps the Tot values in step with the rows; the caller must set
                /// them.
                /// </summary>
                public class ScheduleJ_A1Json
                {
                    /// <summary>
                    /// Has no NullValueHandling attribute, so a null row list is not dropped by an
                    /// attribute here. Each row writes all of its fields, strings and zero amounts
                    /// included.
                    /// </summary>
                    public List<ScheduleJ_A1DtlsJson> ScheduleJ_A1Dtls { get; set; }
                    public class ScheduleJ_A1DtlsJson
                    {
                        public string CorpusDonation { get; set; }
                        public long OpeningBlc { get; set; }
                        public long ReceivedCorpus { get; set; }
                        public long AppliedPY { get; set; }
                        public long AmtDepositedBack { get; set; }
                        /// <summary>
                        /// A per-row property separate from AmtDepositedBack. Both are written on
                        /// every row, and neither is derived from the other.
                        /// </summary>
                        public long TotAmtDepositedBack { get; set; }
                        public string FinacialYr { get; set; }
                        public long ClosingBlc { get; set; }
                        public long Investment_11_5 { get; set; }
                        public long AmtTxdAssYr22_23 { get; set; }        
                        public long Investment_11_5_Other { get; set; }
                    }

                    public long TotOpeningBlc { get; set; }
                    public long TotReceivedCorpus { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotAmtDepositedBack { get; set; }
                    /// <summary>
                    /// Separate from TotAmtDepositedBack above. Each is a plain caller-set value
                    /// with nothing linking it to the rows.
                    /// </summary>
                    public long TotTotAmtDepositedBack { get; set; }
                    public long TotClosingBlc { get; set; }
                    public long TotAmtTxdAssYr22_23 { get; set; }
                    public long TotInvestment_11_5 { get; set; }
                    public long TotInvestment_11_5_Other { get; set; }                  
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A2Json ScheduleJ_A2 { get; set; }
                public partial class ScheduleJ_A2Json
                {
                    /// <summary>
                    /// Like ScheduleJ_A1Dtls, this list has no NullValueHandling attribute. Each
                    /// row's two longs are written even at 0.
                    /// </summary>
                    public List<ScheduleJ_A2DtlsJson> ScheduleJ_A2Dtls { get; set; }                    
                    public partial class ScheduleJ_A2DtlsJson
                    {                        
                        public long OpeningBlc { get; set; }
                        public long LoanBorrow { get; set; }
                    }

                    /// <summary>
                    /// The six totals are plain values written even at 0, and nothing in this class
                    /// computes them from ScheduleJ_A2Dtls.
                    /// </summary>
                    public long TotOpeningBlc { get; set; }
                    public long TotLoanBorrow { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotRepayment { get; set; }
                    public long TotTotRepOfLoan { get; set; }
                    public long TotClosingBlc { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs11_5Json ScheduleJUs11_5 { get; set; }
                /// <summary>
                /// The row list is dropped when null. Each row's two strings and amount have no
                /// omission rule and are always written. TotalInvestmentAmt is a separate
                /// caller-set value.
                /// </summary>
                public class ScheduleJUs11_5Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJson> ScheduleJUs11_5Dtls { get; set; }
                    public class ScheduleJUs11_5DtlsJson
                    {
                        public string InvestementOutOff { get; set; }
                        public string ModeOfInvestment { get; set; }
                        public long AmtOfInvestment { get; set; }
                    }
                    public long TotalInvestmentAmt { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs13_3Json ScheduleJUs13_3 { get; set; }
                /// <summary>
                /// Row fields and the three totals carry no ShouldSerialize methods, so every row
                /// writes all seven fields and the totals appear even at 0.
                /// </summary>
                public class ScheduleJUs13_3Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJson> ScheduleJUs13_3Dtls { get; set; }
                    public class ScheduleJUs13_3DtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                        public long IncFromInvestment { get; set; }
                        /// <summary>
                        /// Declared as a string, so the value is written as JSON text, for example
                        /// "12.5", not as a number. The numeric percentage fields elsewhere in this
                        /// file are doubles.
                        /// </summary>
                        public string PercentOfCapitalConcern { get; set; }
                    }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                    public long TotalIncFromInvestment { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJOtherInvstmtsJson ScheduleJOtherInvstmts { get; set; }
                /// <summary>
                /// Same row layout as ScheduleJUs13_3DtlsJson without the income and percentage
                /// columns, and with two totals instead of three. All fields are always written.
                /// </summary>
                public class ScheduleJOtherInvstmtsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJOtherInvstmtsDtlsJson> ScheduleJOtherInvstmtsDtls { get; set; }
                    public class ScheduleJOtherInvstmtsDtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                    }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJVoluntaryContributionJson ScheduleJVoluntaryContribution { get; set; }
                /// <summary>
                /// Each row has a name string and four amounts, and each amount has a matching
                /// Total field on this class. None of them is omitted at 0, and the totals are not
                /// summed here.
                /// </summary>
                public class ScheduleJVoluntaryContributionJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJVoluntaryContributionDtlsJson> ScheduleJVoluntaryContributionDtls { get; set; }
                    public class ScheduleJVoluntaryContributionDtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public long ValueOfContribution { get; set; }
                        public long ValueOfContributionObj { get; set; }
                        public long AmtInvestedUs11 { get; set; }
                        public long BalIncUs11 { get; set; }
                    }
                    public long TotalValueOfContribution { get; set; }
                    public long TotalValOfContrbnAppdTwrdsObj { get; set; }
                    public long TotalAmtInvestedUs11 { get; set; }
                    public long TotalBalIncUs11 { get; set; }                    
                }
            }
        }
    }
}
