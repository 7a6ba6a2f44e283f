/*
 * These nested classes are Newtonsoft.Json data models for one JSON document, and this part of the
 * partial classes adds the detail objects, the schedule tables and the balance-sheet liability
 * branch. Each class is a property bag with no logic, so its C# property names become the JSON
 * keys, and the object graph is read or written as a whole. Serialization is pruned in two ways.
 * Null objects and lists marked NullValueHandling.Ignore are dropped, and ShouldSerializeX methods
 * leave out a property X that is an empty string or a zero number. Totals and row lists are filled
 * separately by the caller, and nothing here checks that they agree.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
namespace BriteRex.API21
{    
    public partial class ITR7_25MainJson
    {
        public partial class ITR7Json
        {            
            public partial class PartA_GEN2Json
            {
                public partial class OtherDetailsFor7Json
                {
                    /// <summary>
                    /// Newtonsoft finds this method purely by its name, "ShouldSerialize" plus the
                    /// property name, and calls it while writing the DateOfFreshReg property. If it
                    /// returns false for null or "", the key is left out entirely rather than
                    /// written as null or "". Renaming either the property or the method breaks the
                    /// pairing without any error, and the empty value then appears in the output.
                    /// The method has no effect on reading, so a missing key simply leaves the
                    /// property null.
                    /// </summary>
                    public bool ShouldSerializeDateOfFreshReg() {
                        if (string.IsNullOrEmpty(DateOfFreshReg)) return false; else return true;
                    }
                    /// <summary>
                    /// With Ignore, a null OtherDetailsFC produces no key at all, while any
                    /// non-null instance is written with its own pruning rules applied. When
                    /// reading, an absent key leaves this property null, so code that reads it must
                    /// check for null first.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OtherDetailsFCJson OtherDetailsFC { get; set; }
                    /// <summary>
                    /// These flag strings have no ShouldSerialize method. Under default settings
                    /// they are written on every serialization, and a null value goes out as a JSON
                    /// null instead of being omitted.
                    /// </summary>
                    public string FirstReturnFlag { get; set; }
                    public string ProvisionsSec1310Applcbl { get; set; }
                    public string Clause15Sec2ProvisioFlag { get; set; }
                    public string SubClauseiSec12AViolateFlag { get; set; }
                    public string SubClauseiiSec12AViolateFlag { get; set; }
                    public string SubSec1Sec12AViolateFlag { get; set; }
                    /// <summary>
                    /// This model for the 2(15) details pairs two descriptive strings with two
                    /// percentages, plus an optional list of institutions. Only the percentages and
                    /// the list are pruned, so the text fields appear even when they are empty.
                    /// </summary>
                    public class OtherDetailsUs2_15Json
                    {
                        public string CharitablePurposeOfGeneralPublic { get; set; }
                        public string ActivityNature2_15 { get; set; }
                        /// <summary>
                        /// The percentage is compared exactly with 0. For example, 12.5 is written
                        /// as 12.5, but 0.0 (and also -0.0, which compares equal) makes
                        /// ShouldSerializePercntNatureOfTrade return false, so the key is dropped.
                        /// An actual zero percent therefore cannot appear in the output.
                        /// </summary>
                        public double PercntNatureOfTrade { get; set; }
                        public bool ShouldSerializePercntNatureOfTrade() {
                            if (PercntNatureOfTrade == 0) return false; else return true;
                        }
                        public string ActivityRendering2_15 { get; set; }
                        public double PercntAnyTrade { get; set; }
                        public bool ShouldSerializePercntAnyTrade() {
                            if (PercntAnyTrade == 0) return false; else return true;
                        }
                        /// <summary>
                        /// A null list is left out, but an empty list is not null and is written as
                        /// []. To drop the key, set the property to null rather than clearing the
                        /// list.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJson> AggAnnualRecptsofInst { get; set; }
                        /// <summary>
                        /// Each row holds an institution name and its receipts total. Neither field
                        /// is pruned, so a row with no name still writes null, and a zero amount
                        /// still writes 0.
                        /// </summary>
                        public class AggAnnualRecptsofInstJson
                        {
                            public string NameOfTheInstitution { get; set; }
                            public long AggregateAnnualReceipts { get; set; }
                        }
                    }
                    /// <summary>
                    /// ApprovalUs80G is always written, while the approval number and date are kept
                    /// only when they are non-empty. An answer with no approval can therefore carry
                    /// just the first field.
                    /// </summary>
                    public class OtherDetailsUs80GJson
                    {
                        public string ApprovalUs80G { get; set; }
                        public string ApprovalNo { get; set; }
                        public bool ShouldSerializeApprovalNo() {
                            if (string.IsNullOrEmpty(ApprovalNo)) return false; else return true;
                        }
                        public string DateOfApproval { get; set; }
                        public bool ShouldSerializeDateOfApproval() {
                            if (string.IsNullOrEmpty(DateOfApproval)) return false; else return true;
                        }
                    }
                    /// <summary>
                    /// Only RegUnForeignContribution is unconditional here. The registration
                    /// number, date, amount and purpose each disappear when empty or zero, so an
                    /// object with nothing but that flag set serializes to a single key.
                    /// </summary>
                    public class OtherDetailsFCJson
                    {
                        public string RegUnForeignContribution { get; set; }
                        public string RegistrationNo { get; set; }
                        public bool ShouldSerializeRegistrationNo() {
                            if (string.IsNullOrEmpty(RegistrationNo)) return false; else return true;
                        }
                        public string DateOfRegistration { get; set; }
                        public bool ShouldSerializeDateOfRegistration() {
                            if (string.IsNullOrEmpty(DateOfRegistration)) return false; else return true;
                        }
                        /// <summary>
                        /// The amount is a whole-number long, so fractional values cannot be
                        /// stored. A value of 0 is treated as "not given" and omitted, which means
                        /// reading back a document without this key also yields 0.
                        /// </summary>
                        public long AmtReceivedFromOutSideIndia { get; set; }
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia() {
                            if (AmtReceivedFromOutSideIndia == 0) return false; else return true;
                        }
                        public string PurposeOfReceivedAmt { get; set; }
                        public bool ShouldSerializePurposeOfReceivedAmt() {
                            if (string.IsNullOrEmpty(PurposeOfReceivedAmt)) return false; else return true;
                        }
                    }
                }
                /// <summary>
                /// AuditedSection and AuditFlag are always written, and every other field is pruned
                /// when empty or zero. For example, with AuditFlag = "N", AuditorName = "" and
                /// AckNumAudtRpt = 0, the output holds the two unconditional keys and nothing about
                /// the auditor. Dates are plain strings, so no format is checked here.
                /// </summary>
                public class AuditDetailsJson
                {
                    public string AuditedSection { get; set; }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit() {
                        if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true;
                    }
                    public string AuditorName { get; set; }
                    public bool ShouldSerializeAuditorName() {
                        if (string.IsNullOrEmpty(AuditorName)) return false; else return true;
                    }
                    public string AuditorMemNo { get; set; }
                    public bool ShouldSerializeAuditorMemNo() {
                        if (string.IsNullOrEmpty(AuditorMemNo)) return false; else return true;
                    }
                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName() {
                        if (string.IsNullOrEmpty(AudFrmName)) return false; else return true;
                    }
                    public string AudFrmPAN { get; set; }
                    public bool ShouldSerializeAudFrmPAN() {
                        if (string.IsNullOrEmpty(AudFrmPAN)) return false; else return true;
                    }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar() {
                        if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true;
                    }
                    public string AuditDate { get; set; }
                    public bool ShouldSerializeAuditDate() {
                        if (string.IsNullOrEmpty(AuditDate)) return false; else return true;
                    }
                    public string AuditReportFurnishDate { get; set; }
                    public bool ShouldSerializeAuditReportFurnishDate() {
                        if (string.IsNullOrEmpty(AuditReportFurnishDate)) return false; else return true;
                    }
                    /// <summary>
                    /// The acknowledgement number is a long, so leading zeros in the source number
                    /// are lost. A value of 0 is left out of the JSON.
                    /// </summary>
                    public long AckNumAudtRpt { get; set; }
                    public bool ShouldSerializeAckNumAudtRpt() {
                        if (AckNumAudtRpt == 0) return false; else return true;
                    }
                    public string UDIN { get; set; }
                    public bool ShouldSerializeUDIN() {
                        if (string.IsNullOrEmpty(UDIN)) return false; else return true;
                    }
                    public string OtherSectionDesc { get; set; }
                    public bool ShouldSerializeOtherSectionDesc() {
                        if (string.IsNullOrEmpty(OtherSectionDesc)) return false; else return true;
                    }
                }
                /// <summary>
                /// AuditedAct and AuditedSection are written unconditionally. AuditedActOther and
                /// DateOfAudit appear only when they are non-empty, so a null value never produces
                /// a key for them.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJson
                {
                    public string AuditedAct { get; set; }
                    public string AuditedActOther { get; set; }
                    public bool ShouldSerializeAuditedActOther() {
                        if (string.IsNullOrEmpty(AuditedActOther)) return false; else return true;
                    }
                    public string AuditedSection { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit() {
                        if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true;
                    }
                }
                
                /// <summary>
                /// Each entry pairs a name and status, which are always written, with optional
                /// address, share, PAN and Aadhaar fields that are pruned when null, empty or zero.
                /// </summary>
                public class PartnerOrMemberInfoJson
                {
                    public string PartnerOrMemberName { get; set; }
                    /// <summary>
                    /// A null address is omitted by the attribute. A non-null one is written with
                    /// its own PinCode and ZipCode pruning rules applied.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// As with the other doubles, only an exact 0 is dropped, so a share of 0.0
                    /// vanishes while 0.01 is written.
                    /// </summary>
                    public double SharePercentage { get; set; }
                    public bool ShouldSerializeSharePercentage() {
                        if (SharePercentage == 0) return false; else return true;
                    }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() {
                        if (string.IsNullOrEmpty(PAN)) return false; else return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                    }
                    public string Status { get; set; }
                    /// <summary>
                    /// This address shape carries both an int PinCode and a string ZipCode. Either
                    /// can be left empty and is then omitted, while the street, city, state and
                    /// country strings are always written, even as null.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so any leading zero is lost. The value 0 means "not
                        /// set" and is not written.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode() {
                            if (PinCode == 0) return false; else return true;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode() {
                            if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                        }
                    }
                }
                /// <summary>
                /// This class has no pruning on Name, Relation, ShareHoldingPercentage,
                /// ResidentOfIndia, Address or MobileNo, so those keys are always present. Only the
                /// identifier fields and EmailAddress drop out when empty.
                /// </summary>
                public class AuthorFounderDtls5percentJson
                {
                    public string Name { get; set; }
                    public string Relation { get; set; }
                    /// <summary>
                    /// Unlike SharePercentage above, this double has no ShouldSerialize method, so
                    /// a share of 0 is written as 0 instead of being omitted.
                    /// </summary>
                    public double ShareHoldingPercentage { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber() {
                        if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true;
                    }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode() {
                        if (string.IsNullOrEmpty(IDCode)) return false; else return true;
                    }
                    public string Address { get; set; }
                    /// <summary>
                    /// MobileNo is a long with no pruning, so an unset number is written as 0. Any
                    /// leading zero or "+" prefix cannot be held in this type.
                    /// </summary>
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                    public bool ShouldSerializeEmailAddress() {
                        if (string.IsNullOrEmpty(EmailAddress)) return false; else return true;
                    }
                }
                /// <summary>
                /// This is the same identifier pruning as the class above but with fewer fields.
                /// BeneficialPercentage stands in for ShareHoldingPercentage and is likewise always
                /// written, including 0.
                /// </summary>
                public class AuthorFounderDtls5percentNonIndJson
                {
                    public string Name { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber() {
                        if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true;
                    }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode() {
                        if (string.IsNullOrEmpty(IDCode)) return false; else return true;
                    }
                    public string Address { get; set; }
                    public double BeneficialPercentage { get; set; }
                }
                
                /// <summary>
                /// Name and Address are always emitted. PAN, AadhaarCardNo and AadhaarEnrolmentId
                /// each appear only when non-empty, so a contributor can be identified by any
                /// subset of them.
                /// </summary>
                public class ContributionUs13_3bDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() {
                        if (string.IsNullOrEmpty(PAN)) return false; else return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId() {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true;
                    }
                }
                /// <summary>
                /// This class has the same fields and pruning rules as ContributionUs13_3bDtlsJson
                /// but is a separate type. A change to one is not reflected in the other.
                /// </summary>
                public class ContributionHUFDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() {
                        if (string.IsNullOrEmpty(PAN)) return false; else return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId() {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true;
                    }
                }
            }
            
            /// <summary>
            /// This table holds the rows in ScheduleI plus a column total for each row field. The
            /// totals are independent stored longs, so the caller must sum the rows. For example,
            /// rows with AmountAccumlated 100 and 250 need TotAmountAccumlated set to 350, because
            /// nothing here computes or checks it.
            /// </summary>
            public class ITRScheduleIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleIJson> ScheduleI { get; set; }
                /// <summary>
                /// None of the total fields have ShouldSerialize methods, so zeros are written as 0
                /// rather than omitted.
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
                /// <summary>
                /// In each row, only AccumulationPurpose is pruned. Every amount, including zeros,
                /// is written, so the JSON always carries the full set of numeric columns.
                /// </summary>
                public class ScheduleIJson
                {
                    /// <summary>
                    /// The year here is a long, while the other schedules keep their year fields as
                    /// strings. The JSON type therefore differs between them: a number here, a
                    /// string elsewhere.
                    /// </summary>
                    public long AccumlatedYear { get; set; }
                    public long AmountAccumlated { get; set; }
                    public string AccumulationPurpose { get; set; }
                    public bool ShouldSerializeAccumulationPurpose() {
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
            }
            /// <summary>
            /// Each row spreads one accumulation year's amounts over fixed assessment-year columns,
            /// and GrandTotal sits outside the list. Neither Total nor GrandTotal is derived from
            /// the columns here.
            /// </summary>
            public class ITRScheduleIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccDtlsJson> YrOfAccDtls { get; set; }
                public long GrandTotal { get; set; }
                public class YrOfAccDtlsJson
                {
                    /// <summary>
                    /// The year label is a string, so it is written as given, with no format check.
                    /// </summary>
                    public string YrOfAccumulationIA{ get; set; }
                    /// <summary>
                    /// Each year has a fixed, named property. Adding another year means adding a
                    /// property, which also adds a new JSON key.
                    /// </summary>
                    public long AssYr21_22 { get; set; }
                    public long AssYr22_23 { get; set; }
                    public long AssYr23_24 { get; set; }
                    public long AssYr24_25 { get; set; }
                    /// <summary>
                    /// Total is stored rather than computed. For example, columns 10, 20, 0 and 5
                    /// need Total = 35 set by the caller.
                    /// </summary>
                    public long Total { get; set; }
                }
            }
            /// <summary>
            /// This schedule follows the same pattern as ScheduleI, with rows in ScheduleD and
            /// separately stored Tot* sums that the caller keeps consistent with them.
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
                    /// AppliedYear is a string in this schedule, unlike ScheduleI's numeric
                    /// AccumlatedYear.
                    /// </summary>
                    public string AppliedYear { get; set; }
                    public long AmountAppliedPY { get; set; }
                    public string DeemedApplicationReason { get; set; }
                    public string ReasonDesc { get; set; }
                    /// <summary>
                    /// Only the free-text reason is pruned. DeemedApplicationReason and every
                    /// amount are always written, including null strings and zero amounts.
                    /// </summary>
                    public bool ShouldSerializeReasonDesc() {
                        if (string.IsNullOrEmpty(ReasonDesc)) return false; else return true;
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
            /// This schedule mirrors ITRScheduleIAJson, with an added AssYrPriorToAY column for
            /// amounts before the fixed year columns.
            /// </summary>
            public class ITRScheduleDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccumDtlsJson> YrOfAccumDtls { get; set; }
                public long GrandTotal { get; set; }
                public class YrOfAccumDtlsJson
                {
                    public string YrOfAccumulationDA { get; set; }
                    /// <summary>
                    /// This extra column is part of whatever the caller sums into Total. For
                    /// example, 5 in this column plus 10 and 20 in the year columns needs Total =
                    /// 35.
                    /// </summary>
                    public long AssYrPriorToAY { get; set; }
                    public long AssYr21_22 { get; set; }
                    public long AssYr22_23 { get; set; }
                    public long AssYr23_24 { get; set; }
                    public long AssYr24_25 { get; set; }
                    public long Total { get; set; }
                }
            }
            
            /// <summary>
            /// Each section is an optional object, and a null section produces no key because of
            /// Ignore. Sections are independent, so any mix of them can be present.
            /// </summary>
            public class ITRScheduleJJson
            {
                /// <summary>
                /// When ScheduleJ_A1 is set, its row list is still written even when null, because
                /// that list lacks the Ignore attribute.
                /// </summary>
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
                /// The rows give the source, mode and amount of each investment. TotalInvestmentAmt
                /// is stored separately and is not summed here.
                /// </summary>
                public class ScheduleJUs11_5Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJson> ScheduleJUs11_5Dtls { get; set; }
                    public long TotalInvestmentAmt { get; set; }
                    public class ScheduleJUs11_5DtlsJson
                    {
                        public string InvestementOutOff { get; set; }
                        public string ModeOfInvestment { get; set; }
                        public long AmtOfInvestment { get; set; }
                    }
                }
                /// <summary>
                /// This section has three separately stored totals: shares, value and income. Each
                /// should match the sum of the matching row field, but nothing enforces it.
                /// </summary>
                public class ScheduleJUs13_3Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJson> ScheduleJUs13_3Dtls { get; set; }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                    public long TotalIncFromInvestment { get; set; }
                    public class ScheduleJUs13_3DtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                        public long IncFromInvestment { get; set; }
                        /// <summary>
                        /// The capital percentage is a string here, not a double as in the partner
                        /// classes, so it is written as quoted text.
                        /// </summary>
                        public string PercentOfCapitalConcern { get; set; }
                    }
                }
                /// <summary>
                /// This has the same row shape as the 13(3) section but without the income field
                /// and without a total for income.
                /// </summary>
                public class ScheduleJOtherInvstmtsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJOtherInvstmtsDtlsJson> ScheduleJOtherInvstmtsDtls { get; set; }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                    public class ScheduleJOtherInvstmtsDtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                    }
                }
                /// <summary>
                /// The rows and their four totals follow the same pattern, with each Total* field
                /// expected to equal the column sum across ScheduleJVoluntaryContributionDtls.
                /// </summary>
                public class ScheduleJVoluntaryContributionJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJVoluntaryContributionDtlsJson> ScheduleJVoluntaryContributionDtls { get; set; }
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
                        public long BalIncUs11 { get; set; }
                    }
                }
                
                /// <summary>
                /// This section is one of the two whose row list lacks NullValueHandling.Ignore.
                /// </summary>
                public class ScheduleJ_A1Json
                {
                    /// <summary>
                    /// Under default settings, a null list here is written as "ScheduleJ_A1Dtls":
                    /// null rather than being omitted, unlike the other lists in this file. Assign
                    /// an empty list to emit [] instead.
                    /// </summary>
                    public List<ScheduleJ_A1DtlsJson> ScheduleJ_A1Dtls { get; set; }
                    public long TotOpeningBlc { get; set; }
                    public long TotReceivedCorpus { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotAmtDepositedBack { get; set; }
                    /// <summary>
                    /// TotTotAmtDepositedBack is the column total of the rows' TotAmtDepositedBack
                    /// field, separate from TotAmtDepositedBack, which totals AmtDepositedBack.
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
                        /// FinacialYr is the only pruned field in the row. Every balance and amount
                        /// is written, even when it is 0.
                        /// </summary>
                        public bool ShouldSerializeFinacialYr() {
                            if (string.IsNullOrEmpty(FinacialYr)) return false; else return true;
                        }
                        public long ClosingBlc { get; set; }
                        public long Investment_11_5 { get; set; }
                        public long AmtTxdAssYr22_23 { get; set; }
                        public long Investment_11_5_Other { get; set; }
                    }
                }
                /// <summary>
                /// This section has the same structure as ScheduleJ_A1Json, with opening and
                /// closing balances and per-row totals, but for loan and repayment rows. Its list
                /// likewise lacks the Ignore attribute.
                /// </summary>
                public class ScheduleJ_A2Json
                {
                    /// <summary>
                    /// As with ScheduleJ_A1Dtls, a null list is written as JSON null under default
                    /// settings rather than left out.
                    /// </summary>
                    public List<ScheduleJ_A2DtlsJson> ScheduleJ_A2Dtls { get; set; }
                    public long TotOpeningBlc { get; set; }
                    public long TotLoanBorrow { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotRepayment { get; set; }
                    public long TotTotRepOfLoan { get; set; }
                    public long TotClosingBlc { get; set; }
                    public class ScheduleJ_A2DtlsJson
                    {
                        public long OpeningBlc { get; set; }
                        public long LoanBorrow { get; set; }
                        public long AppliedPY { get; set; }
                        public long Repayment { get; set; }
                        public string FinacialYr { get; set; }
                        public bool ShouldSerializeFinacialYr() {
                            if (string.IsNullOrEmpty(FinacialYr)) return false; else return true;
                        }
                        public long TotRepOfLoan { get; set; }
                        public long ClosingBlc { get; set; }
                    }
                }
            }
            
            public partial class PARTA_BSJson
            {
                /// <summary>
                /// These two properties carry no Ignore attribute, so a null value is written as a
                /// JSON null under default settings. When reading, an absent key leaves the
                /// property null.
                /// </summary>
                public SourcesOfFundJson SourcesOfFund { get; set; }
                public ApplicationOfFundsJson ApplicationOfFunds { get; set; }
                public partial class CurrentAssetsLoanAdvJson
                {
                    public CurrentAssetsJson CurrentAssets { get; set; }
                    /// <summary>
                    /// LoansandAdvances, Total and NetCurrAssets are stored longs. Nothing here
                    /// computes Total from CurrentAssets and the loans, or NetCurrAssets from Total
                    /// and the liabilities.
                    /// </summary>
                    public long LoansandAdvances { get; set; }
                    public long Total { get; set; }
                    public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                    /// <summary>
                    /// For example, a Total of 500 and a TotCurrLiabilitiesandprovisions of 200
                    /// would need NetCurrAssets set to 300 by the caller.
                    /// </summary>
                    public long NetCurrAssets { get; set; }
                    public partial class CurrLiabilitiesProviosionsJson
                    {
                        public CurrLiabilityJson CurrLiability { get; set; }
                        public long Provisions { get; set; }
                        public long TotCurrLiabilitiesandprovisions { get; set; }
                        public partial class CurrLiabilityJson
                        {
                            /// <summary>
                            /// Both payables are plain longs and always written.
                            /// TotCurrLiabilitiesandprovisions in the enclosing class is stored,
                            /// not derived from them and Provisions.
                            /// </summary>
                            public long SundryCreditor { get; set; }
                            public long OtherPayable { get; set; }
                        }
                    }
                }
            }
        }
    }    
}
