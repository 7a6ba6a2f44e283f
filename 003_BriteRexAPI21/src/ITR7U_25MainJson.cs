/*
 * Nested classes describe the shape of a JSON document that Json.NET writes and reads. Each class
 * maps to a JSON object and each List property to a JSON array, and under default settings each
 * property name becomes the key exactly as spelled. Optional values are left out of the output in
 * two ways. Json.NET calls a public bool ShouldSerializeX method before writing property X and
 * skips X when it returns false; JsonProperty with NullValueHandling.Ignore drops a property whose
 * value is null. The string checks treat null and "" alike, and the numeric checks drop only an
 * exact zero; no method in the file computes any of the Tot or Total values, so they hold only
 * what the caller assigns.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR7U_25MainJson
    {
        public partial class ITR7Json
        {
            public partial class PartA_GEN2Json
            {
                public partial class OtherDetailsFor7Json
                {
                    /// <summary>
                    /// DateOfFreshReg is a plain string, so no date format is checked: whatever
                    /// text the caller sets is written unchanged once ShouldSerializeDateOfFreshReg
                    /// lets it through.
                    /// </summary>
                    public string DateOfFreshReg { get; set; }

                    /// <summary>
                    /// Json.NET finds this method by its name, which is ShouldSerialize followed by
                    /// the property name, and calls it only while writing. Renaming either the
                    /// method or the property breaks the pairing, and the property is then always
                    /// written. Reading JSON never calls it.
                    /// </summary>
                    public bool ShouldSerializeDateOfFreshReg()
                    {
                        // Null and "" are both dropped, so an empty string never reaches the
                        // output. After a round trip an empty value comes back as null, because a
                        // missing key leaves the property at its default. A value of " " is not
                        // empty and is written.
                        if (string.IsNullOrEmpty(this.DateOfFreshReg))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// With Ignore, a null OtherDetailsFC leaves its key out. A non-null instance
                    /// whose fields are all empty still writes an object, holding
                    /// RegUnForeignContribution, which has no check, and nothing else.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsFCJson OtherDetailsFC { get; set; }

                    /// <summary>
                    /// FirstReturnFlag and the flag strings after it have no ShouldSerialize method
                    /// and no attribute, so they are always written; a null one appears as null
                    /// under default serializer settings.
                    /// </summary>
                    public string FirstReturnFlag { get; set; }

                    public string ProvisionsSec1310Applcbl { get; set; }

                    public string Clause15Sec2ProvisioFlag { get; set; }

                    public string SubClauseiSec12AViolateFlag { get; set; }

                    public string SubClauseiiSec12AViolateFlag { get; set; }

                    public string SubSec1Sec12AViolateFlag { get; set; }
                    /// <summary>
                    /// The percentages here are double rather than long, so a value such as 37.5
                    /// keeps its fraction, unlike the whole-number amounts in the schedule classes.
                    /// </summary>
                    public class OtherDetailsUs2_15Json
                    {
                        public string CharitablePurposeOfGeneralPublic { get; set; }

                        public string ActivityNature2_15 { get; set; }

                        public double PercntNatureOfTrade { get; set; }

                        /// <summary>
                        /// Json.NET calls this when writing PercntNatureOfTrade. An unset value and
                        /// a genuine zero look the same, and both leave the key out.
                        /// </summary>
                        public bool ShouldSerializePercntNatureOfTrade()
                        {
                            // The test is exact equality with 0.0. Both 0.0 and -0.0 are omitted,
                            // 0.001 is written, and NaN is written because NaN != 0.0 is true.
                            if (this.PercntNatureOfTrade != 0.0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// ActivityRendering2_15 has no check, so it is written even when null,
                        /// while the percentage after it can disappear.
                        /// </summary>
                        public string ActivityRendering2_15 { get; set; }

                        public double PercntAnyTrade { get; set; }

                        public bool ShouldSerializePercntAnyTrade()
                        {
                            // This is the same exact-zero rule as PercntNatureOfTrade. The two
                            // percentages are tested independently, so either can appear without
                            // the other.
                            if (this.PercntAnyTrade != 0.0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// Ignore applies only to null. A null list leaves the key out, but an
                        /// empty list is not null and is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson> AggAnnualRecptsofInst { get; set; }
                        /// <summary>
                        /// Each element writes its own object. AggregateAnnualReceipts is a long
                        /// with no zero check, so a receipt of 0 appears as 0, and a name of null
                        /// appears as null.
                        /// </summary>
                        public class AggAnnualRecptsofInstJson
                        {
                            public string NameOfTheInstitution { get; set; }

                            public long AggregateAnnualReceipts { get; set; }
                        }
                    }

                    /// <summary>
                    /// ApprovalUs80G is always written, while ApprovalNo and DateOfApproval drop
                    /// out when null or empty. An instance with only ApprovalUs80G set therefore
                    /// serializes as an object with that single key.
                    /// </summary>
                    public class OtherDetailsUs80GJson
                    {
                        public string ApprovalUs80G { get; set; }

                        public string ApprovalNo { get; set; }

                        public bool ShouldSerializeApprovalNo()
                        {
                            // The check runs on the current value at serialization time, so
                            // clearing ApprovalNo to "" after filling it removes the key from the
                            // next output.
                            if (string.IsNullOrEmpty(this.ApprovalNo))
                                return false;
                            else
                                return true;
                        }

                        public string DateOfApproval { get; set; }

                        public bool ShouldSerializeDateOfApproval()
                        {
                            if (string.IsNullOrEmpty(this.DateOfApproval))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Four of the five properties here are optional. For example, with
                    /// RegUnForeignContribution set, RegistrationNo "", DateOfRegistration set and
                    /// AmtReceivedFromOutSideIndia 0, the output holds RegUnForeignContribution and
                    /// DateOfRegistration only.
                    /// </summary>
                    public class OtherDetailsFCJson
                    {
                        public string RegUnForeignContribution { get; set; }

                        public string RegistrationNo { get; set; }

                        public bool ShouldSerializeRegistrationNo()
                        {
                            if (string.IsNullOrEmpty(this.RegistrationNo))
                                return false;
                            else
                                return true;
                        }

                        public string DateOfRegistration { get; set; }

                        public bool ShouldSerializeDateOfRegistration()
                        {
                            if (string.IsNullOrEmpty(this.DateOfRegistration))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Being a long, the amount holds whole numbers only; a fractional figure
                        /// must be rounded before it is assigned.
                        /// </summary>
                        public long AmtReceivedFromOutSideIndia { get; set; }

                        public bool ShouldSerializeAmtReceivedFromOutSideIndia()
                        {
                            // 0L is the default of long, so an amount never set and an amount of
                            // exactly zero are both omitted; negative amounts are not zero and are
                            // written.
                            if (this.AmtReceivedFromOutSideIndia != 0L)
                                return true;
                            else
                                return false;
                        }

                        public string PurposeOfReceivedAmt { get; set; }

                        public bool ShouldSerializePurposeOfReceivedAmt()
                        {
                            // PurposeOfReceivedAmt is tested on its own, so a purpose can be
                            // written while the amount is omitted, or the reverse.
                            if (string.IsNullOrEmpty(this.PurposeOfReceivedAmt))
                                return false;
                            else
                                return true;
                        }
                    }
                }

                /// <summary>
                /// AuditedSection and AuditFlag are the only properties here without a check and
                /// are always written; the other eleven drop out when null, empty or zero.
                /// </summary>
                public class AuditDetailsJson
                {
                    public string AuditedSection { get; set; }

                    public string AuditFlag { get; set; }

                    /// <summary>
                    /// DateOfAudit and AuditDate are separate properties with separate checks, and
                    /// setting one leaves the other untouched.
                    /// </summary>
                    public string DateOfAudit { get; set; }

                    public bool ShouldSerializeDateOfAudit()
                    {
                        if (string.IsNullOrEmpty(this.DateOfAudit))
                            return false;
                        else
                            return true;
                    }

                    public string AuditorName { get; set; }

                    public bool ShouldSerializeAuditorName()
                    {
                        if (string.IsNullOrEmpty(this.AuditorName))
                            return false;
                        else
                            return true;
                    }

                    public string AuditorMemNo { get; set; }

                    public bool ShouldSerializeAuditorMemNo()
                    {
                        if (string.IsNullOrEmpty(this.AuditorMemNo))
                            return false;
                        else
                            return true;
                    }

                    public string AudFrmName { get; set; }

                    public bool ShouldSerializeAudFrmName()
                    {
                        if (string.IsNullOrEmpty(this.AudFrmName))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// AudFrmPAN and AudFrmAadhaar are checked independently, so both, either or
                    /// neither may appear in the output.
                    /// </summary>
                    public string AudFrmPAN { get; set; }

                    public bool ShouldSerializeAudFrmPAN()
                    {
                        if (string.IsNullOrEmpty(this.AudFrmPAN))
                            return false;
                        else
                            return true;
                    }

                    public string AudFrmAadhaar { get; set; }

                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        if (string.IsNullOrEmpty(this.AudFrmAadhaar))
                            return false;
                        else
                            return true;
                    }

                    public string AuditDate { get; set; }

                    public bool ShouldSerializeAuditDate()
                    {
                        if (string.IsNullOrEmpty(this.AuditDate))
                            return false;
                        else
                            return true;
                    }

                    public string AuditReportFurnishDate { get; set; }

                    public bool ShouldSerializeAuditReportFurnishDate()
                    {
                        if (string.IsNullOrEmpty(this.AuditReportFurnishDate))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// AckNumAudtRpt is numeric, so leading zeros in an acknowledgement value
                    /// cannot be kept. A value larger than 9223372036854775807 does not fit in a
                    /// long.
                    /// </summary>
                    public long AckNumAudtRpt { get; set; }

                    public bool ShouldSerializeAckNumAudtRpt()
                    {
                        // A zero acknowledgement, which is also the unset default, leaves the key
                        // out.
                        if (this.AckNumAudtRpt != 0L)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// UDIN is kept as text, so unlike AckNumAudtRpt it can hold leading zeros and
                    /// letters.
                    /// </summary>
                    public string UDIN { get; set; }

                    public bool ShouldSerializeUDIN()
                    {
                        if (string.IsNullOrEmpty(this.UDIN))
                            return false;
                        else
                            return true;
                    }

                    public string OtherSectionDesc { get; set; }

                    public bool ShouldSerializeOtherSectionDesc()
                    {
                        if (string.IsNullOrEmpty(this.OtherSectionDesc))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// AuditedAct and AuditedSection are always written, while AuditedActOther and
                /// DateOfAudit appear only when non-empty.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJson
                {
                    public string AuditedAct { get; set; }

                    public string AuditedActOther { get; set; }

                    public bool ShouldSerializeAuditedActOther()
                    {
                        if (string.IsNullOrEmpty(this.AuditedActOther))
                            return false;
                        else
                            return true;
                    }

                    public string AuditedSection { get; set; }

                    public string DateOfAudit { get; set; }

                    public bool ShouldSerializeDateOfAudit()
                    {
                        if (string.IsNullOrEmpty(this.DateOfAudit))
                            return false;
                        else
                            return true;
                    }
                }
                public class PartnerOrMemberInfoJson
                {
                    public string PartnerOrMemberName { get; set; }

                    /// <summary>
                    /// A null address leaves the AddressDetailWithZipCode key out of the partner
                    /// object altogether.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartA_GEN2Json.PartnerOrMemberInfoJson.AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

                    public double SharePercentage { get; set; }

                    /// <summary>
                    /// Partner shares use the exact-zero rule, so a share of 0.0 is omitted.
                    /// Compare ShareHoldingPercentage below, which has no check and writes 0.
                    /// </summary>
                    public bool ShouldSerializeSharePercentage()
                    {
                        if (this.SharePercentage != 0.0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// PAN and AadhaarCardNo drop out independently when null or empty.
                    /// </summary>
                    public string PAN { get; set; }

                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(this.PAN))
                            return false;
                        else
                            return true;
                    }

                    public string AadhaarCardNo { get; set; }

                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Status has no check and is always written, null included under default
                    /// settings.
                    /// </summary>
                    public string Status { get; set; }
                    /// <summary>
                    /// PinCode and ZipCode are independent optional values. For example, PinCode 0
                    /// with ZipCode "12345" writes only ZipCode, and PinCode 560001 with ZipCode
                    /// null writes only PinCode.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }

                        public string CityOrTownOrDistrict { get; set; }

                        public string StateCode { get; set; }

                        public string CountryCode { get; set; }

                        /// <summary>
                        /// As an int, PinCode holds at most 2147483647, and any leading zero is
                        /// lost.
                        /// </summary>
                        public int PinCode { get; set; }

                        public bool ShouldSerializePinCode()
                        {
                            // 0 is both the int default and the omission trigger, so an address
                            // read from JSON without this key comes back with PinCode 0.
                            if (this.PinCode != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// ZipCode is a string, so it keeps leading zeros and letters that PinCode
                        /// cannot.
                        /// </summary>
                        public string ZipCode { get; set; }

                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(this.ZipCode))
                                return false;
                            else
                                return true;
                        }
                    }
                }

                /// <summary>
                /// Only UniqueIdentNumber, IDCode and EmailAddress have checks here. Name,
                /// Relation, ResidentOfIndia, Address, ShareHoldingPercentage and MobileNo are
                /// always written, so a zero percentage appears as 0.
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
                        if (string.IsNullOrEmpty(this.UniqueIdentNumber))
                            return false;
                        else
                            return true;
                    }

                    public string IDCode { get; set; }

                    public bool ShouldSerializeIDCode()
                    {
                        if (string.IsNullOrEmpty(this.IDCode))
                            return false;
                        else
                            return true;
                    }

                    public string Address { get; set; }

                    /// <summary>
                    /// MobileNo is a long with no check, so an unset number is written as 0, and a
                    /// leading zero or plus sign cannot be held.
                    /// </summary>
                    public long MobileNo { get; set; }

                    public string EmailAddress { get; set; }

                    public bool ShouldSerializeEmailAddress()
                    {
                        if (string.IsNullOrEmpty(this.EmailAddress))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// This class follows the same UniqueIdentNumber and IDCode pattern as the class
                /// above but has no Relation, MobileNo or EmailAddress. BeneficialPercentage has no
                /// check and is always written.
                /// </summary>
                public class AuthorFounderDtls5percentNonIndJson
                {
                    public string Name { get; set; }

                    public string ResidentOfIndia { get; set; }

                    public string UniqueIdentNumber { get; set; }

                    public bool ShouldSerializeUniqueIdentNumber()
                    {
                        if (string.IsNullOrEmpty(this.UniqueIdentNumber))
                            return false;
                        else
                            return true;
                    }

                    public string IDCode { get; set; }

                    public bool ShouldSerializeIDCode()
                    {
                        if (string.IsNullOrEmpty(this.IDCode))
                            return false;
                        else
                            return true;
                    }

                    public string Address { get; set; }

                    public double BeneficialPercentage { get; set; }
                }

                /// <summary>
                /// PAN, AadhaarCardNo and AadhaarEnrolmentId are each omitted when null or empty,
                /// while Name and Address are always written.
                /// </summary>
                public class ContributionUs13_3bDtlsJson
                {
                    public string Name { get; set; }

                    public string Address { get; set; }

                    public string PAN { get; set; }

                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(this.PAN))
                            return false;
                        else
                            return true;
                    }

                    public string AadhaarCardNo { get; set; }

                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }

                    public string AadhaarEnrolmentId { get; set; }

                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarEnrolmentId))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// This class has the same shape and checks as ContributionUs13_3bDtlsJson but is a
                /// separate type, so the two cannot be assigned to each other and a change to one
                /// does not reach the other.
                /// </summary>
                public class ContributionHUFDtlsJson
                {
                    public string Name { get; set; }

                    public string Address { get; set; }

                    public string PAN { get; set; }

                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(this.PAN))
                            return false;
                        else
                            return true;
                    }

                    public string AadhaarCardNo { get; set; }

                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }

                    public string AadhaarEnrolmentId { get; set; }

                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarEnrolmentId))
                            return false;
                        else
                            return true;
                    }
                }
            }

            public class PartA_139_8AJson
            {
                public string PAN { get; set; }

                public string Name { get; set; }

                /// <summary>
                /// PreviouslyFiledForThisAY has no check, while its _139_8A sibling below has one;
                /// the two keys are written separately.
                /// </summary>
                public string PreviouslyFiledForThisAY { get; set; }

                public string PreviouslyFiledForThisAY_139_8A { get; set; }

                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(this.PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A null Applicable_139_8A leaves its key out.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartA_139_8AJson.Applicable_139_8AJson Applicable_139_8A { get; set; }

                public string LaidOutIn_139_8A { get; set; }

                /// <summary>
                /// ITRFormUpdatingInc is always written, even when UpdatingInc below is null and
                /// omitted.
                /// </summary>
                public string ITRFormUpdatingInc { get; set; }
                /// <summary>
                /// A null UpdatingInc is omitted. A non-null one always writes
                /// ReasonsForUpdatingIncDtls, because that list has no attribute of its own.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartA_139_8AJson.UpdatingIncJson UpdatingInc { get; set; }

                public string UpdatedReturnDuringPeriod { get; set; }

                /// <summary>
                /// Json.NET builds the object through its parameterless constructor before reading,
                /// so this initializer runs first. A document without the AssessmentYear key keeps
                /// "2021", and one with the key overwrites it. There is no check, so the key is
                /// always written.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// Without an Ignore attribute, a null list is written as null under default
                    /// settings and an empty list as []. Callers that want the key gone must use
                    /// one of these forms, not leave the value unset.
                    /// </summary>
                    public System.Collections.Generic.List<PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }

                    public string DateofNotice { get; set; }

                    /// <summary>
                    /// DateofNotice and DIN are optional and checked separately, so either can be
                    /// sent alone.
                    /// </summary>
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(this.DateofNotice))
                            return false;
                        else
                            return true;
                    }

                    public string DIN { get; set; }

                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(this.DIN))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Each reason is wrapped in its own object, so the array holds objects with a
                    /// ReasonsForUpdatingIncome key rather than bare strings.
                    /// </summary>
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                }

                /// <summary>
                /// AcknowledgementNo and OrigRetFiledDate are always written, while ITRForm appears
                /// only when non-empty.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }

                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(this.ITRForm))
                            return false;
                        else
                            return true;
                    }

                    public string AcknowledgementNo { get; set; }

                    public string OrigRetFiledDate { get; set; }
                }
            }

            /// <summary>
            /// Every row amount in ScheduleIJson except AccumlatedYear has a Tot counterpart here,
            /// but nothing adds the rows up. For rows with AmountInvested 100 and 250,
            /// TotAmountInvested stays at its assigned value, 0 by default, until the caller sets
            /// 350.
            /// </summary>
            public class ITRScheduleIJson
            {
                /// <summary>
                /// A null ScheduleI list is omitted, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITRScheduleIJson.ScheduleIJson> ScheduleI { get; set; }

                /// <summary>
                /// None of the Tot fields has a check, so each is written, and totals never
                /// assigned appear as 0.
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
                public class ScheduleIJson
                {
                    /// <summary>
                    /// AccumlatedYear is a long here, while year fields in other schedules such as
                    /// AppliedYear and YrOfAccumulationIA are strings, so the JSON value types
                    /// differ.
                    /// </summary>
                    public long AccumlatedYear { get; set; }

                    public long AmountAccumlated { get; set; }

                    public string AccumulationPurpose { get; set; }

                    /// <summary>
                    /// AccumulationPurpose is the only optional property in a row; all the amounts
                    /// are written even when 0.
                    /// </summary>
                    public bool ShouldSerializeAccumulationPurpose()
                    {
                        if (string.IsNullOrEmpty(this.AccumulationPurpose))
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
            }

            /// <summary>
            /// GrandTotal is stored, not derived from YrOfAccDtls.
            /// </summary>
            public class ITRScheduleIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITRScheduleIAJson.YrOfAccDtlsJson> YrOfAccDtls { get; set; }

                public long GrandTotal { get; set; }
                /// <summary>
                /// The four year columns are fixed properties, so each JSON key comes from a
                /// property name. Total is not computed: amounts of 10, 20, 0 and 5 leave Total at
                /// 0 unless it is set to 35.
                /// </summary>
                public class YrOfAccDtlsJson
                {
                    public string YrOfAccumulationIA { get; set; }

                    public long AssYr21_22 { get; set; }

                    public long AssYr22_23 { get; set; }

                    public long AssYr23_24 { get; set; }

                    public long AssYr24_25 { get; set; }

                    public long Total { get; set; }
                }
            }

            /// <summary>
            /// The Tot fields pair with row fields in ScheduleDJson, and like the other schedules
            /// they stay at whatever the caller assigns.
            /// </summary>
            public class ITRScheduleDJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITRScheduleDJson.ScheduleDJson> ScheduleD { get; set; }

                public long TotOutOfDeemedAmtReqApp { get; set; }

                public long TotAmtTxdErlAssYr { get; set; }

                public long TotAmountAppliedPY { get; set; }

                public long TotAmountToBeApplied { get; set; }

                public long TotAmountAppliedCurrAY { get; set; }

                public long TotAmountNotAppliedCurrAY { get; set; }

                public long TotBalanceAmount { get; set; }
                /// <summary>
                /// DeemedApplicationReason is always written, while ReasonDesc appears only when
                /// non-empty; a row with no description text simply lacks that key.
                /// </summary>
                public class ScheduleDJson
                {
                    public string AppliedYear { get; set; }

                    public long AmountAppliedPY { get; set; }

                    public string DeemedApplicationReason { get; set; }

                    public string ReasonDesc { get; set; }

                    public bool ShouldSerializeReasonDesc()
                    {
                        if (string.IsNullOrEmpty(this.ReasonDesc))
                            return false;
                        else
                            return true;
                    }

                    public long OutOfDeemedAmtReqApp { get; set; }

                    public long AmtTxdErlAssYr { get; set; }

                    public long AmountToBeApplied { get; set; }

                    public long AmountAppliedCurrAY { get; set; }

                    public long AmountNotAppliedCurrAY { get; set; }

                    public long BalanceAmount { get; set; }
                }
            }

            /// <summary>
            /// GrandTotal is written as assigned and is not checked against the rows.
            /// </summary>
            public class ITRScheduleDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITRScheduleDAJson.YrOfAccumDtlsJson> YrOfAccumDtls { get; set; }

                public long GrandTotal { get; set; }
                /// <summary>
                /// This row has five year columns, AssYrPriorToAY plus the four shared with
                /// YrOfAccDtlsJson, and Total is again not summed here.
                /// </summary>
                public class YrOfAccumDtlsJson
                {
                    public string YrOfAccumulationDA { get; set; }

                    public long AssYrPriorToAY { get; set; }

                    public long AssYr21_22 { get; set; }

                    public long AssYr22_23 { get; set; }

                    public long AssYr23_24 { get; set; }

                    public long AssYr24_25 { get; set; }

                    public long Total { get; set; }
                }
            }

            public partial class ITRScheduleJJson
            {
                /// <summary>
                /// Each of the six sub-schedule properties is omitted when null, so the output
                /// carries only those the caller has created.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleJJson.ScheduleJ_A1Json ScheduleJ_A1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleJJson.ScheduleJ_A2Json ScheduleJ_A2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleJJson.ScheduleJUs11_5Json ScheduleJUs11_5 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleJJson.ScheduleJUs13_3Json ScheduleJUs13_3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleJJson.ScheduleJOtherInvstmtsJson ScheduleJOtherInvstmts { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleJJson.ScheduleJVoluntaryContributionJson ScheduleJVoluntaryContribution { get; set; }
                /// <summary>
                /// TotalInvestmentAmt is not derived from ScheduleJUs11_5Dtls and is written as
                /// set.
                /// </summary>
                public class ScheduleJUs11_5Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson> ScheduleJUs11_5Dtls { get; set; }

                    public long TotalInvestmentAmt { get; set; }
                    public class ScheduleJUs11_5DtlsJson
                    {
                        /// <summary>
                        /// InvestementOutOff is written with this exact spelling as its key;
                        /// renaming the property changes the key unless a JsonProperty name is
                        /// added.
                        /// </summary>
                        public string InvestementOutOff { get; set; }

                        public string ModeOfInvestment { get; set; }

                        public long AmtOfInvestment { get; set; }
                    }
                }

                public class ScheduleJUs13_3Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson> ScheduleJUs13_3Dtls { get; set; }

                    /// <summary>
                    /// The three totals stand apart from the rows. A total of NoOfSharesHeld over
                    /// two rows of 100 and 50 appears as 150 only if the caller sets
                    /// TotalNoOfShares to 150.
                    /// </summary>
                    public long TotalNoOfShares { get; set; }

                    public long TotalValueOfInvestment { get; set; }

                    public long TotalIncFromInvestment { get; set; }
                    public class ScheduleJUs13_3DtlsJson
                    {
                        public string NameAndAddress { get; set; }

                        public string ConcernIsCompany { get; set; }

                        public long NoOfSharesHeld { get; set; }

                        public string ClassOfSharesHeld { get; set; }

                        /// <summary>
                        /// The key is NominalaValueOfInvestment as spelled, and the same name is
                        /// used in ScheduleJOtherInvstmtsDtlsJson, so both classes must change
                        /// together to keep their keys matching.
                        /// </summary>
                        public long NominalaValueOfInvestment { get; set; }

                        public long IncFromInvestment { get; set; }

                        /// <summary>
                        /// PercentOfCapitalConcern is a string, unlike the double percentages
                        /// elsewhere, so it is written as JSON text exactly as given, with no zero
                        /// check.
                        /// </summary>
                        public string PercentOfCapitalConcern { get; set; }
                    }
                }

                public class ScheduleJOtherInvstmtsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson> ScheduleJOtherInvstmtsDtls { get; set; }

                    public long TotalNoOfShares { get; set; }

                    public long TotalValueOfInvestment { get; set; }
                    /// <summary>
                    /// This row matches ScheduleJUs13_3DtlsJson without PercentOfCapitalConcern and
                    /// IncFromInvestment, and the parent likewise has no income total.
                    /// </summary>
                    public class ScheduleJOtherInvstmtsDtlsJson
                    {
                        public string NameAndAddress { get; set; }

                        public string ConcernIsCompany { get; set; }

                        public long NoOfSharesHeld { get; set; }

                        public string ClassOfSharesHeld { get; set; }

                        public long NominalaValueOfInvestment { get; set; }
                    }
                }

                public class ScheduleJVoluntaryContributionJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson> ScheduleJVoluntaryContributionDtls { get; set; }

                    /// <summary>
                    /// The four totals match the row amounts name for name and are written as
                    /// assigned, 0 included.
                    /// </summary>
                    public long TotalValueOfContribution { get; set; }

                    public long TotalValOfContrbnAppdTwrdsObj { get; set; }

                    public long TotalAmtInvestedUs11 { get; set; }

                    public long TotalBalIncUs11 { get; set; }
                    public class ScheduleJVoluntaryContributionDtlsJson
                    {
                        public string NameAndAddress { get; set; }

                        public long ValueOfContribution { get; set; }

                        public long ValueOfContributionObj { get; set; }

                        public long AmtInvestedUs11 { get; set; }

                        /// <summary>
                        /// Every row property has no check, so a null NameAndAddress appears as
                        /// null and unset amounts as 0.
                        /// </summary>
                        public long BalIncUs11 { get; set; }
                    }
                }

                public class ScheduleJ_A1Json
                {
                    /// <summary>
                    /// This list has no Ignore attribute, so a null value is written as null under
                    /// default settings and an empty list as [].
                    /// </summary>
                    public System.Collections.Generic.List<ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson> ScheduleJ_A1Dtls { get; set; }

                    public long TotOpeningBlc { get; set; }

                    public long TotReceivedCorpus { get; set; }

                    public long TotAppliedPY { get; set; }

                    public long TotAmtDepositedBack { get; set; }

                    /// <summary>
                    /// TotTotAmtDepositedBack and TotAmtDepositedBack are distinct keys with
                    /// separate values, matching the row's AmtDepositedBack and
                    /// TotAmtDepositedBack.
                    /// </summary>
                    public long TotTotAmtDepositedBack { get; set; }

                    public long TotClosingBlc { get; set; }

                    public long TotAmtTxdAssYr22_23 { get; set; }

                    public long TotInvestment_11_5 { get; set; }

                    public long TotInvestment_11_5_Other { get; set; }
                    public class ScheduleJ_A1DtlsJson
                    {
                        public string CorpusDonation { get; set; }

                        public long OpeningBlc { get; set; }

                        public long ReceivedCorpus { get; set; }

                        public long AppliedPY { get; set; }

                        public long AmtDepositedBack { get; set; }

                        public long TotAmtDepositedBack { get; set; }

                        public string FinacialYr { get; set; }

                        /// <summary>
                        /// FinacialYr is the only optional row property here, and every amount in
                        /// the row is written even when 0.
                        /// </summary>
                        public bool ShouldSerializeFinacialYr()
                        {
                            // A null or empty FinacialYr removes the key; the key keeps this
                            // spelling as long as the property name does.
                            if (string.IsNullOrEmpty(this.FinacialYr))
                                return false;
                            else
                                return true;
                        }

                        public long ClosingBlc { get; set; }

                        public long Investment_11_5 { get; set; }

                        public long AmtTxdAssYr22_23 { get; set; }

                        public long Investment_11_5_Other { get; set; }
                    }
                }

                public partial class ScheduleJ_A2Json
                {
                    /// <summary>
                    /// Like ScheduleJ_A1Dtls, this list has no Ignore attribute, so it is written
                    /// as null or [] rather than left out.
                    /// </summary>
                    public System.Collections.Generic.List<ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson> ScheduleJ_A2Dtls { get; set; }

                    /// <summary>
                    /// TotOpeningBlc has no check and is written as assigned, 0 by default, and it
                    /// is not summed from ScheduleJ_A2Dtls.
                    /// </summary>
                    public long TotOpeningBlc { get; set; }
                }
            }
        }
    }
}
