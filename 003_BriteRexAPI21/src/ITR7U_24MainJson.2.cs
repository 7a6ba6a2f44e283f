/*
 * Defines nested data classes that Newtonsoft.Json converts to and from a JSON document. Each
 * nested class matches one JSON object, and each List property matches one JSON array. The classes
 * only hold values: a caller fills the properties and passes the root object to the serializer.
 * Two mechanisms decide what reaches the output. A JsonProperty attribute with
 * NullValueHandling.Ignore drops a null object or list, and a public bool method named
 * ShouldSerialize plus a property name, which the library's default contract resolver calls for
 * that property, drops empty strings and zero numbers. Properties with neither are written
 * whatever they hold.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_24MainJson
    {
        public partial class ITR7Json
        {
            public partial class PartA_GEN2Json
            {
                public partial class OtherDetailsFor7Json
                {
                    /// <summary>
                    /// Held as a string rather than a DateTime, so no date parsing or formatting
                    /// happens here: the text set by the caller is the text written.
                    /// </summary>
                    public string DateOfFreshReg { get; set; }
                    /// <summary>
                    /// Found by name by the default contract resolver, so renaming either the
                    /// property or this method silently stops the check and the field is always
                    /// written. string.IsNullOrEmpty treats null and "" the same, so both omit the
                    /// field, while a blank " " is still written.
                    /// </summary>
                    public bool ShouldSerializeDateOfFreshReg()
                    {
                        if (string.IsNullOrEmpty(DateOfFreshReg)) return false; else return true;
                    }
                    /// <summary>
                    /// Only null is dropped here. An OtherDetailsFCJson instance with every member
                    /// at its default is still written as an object, holding just the members its
                    /// own guards let through.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OtherDetailsFCJson OtherDetailsFC { get; set; }
                    /// <summary>
                    /// These flag strings have no guard or attribute, so a null value is written as
                    /// a JSON null instead of being left out, unless the serializer is configured
                    /// otherwise.
                    /// </summary>
                    public string FirstReturnFlag { get; set; }
                    public string ProvisionsSec1310Applcbl { get; set; }
                    public string Clause15Sec2ProvisioFlag { get; set; }
                    public string SubClauseiSec12AViolateFlag { get; set; }
                    public string SubClauseiiSec12AViolateFlag { get; set; }
                    public string SubSec1Sec12AViolateFlag { get; set; }

                    /// <summary>
                    /// Nested in OtherDetailsFor7Json only for naming. It shares no state with the
                    /// outer object, and no property of the outer class in this declaration holds
                    /// an instance of it.
                    /// </summary>
                    public class OtherDetailsUs2_15Json
                    {
                        public string CharitablePurposeOfGeneralPublic { get; set; }
                        public string ActivityNature2_15 { get; set; }
                        /// <summary>
                        /// Stored as a double, so fractional percentages survive. Because the guard
                        /// below compares with 0, a true value of 0 cannot be told apart from "not
                        /// given": both leave the field out.
                        /// </summary>
                        public double PercntNatureOfTrade { get; set; }
                        /// <summary>
                        /// A double comparison, so 0.0 and -0.0 both return false and the field is
                        /// omitted. Any negative value and NaN compare unequal to 0, so they are
                        /// written.
                        /// </summary>
                        public bool ShouldSerializePercntNatureOfTrade()
                        {
                            if (PercntNatureOfTrade != 0) return true; else return false;
                        }
                        public string ActivityRendering2_15 { get; set; }
                        public double PercntAnyTrade { get; set; }
                        public bool ShouldSerializePercntAnyTrade()
                        {
                            if (PercntAnyTrade != 0) return true; else return false;
                        }
                        /// <summary>
                        /// A null list is omitted, but an empty list is still written as []. A
                        /// caller that wants the array left out must set null rather than clear the
                        /// list.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJson> AggAnnualRecptsofInst { get; set; }

                        /// <summary>
                        /// One element of the AggAnnualRecptsofInst array. Neither member has a
                        /// guard, so a null name is written as null and a zero amount as 0.
                        /// </summary>
                        public class AggAnnualRecptsofInstJson
                        {
                            public string NameOfTheInstitution { get; set; }
                            public long AggregateAnnualReceipts { get; set; }
                        }
                    }

                    /// <summary>
                    /// Each optional member here uses the same empty-string test, so an approval
                    /// entry can be written with only ApprovalUs80G present when the number and
                    /// date are blank.
                    /// </summary>
                    public class OtherDetailsUs80GJson
                    {
                        public string ApprovalUs80G { get; set; }
                        public string ApprovalNo { get; set; }
                        /// <summary>
                        /// Returns false for null or "", which drops ApprovalNo from the JSON. The
                        /// property itself keeps its value, so reading the object back in code
                        /// still sees the empty string.
                        /// </summary>
                        public bool ShouldSerializeApprovalNo()
                        {
                            if (string.IsNullOrEmpty(ApprovalNo)) return false; else return true;
                        }
                        public string DateOfApproval { get; set; }
                        public bool ShouldSerializeDateOfApproval()
                        {
                            if (string.IsNullOrEmpty(DateOfApproval)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// Mixes string and numeric guards: string members are left out when null or
                    /// empty, and the long amount is left out when it equals 0.
                    /// RegUnForeignContribution and PurposeOfReceivedAmt differ in that only the
                    /// latter has a guard.
                    /// </summary>
                    public class OtherDetailsFCJson
                    {
                        public string RegUnForeignContribution { get; set; }
                        public string RegistrationNo { get; set; }
                        public bool ShouldSerializeRegistrationNo()
                        {
                            if (string.IsNullOrEmpty(RegistrationNo)) return false; else return true;
                        }
                        public string DateOfRegistration { get; set; }
                        public bool ShouldSerializeDateOfRegistration()
                        {
                            if (string.IsNullOrEmpty(DateOfRegistration)) return false; else return true;
                        }
                        /// <summary>
                        /// A long holds whole units only, so any fractional amount must be rounded
                        /// by the caller before it is stored here.
                        /// </summary>
                        public long AmtReceivedFromOutSideIndia { get; set; }
                        /// <summary>
                        /// An amount of exactly 0 is omitted rather than written as 0. A negative
                        /// amount is written, because it is not equal to 0.
                        /// </summary>
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia()
                        {
                            if (AmtReceivedFromOutSideIndia != 0) return true; else return false;
                        }
                        public string PurposeOfReceivedAmt { get; set; }
                        public bool ShouldSerializePurposeOfReceivedAmt()
                        {
                            if (string.IsNullOrEmpty(PurposeOfReceivedAmt)) return false; else return true;
                        }
                    }
                }

                /// <summary>
                /// Most members here are optional strings, each with its own IsNullOrEmpty guard,
                /// while AuditedSection and AuditFlag have none and are always written. The output
                /// object therefore always carries at least those two keys.
                /// </summary>
                public class AuditDetailsJson
                {
                    /// <summary>
                    /// No guard, so this and AuditFlag appear in the output even when null.
                    /// </summary>
                    public string AuditedSection { get; set; }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit()
                    {
                        if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true;
                    }
                    public string AuditorName { get; set; }
                    public bool ShouldSerializeAuditorName()
                    {
                        if (string.IsNullOrEmpty(AuditorName)) return false; else return true;
                    }
                    public string AuditorMemNo { get; set; }
                    public bool ShouldSerializeAuditorMemNo()
                    {
                        if (string.IsNullOrEmpty(AuditorMemNo)) return false; else return true;
                    }
                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName()
                    {
                        if (string.IsNullOrEmpty(AudFrmName)) return false; else return true;
                    }
                    public string AudFrmPAN { get; set; }
                    public bool ShouldSerializeAudFrmPAN()
                    {
                        if (string.IsNullOrEmpty(AudFrmPAN)) return false; else return true;
                    }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true;
                    }
                    public string AuditDate { get; set; }
                    public bool ShouldSerializeAuditDate()
                    {
                        if (string.IsNullOrEmpty(AuditDate)) return false; else return true;
                    }
                    public string AuditReportFurnishDate { get; set; }
                    public bool ShouldSerializeAuditReportFurnishDate()
                    {
                        if (string.IsNullOrEmpty(AuditReportFurnishDate)) return false; else return true;
                    }
                    /// <summary>
                    /// A long acknowledgement number compared with 0. A value of 0 means "leave the
                    /// field out", so 0 can never be written as a real number through this
                    /// property.
                    /// </summary>
                    public long AckNumAudtRpt { get; set; }
                    public bool ShouldSerializeAckNumAudtRpt()
                    {
                        if (AckNumAudtRpt != 0) return true; else return false;
                    }
                    /// <summary>
                    /// Same empty-string rule as the other optional strings: null or "" removes the
                    /// key entirely instead of writing an empty value.
                    /// </summary>
                    public string UDIN { get; set; }
                    public bool ShouldSerializeUDIN()
                    {
                        if (string.IsNullOrEmpty(UDIN)) return false; else return true;
                    }
                    public string OtherSectionDesc { get; set; }
                    public bool ShouldSerializeOtherSectionDesc()
                    {
                        if (string.IsNullOrEmpty(OtherSectionDesc)) return false; else return true;
                    }
                }

                /// <summary>
                /// AuditedAct and AuditedSection have no guard and are always written.
                /// AuditedActOther and DateOfAudit appear only when they hold text.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJson
                {
                    /// <summary>
                    /// Written even when null, since nothing controls its serialization.
                    /// </summary>
                    public string AuditedAct { get; set; }
                    public string AuditedActOther { get; set; }
                    public bool ShouldSerializeAuditedActOther()
                    {
                        if (string.IsNullOrEmpty(AuditedActOther)) return false; else return true;
                    }
                    public string AuditedSection { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit()
                    {
                        if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true;
                    }
                }

                /// <summary>
                /// Combines an attribute-guarded nested address, guarded optional numbers and
                /// strings, and an unguarded Status. The written object can therefore range from
                /// just PartnerOrMemberName and Status up to every member.
                /// </summary>
                public class PartnerOrMemberInfoJson
                {
                    public string PartnerOrMemberName { get; set; }
                    /// <summary>
                    /// Only a null reference drops the address. An address object with empty fields
                    /// is still written as {} plus whatever its own unguarded members hold.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// A share of 0 is omitted, so a partner listed with a zero share appears
                    /// without a SharePercentage key at all.
                    /// </summary>
                    public double SharePercentage { get; set; }
                    public bool ShouldSerializeSharePercentage()
                    {
                        if (SharePercentage != 0) return true; else return false;
                    }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(PAN)) return false; else return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                    }
                    public string Status { get; set; }

                    /// <summary>
                    /// Holds both PinCode and ZipCode, each guarded on its own, so either, both or
                    /// neither may be written. AddrDetail, CityOrTownOrDistrict, StateCode and
                    /// CountryCode are always written.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// An int, so 0 is the unset value. The guard drops it, and any leading
                        /// zeros a caller might expect are not kept in the number.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0) return true; else return false;
                        }
                        /// <summary>
                        /// A string alternative to PinCode. Its guard is independent, so setting
                        /// both writes both keys.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                        }
                    }
                }

                /// <summary>
                /// Unlike the partner class, ShareHoldingPercentage and MobileNo have no guard
                /// here. A 0 share and a 0 mobile number are therefore written as 0, not omitted.
                /// </summary>
                public class AuthorFounderDtls5percentJson
                {
                    public string Name { get; set; }
                    public string Relation { get; set; }
                    /// <summary>
                    /// No guard: 0 is written, and negative or fractional values pass through as
                    /// given.
                    /// </summary>
                    public double ShareHoldingPercentage { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber()
                    {
                        if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true;
                    }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode()
                    {
                        if (string.IsNullOrEmpty(IDCode)) return false; else return true;
                    }
                    public string Address { get; set; }
                    /// <summary>
                    /// Stored as a long, so any leading zero or formatting characters a caller has
                    /// are lost. A value of 0 is still written because there is no guard.
                    /// </summary>
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                    public bool ShouldSerializeEmailAddress()
                    {
                        if (string.IsNullOrEmpty(EmailAddress)) return false; else return true;
                    }
                }

                /// <summary>
                /// A reduced form of AuthorFounderDtls5percentJson without relation, mobile or
                /// email. Its percentage is held in BeneficialPercentage rather than
                /// ShareHoldingPercentage.
                /// </summary>
                public class AuthorFounderDtls5percentNonIndJson
                {
                    public string Name { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber()
                    {
                        if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true;
                    }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode()
                    {
                        if (string.IsNullOrEmpty(IDCode)) return false; else return true;
                    }
                    public string Address { get; set; }
                    /// <summary>
                    /// Unguarded double, written even when 0.
                    /// </summary>
                    public double BeneficialPercentage { get; set; }
                }

                /// <summary>
                /// Name and Address are always written. Each of the three identifier strings is
                /// written only when it holds text, so a record may carry any combination of them.
                /// </summary>
                public class ContributionUs13_3bDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(PAN)) return false; else return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true;
                    }
                }

                /// <summary>
                /// Has the same shape and guards as ContributionUs13_3bDtlsJson. The two are
                /// separate types, so an instance of one cannot be assigned where the other is
                /// expected.
                /// </summary>
                public class ContributionHUFDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(PAN)) return false; else return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true;
                    }
                }
            }

            /// <summary>
            /// Uses negated IsNullOrEmpty tests in its guards, which give the same result as the
            /// other classes' form: true only when the string has at least one character.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN { get; set; }
                public string Name { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Returns true only for a non-empty string, so AadhaarCardNo is written only when
                /// a value is present.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (!string.IsNullOrEmpty(AadhaarCardNo)) return true; else return false;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (!string.IsNullOrEmpty(AadhaarEnrolmentId)) return true; else return false;
                }
                /// <summary>
                /// PreviouslyFiledForThisAY has no guard and is always written. The _139_8A variant
                /// below is dropped when empty.
                /// </summary>
                public string PreviouslyFiledForThisAY { get; set; }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (!string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return true; else return false;
                }
                /// <summary>
                /// A null reference removes the whole nested object. Once an instance is set, its
                /// AcknowledgementNo and OrigRetFiledDate are written even if null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public string UpdatedReturnDuringPeriod { get; set; }
                /// <summary>
                /// A new instance starts with "2021", so serializing one without setting this
                /// writes that literal. When reading JSON that lacks the key, the default stays in
                /// place. When the key is present, its value replaces the default, including an
                /// explicit null.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
                /// <summary>
                /// Its list has no null-handling attribute, so a null ReasonsForUpdatingIncDtls is
                /// written as null while DateofNotice and DIN vanish when empty.
                /// </summary>
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// No NullValueHandling attribute here, unlike the other lists in this file:
                    /// null is written as null, and an empty list as [].
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    public string DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice)) return false; else return true;
                    }
                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN)) return false; else return true;
                    }

                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                }

                /// <summary>
                /// Only ITRForm is guarded. The other two strings are always written once an
                /// Applicable_139_8A object is present.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm)) return false; else return true;
                    }
                    public string AcknowledgementNo { get; set; }
                    /// <summary>
                    /// Kept as raw text; no date checking or conversion takes place.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                }
            }

            /// <summary>
            /// The per-row list and the Tot* fields are separate properties. Nothing in this class
            /// sums the rows, so the totals hold whatever the caller assigns, even if they disagree
            /// with the list.
            /// </summary>
            public class ITRScheduleIJson
            {
                /// <summary>
                /// A null list is dropped, while an empty list is written as [] alongside the
                /// totals.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleIJson> ScheduleI { get; set; }
                public class ScheduleIJson
                {
                    /// <summary>
                    /// Every long here is unguarded, so zeros are written. AccumulationPurpose is
                    /// the only member that can be left out, and only when it is null or empty.
                    /// </summary>
                    public long AccumlatedYear { get; set; }
                    public long AmountAccumlated { get; set; }
                    public string AccumulationPurpose { get; set; }
                    public bool ShouldSerializeAccumulationPurpose()
                    {
                        if (string.IsNullOrEmpty(AccumulationPurpose)) return false; else return true;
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
                /// Written as 0 when unset, since the totals have no guards, even when ScheduleI is
                /// null and therefore omitted.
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
            /// Each row holds one value per named year column plus its own Total, and GrandTotal
            /// sits beside the list. None of these values is computed here.
            /// </summary>
            public class ITRScheduleIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccDtlsJson> YrOfAccDtls { get; set; }
                public class YrOfAccDtlsJson
                {
                    public string YrOfAccumulationIA { get; set; }
                    /// <summary>
                    /// These column values have no guard, so each row always carries all four year
                    /// keys, with 0 for unused columns.
                    /// </summary>
                    public long AssYr20_21 { get; set; }
                    public long AssYr21_22 { get; set; }
                    public long AssYr22_23 { get; set; }
                    public long AssYr23_24 { get; set; }
                    public long Total { get; set; }
                }
                /// <summary>
                /// Unguarded and independent of the rows: a caller that sets rows but not this
                /// writes 0.
                /// </summary>
                public long GrandTotal { get; set; }
            }

            /// <summary>
            /// Follows the same list-plus-totals shape as ITRScheduleIJson. Only ReasonDesc in each
            /// row can be omitted.
            /// </summary>
            public class ITRScheduleDJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleDJson> ScheduleD { get; set; }
                public class ScheduleDJson
                {
                    public string AppliedYear { get; set; }
                    public long AmountAppliedPY { get; set; }
                    public string DeemedApplicationReason { get; set; }
                    public string ReasonDesc { get; set; }
                    /// <summary>
                    /// True only when ReasonDesc has text. An empty description removes the key,
                    /// while DeemedApplicationReason beside it is always written.
                    /// </summary>
                    public bool ShouldSerializeReasonDesc()
                    {
                        if (!string.IsNullOrEmpty(ReasonDesc)) return true; else return false;
                    }
                    public long OutOfDeemedAmtReqApp { get; set; }
                    public long AmtTxdErlAssYr { get; set; }
                    public long AmountToBeApplied { get; set; }
                    public long AmountAppliedCurrAY { get; set; }
                    public long AmountNotAppliedCurrAY { get; set; }
                    public long BalanceAmount { get; set; }
                }
                /// <summary>
                /// Like every total here, this is a settable value written as 0 by default and not
                /// derived from the ScheduleD rows.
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
            /// Differs from ITRScheduleIAJson by the extra AssYrPriorToAY column and its list and
            /// row property names. The row Total and GrandTotal are again plain values set by the
            /// caller.
            /// </summary>
            public class ITRScheduleDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccumDtlsJson> YrOfAccumDtls { get; set; }
                public class YrOfAccumDtlsJson
                {
                    public string YrOfAccumulationDA { get; set; }
                    /// <summary>
                    /// Unguarded, so it appears in every row as 0 unless set.
                    /// </summary>
                    public long AssYrPriorToAY { get; set; }
                    public long AssYr20_21 { get; set; }
                    public long AssYr21_22 { get; set; }
                    public long AssYr22_23 { get; set; }
                    public long AssYr23_24 { get; set; }
                    public long Total { get; set; }
                }
                public long GrandTotal { get; set; }
            }

            public partial class ITRScheduleJJson
            {
                /// <summary>
                /// Null drops the whole block. An empty ScheduleJ_A1Json is still written, and its
                /// unguarded totals and list appear with their defaults.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A1Json ScheduleJ_A1 { get; set; }
                public partial class ScheduleJ_A1Json
                {
                    public partial class ScheduleJ_A1DtlsJson
                    {
                        /// <summary>
                        /// Apart from FinacialYr, every member of a row is written unconditionally,
                        /// so unset amounts appear as 0 and an unset CorpusDonation as null.
                        /// </summary>
                        public string CorpusDonation { get; set; }
                        public long OpeningBlc { get; set; }
                        public long ReceivedCorpus { get; set; }
                        public long AppliedPY { get; set; }
                        public long AmtDepositedBack { get; set; }
                        /// <summary>
                        /// Sits beside AmtDepositedBack in each row; TotTotAmtDepositedBack is the
                        /// matching total in the outer class. Neither value is computed from the
                        /// other here.
                        /// </summary>
                        public long TotAmtDepositedBack { get; set; }
                        public string FinacialYr { get; set; }
                        public bool ShouldSerializeFinacialYr()
                        {
                            if (string.IsNullOrEmpty(FinacialYr)) return false; else return true;
                        }
                        public long ClosingBlc { get; set; }
                        public long Investment_11_5 { get; set; }
                        public long AmtTxdAssYr22_23 { get; set; }
                    }
                    /// <summary>
                    /// No NullValueHandling attribute, so a null list is written as null rather
                    /// than omitted, unlike the other schedule lists in this file.
                    /// </summary>
                    public List<ScheduleJ_A1DtlsJson> ScheduleJ_A1Dtls { get; set; }
                    public long TotOpeningBlc { get; set; }
                    public long TotReceivedCorpus { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotAmtDepositedBack { get; set; }
                    /// <summary>
                    /// A separate field from TotAmtDepositedBack: each is set on its own and both
                    /// are always written.
                    /// </summary>
                    public long TotTotAmtDepositedBack { get; set; }
                    public long TotClosingBlc { get; set; }
                    public long TotAmtTxdAssYr22_23 { get; set; }
                    public long TotInvestment_11_5 { get; set; }
                    public long TotInvestment_11_5_Other { get; set; }
                }
                /// <summary>
                /// Dropping only on null applies to every schedule object in this class. An
                /// instance that exists but is empty is written with its default totals.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A2Json ScheduleJ_A2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs11_5Json ScheduleJUs11_5 { get; set; }
                /// <summary>
                /// The details list is dropped when null, but TotalInvestmentAmt is always written,
                /// so an absent list still yields {"TotalInvestmentAmt":0} when the object exists.
                /// </summary>
                public class ScheduleJUs11_5Json
                {
                    public class ScheduleJUs11_5DtlsJson
                    {
                        public string InvestementOutOff { get; set; }
                        public string ModeOfInvestment { get; set; }
                        public long AmtOfInvestment { get; set; }
                    }
                    /// <summary>
                    /// Null removes the key; an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJson> ScheduleJUs11_5Dtls { get; set; }
                    public long TotalInvestmentAmt { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs13_3Json ScheduleJUs13_3 { get; set; }
                /// <summary>
                /// Unlike the other numbers in this file, PercentOfCapitalConcern is kept as a
                /// string in each row, so its text is written exactly as given. The three totals
                /// are unguarded longs.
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
                        /// <summary>
                        /// A string rather than a number, with no guard: null is written as null.
                        /// </summary>
                        public string PercentOfCapitalConcern { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJson> ScheduleJUs13_3Dtls { get; set; }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                    public long TotalIncFromInvestment { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJOtherInvstmtsJson ScheduleJOtherInvstmts { get; set; }
                /// <summary>
                /// Has the same row shape as ScheduleJUs13_3Json minus the income and percentage
                /// members, and only two totals. The types are separate and cannot be swapped.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJVoluntaryContributionJson ScheduleJVoluntaryContribution { get; set; }
                /// <summary>
                /// Each row carries four unguarded amounts. The four matching totals are separate
                /// properties, each written even when 0.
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
                    /// Not summed from ScheduleJVoluntaryContributionDtls. Whatever the caller
                    /// stores is written, including 0 when left unset.
                    /// </summary>
                    public long TotalValueOfContribution { get; set; }
                    public long TotalValOfContrbnAppdTwrdsObj { get; set; }
                    public long TotalAmtInvestedUs11 { get; set; }
                    public long TotalBalIncUs11 { get; set; }
                }
            }
        }
    }
}
