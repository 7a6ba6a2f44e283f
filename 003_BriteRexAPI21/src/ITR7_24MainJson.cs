/*
 * Declares nested data-transfer classes that Newtonsoft.Json writes to, and reads from, one nested
 * JSON document rooted at ITR7_24MainJson; the classes hold only properties, and their only logic
 * is serializer hooks. Two mechanisms decide whether a key appears:
 * [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a property whose value is
 * null, and a public bool ShouldSerializeX() method, found by Json.NET by name, drops property X
 * when it returns false, which here happens for null or empty strings and for numbers equal to
 * zero. Properties with neither hook are always written, so under default settings a null string
 * or object appears as null and an unset number as 0. Row lists and their total fields are
 * separate properties, and nothing here computes a total from its rows, so whoever fills an object
 * must set both.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        public partial class ITR7Json
        {

            public partial class PartA_GEN2Json
            {

                public partial class OtherDetailsFor7Json
                {

                    /// <summary>
                    /// When OtherDetailsFC is null the whole key is left out; once an object is
                    /// assigned it is written with its own nested rules, even if every field inside
                    /// is empty or zero.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OtherDetailsFCJson OtherDetailsFC { get; set;  } // [R][O]
                    /// <summary>
                    /// These six flags carry no attribute and no ShouldSerialize method, so each is
                    /// always emitted; a flag left null is written as a JSON null under default
                    /// settings rather than omitted.
                    /// </summary>
                    public string FirstReturnFlag { get; set; } // [R][M]
                    public string ProvisionsSec1310Applcbl { get; set; } // [R][M]
                    public string Clause15Sec2ProvisioFlag { get; set; } // [R][M]
                    public string SubClauseiSec12AViolateFlag { get; set; } // [R][M]
                    public string SubClauseiiSec12AViolateFlag { get; set; } // [R][M]
                    public string SubSec1Sec12AViolateFlag { get; set; } // [R][M]

                    /// <summary>
                    /// Groups two text answers that are always written with two percentages and an
                    /// institution list that can each be dropped.
                    /// </summary>
                    public class OtherDetailsUs2_15Json
                    {
                        public string CharitablePurposeOfGeneralPublic { get; set; } // [R][M]
                        public string ActivityNature2_15 { get; set; } // [R][M]
                        /// <summary>
                        /// Json.NET pairs this method with PercntNatureOfTrade by name, and its
                        /// position above the property has no effect on that matching; a value of
                        /// exactly 0 (or -0.0) drops the key, so a zero cannot be sent explicitly,
                        /// while 12.5 is written as 12.5.
                        /// </summary>
                        public bool ShouldSerializePercntNatureOfTrade() { if (PercntNatureOfTrade == 0) return false; else return true; }
                        public double PercntNatureOfTrade { get; set; } // [R][O]
                        public string ActivityRendering2_15 { get; set; } // [R][M]
                        public bool ShouldSerializePercntAnyTrade() { if (PercntAnyTrade == 0) return false; else return true; }
                        public double PercntAnyTrade { get; set; } // [R][O]
                        /// <summary>
                        /// A null list is omitted, but an empty list is not null and is written as
                        /// [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJson> AggAnnualRecptsofInst { get; set; } // [R][O]

                        /// <summary>
                        /// One row per institution; both fields are always written, so an unset
                        /// AggregateAnnualReceipts goes out as 0.
                        /// </summary>
                        public class AggAnnualRecptsofInstJson
                        {
                            public string NameOfTheInstitution { get; set; } // [R][M]
                            public long AggregateAnnualReceipts { get; set; } // [R][M]
                        }
                    }

                    /// <summary>
                    /// ApprovalUs80G is always written, while the number and date are dropped when
                    /// null or empty, so the approval answer can be sent alone. Dates are plain
                    /// strings and no format is checked here.
                    /// </summary>
                    public class OtherDetailsUs80GJson
                    {
                        public string ApprovalUs80G { get; set; }
                        public string ApprovalNo { get; set; }
                        public bool ShouldSerializeApprovalNo() { if (string.IsNullOrEmpty(ApprovalNo)) return false; else return true; }
                        public string DateOfApproval { get; set; }
                        public bool ShouldSerializeDateOfApproval() { if (string.IsNullOrEmpty(DateOfApproval)) return false; else return true; }
                    }

                    /// <summary>
                    /// Only RegUnForeignContribution is unconditional; the registration number,
                    /// date, amount and purpose each drop out independently when empty or zero.
                    /// </summary>
                    public class OtherDetailsFCJson
                    {
                        public string RegUnForeignContribution { get; set; } // [R][M]
                        public string RegistrationNo { get; set; } // [R][O]
                        public bool ShouldSerializeRegistrationNo() { if (string.IsNullOrEmpty(RegistrationNo)) return false; else return true; }
                        public string DateOfRegistration { get; set; } // [R][O]
                        public bool ShouldSerializeDateOfRegistration() { if (string.IsNullOrEmpty(DateOfRegistration)) return false; else return true; }
                        /// <summary>
                        /// For example AmtReceivedFromOutSideIndia = 0 produces no key, while 250
                        /// produces "AmtReceivedFromOutSideIndia": 250; reading JSON without the
                        /// key leaves the long at 0, so the two cases look the same after a round
                        /// trip.
                        /// </summary>
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia() { if (AmtReceivedFromOutSideIndia == 0) return false; else return true; }
                        public long AmtReceivedFromOutSideIndia { get; set; } // [R][O]
                        public bool ShouldSerializePurposeOfReceivedAmt() { if (string.IsNullOrEmpty(PurposeOfReceivedAmt)) return false; else return true; }
                        public string PurposeOfReceivedAmt { get; set; } // [R][O]
                    }
                }

                /// <summary>
                /// AuditedSection and AuditFlag are always written; every other field has a
                /// ShouldSerialize hook, so an entry can go out with just those two keys.
                /// </summary>
                public class AuditDetailsJson
                {
                    public string AuditedSection { get; set; }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit() { if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true; }
                    public string AuditorName { get; set; }
                    public bool ShouldSerializeAuditorName() { if (string.IsNullOrEmpty(AuditorName)) return false; else return true; }
                    public string AuditorMemNo { get; set; }
                    public bool ShouldSerializeAuditorMemNo() { if (string.IsNullOrEmpty(AuditorMemNo)) return false; else return true; }
                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName() { if (string.IsNullOrEmpty(AudFrmName)) return false; else return true; }
                    public string AudFrmPAN { get; set; }
                    public bool ShouldSerializeAudFrmPAN() { if (string.IsNullOrEmpty(AudFrmPAN)) return false; else return true; }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar() { if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true; }
                    public string AuditDate { get; set; }
                    public bool ShouldSerializeAuditDate() { if (string.IsNullOrEmpty(AuditDate)) return false; else return true; }
                    public string AuditReportFurnishDate { get; set; }
                    public bool ShouldSerializeAuditReportFurnishDate() { if (string.IsNullOrEmpty(AuditReportFurnishDate)) return false; else return true; }
                    /// <summary>
                    /// Held as a long, so zero stands for absent: the hook below drops the key when
                    /// the value is 0.
                    /// </summary>
                    public long AckNumAudtRpt { get; set; }
                    public bool ShouldSerializeAckNumAudtRpt() { if (AckNumAudtRpt == 0) return false; else return true; }
                    public string UDIN { get; set; }
                    public bool ShouldSerializeUDIN() { if (string.IsNullOrEmpty(UDIN)) return false; else return true; }
                    public string OtherSectionDesc { get; set; }
                    public bool ShouldSerializeOtherSectionDesc() { if (string.IsNullOrEmpty(OtherSectionDesc)) return false; else return true; }
                }

                /// <summary>
                /// AuditedAct and AuditedSection are always written; AuditedActOther and
                /// DateOfAudit appear only when non-empty.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJson
                {
                    public string AuditedAct { get; set; }
                    /// <summary>
                    /// string.IsNullOrEmpty does not treat whitespace as empty, so a value of " "
                    /// is still written.
                    /// </summary>
                    public bool ShouldSerializeAuditedActOther() { if (string.IsNullOrEmpty(AuditedActOther)) return false; else return true; }
                    public string AuditedActOther { get; set; }
                    public string AuditedSection { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit() { if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true; }
                }

                /// <summary>
                /// One partner or member entry; PartnerOrMemberName and Status are always written,
                /// while share, PAN and Aadhaar are dropped when zero or empty.
                /// </summary>
                public class PartnerOrMemberInfoJson
                {
                    public string PartnerOrMemberName { get; set; } // [R][M]
                    /// <summary>
                    /// The address object is left out when null; when present, its PinCode and
                    /// ZipCode follow their own zero or empty rules.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; } // [R][M]

                    /// <summary>
                    /// PinCode and ZipCode have separate hooks and are omitted independently, so an
                    /// address can carry one, both or neither.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; } // [R][O]
                        public string CityOrTownOrDistrict { get; set; } // [R][M]
                        public string StateCode { get; set; } // [R][M]
                        public string CountryCode { get; set; } // [R][M]
                        /// <summary>
                        /// An int with a hook below: 0 is treated as not given and the key is
                        /// dropped.
                        /// </summary>
                        public int PinCode { get; set; } // [R][O]
                        public bool ShouldSerializePinCode() { if (PinCode==0) return false; else return true; }
                        public string ZipCode { get; set; } // [R][O]
                        public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    }
                    /// <summary>
                    /// A share of exactly 0 drops the key; any other double, such as 33.33, is
                    /// written as is, with no rounding or range check here.
                    /// </summary>
                    public double SharePercentage { get; set; } // [R][M]
                    public bool ShouldSerializeSharePercentage() { if (SharePercentage == 0) return false; else return true; }
                    public string PAN { get; set; } // [R][O]
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; } // [R][O]
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string Status { get; set; } // [R][M]
                }

                /// <summary>
                /// ShareHoldingPercentage and MobileNo are value types with no hook, so they are
                /// always written and default to 0 when unset; the identifier pair and email are
                /// dropped when empty.
                /// </summary>
                public class AuthorFounderDtls5percentJson
                {
                    public string Name { get; set; } // [R][M]
                    public string Relation { get; set; } // [R][M]
                    public double ShareHoldingPercentage { get; set; } // [R][M]
                    public string ResidentOfIndia { get; set; } // [R][M]
                    /// <summary>
                    /// UniqueIdentNumber and IDCode have separate hooks, so one can be sent without
                    /// the other.
                    /// </summary>
                    public string UniqueIdentNumber { get; set; } // [R][O]
                    public bool ShouldSerializeUniqueIdentNumber() { if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true; }
                    public string IDCode { get; set; } // [R][O]
                    public bool ShouldSerializeIDCode() { if (string.IsNullOrEmpty(IDCode)) return false; else return true; }
                    public string Address { get; set; } // [R][M]
                    public long MobileNo { get; set; } // [R][M]
                    public string EmailAddress { get; set; } // [R][O]
                    public bool ShouldSerializeEmailAddress() { if (string.IsNullOrEmpty(EmailAddress)) return false; else return true; }
                }

                /// <summary>
                /// Shares the name, residency, identifier and address fields of
                /// AuthorFounderDtls5percentJson but has no relation, shareholding, mobile or
                /// email; BeneficialPercentage has no hook and so is written even when 0.
                /// </summary>
                public class AuthorFounderDtls5percentNonIndJson
                {
                    public string Name { get; set; } // [R][M]
                    public string ResidentOfIndia { get; set; } // [R][M]
                    public string UniqueIdentNumber { get; set; } // [R][O]
                    public bool ShouldSerializeUniqueIdentNumber() { if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true; }
                    public string IDCode { get; set; } // [R][O]
                    public bool ShouldSerializeIDCode() { if (string.IsNullOrEmpty(IDCode)) return false; else return true; }
                    public string Address { get; set; } // [R][M]
                    public double BeneficialPercentage { get; set; } // [R][M]
                }

                /// <summary>
                /// PAN, AadhaarCardNo and AadhaarEnrolmentId are each dropped when empty, so a row
                /// can carry any subset of the three; Name and Address have no hook and are always
                /// written.
                /// </summary>
                public class ContributionUs13_3bDtlsJson
                {
                    public string Name { get; set; } // [R][M]
                    public string Address { get; set; } // [R][M]
                    public string PAN { get; set; } // [R][O]
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; } // [R][O]
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; } // [R][O]
                    public bool ShouldSerializeAadhaarEnrolmentId() { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                }

                /// <summary>
                /// Same properties and serialization rules as ContributionUs13_3bDtlsJson; Name and
                /// Address are written even when null.
                /// </summary>
                public class ContributionHUFDtlsJson
                {
                    public string Name { get; set; } // [R][O]
                    public string Address { get; set; } // [R][O]
                    public string PAN { get; set; } // [R][O]
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; } // [R][O]
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; } // [R][O]
                    public bool ShouldSerializeAadhaarEnrolmentId() { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                }
            }

            /// <summary>
            /// A row list plus thirteen totals; the totals are plain longs with no hook, so all
            /// thirteen are written on every serialization, as 0 when never set, even when
            /// ScheduleI is null and therefore omitted.
            /// </summary>
            public class ITRScheduleIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleIJson> ScheduleI { get; set; } // [R][O]
                public long TotAmountAccumlated { get; set; } // [R][O]
                public long TotAmountAppliedPreviousYear { get; set; } // [R][O]
                public long TotBalanceAfterPY { get; set; } // [R][O]
                public long TotAmtTxdErlAssYr { get; set; } // [R][O]
                public long TotBalAvailApp { get; set; } // [R][O]
                public long TotAmountAppliedDuringYear { get; set; } // [R][O]
                public long TotAmountAppliedDuringYearOtherPurpose { get; set; } // [R][O]
                public long TotAmountCreditedTrust { get; set; } // [R][O]
                public long TotBalanceAmount { get; set; } // [R][O]
                public long TotAmountInvested { get; set; } // [R][O]
                public long TotAmountInvestedInOtherMode { get; set; } // [R][O]
                public long TotAmountNotUtilized { get; set; } // [R][O]
                public long TotAmountDeemedUs11 { get; set; } // [R][O]

                /// <summary>
                /// Every numeric column is written unconditionally; only AccumulationPurpose can be
                /// dropped, when null or empty.
                /// </summary>
                public class ScheduleIJson
                {
                    public long AccumlatedYear { get; set; } // [R][M]
                    public long AmountAccumlated { get; set; } // [R][M]
                    public bool ShouldSerializeAccumulationPurpose() { if (string.IsNullOrEmpty(AccumulationPurpose)) return false; else return true; }
                    public string AccumulationPurpose { get; set; } // [R][O]
                    public long AmountAppliedPreviousYear { get; set; } // [R][M]
                    public long BalanceAfterPY { get; set; } // [R][M]
                    public long AmtTxdErlAssYr { get; set; } // [R][M]
                    public long BalAvailApp { get; set; } // [R][M]
                    public long AmountAppliedDuringYear { get; set; } // [R][M]
                    public long AmountAppliedDuringYearOtherPurpose { get; set; } // [R][M]
                    public long AmountCreditedTrust { get; set; } // [R][M]
                    public long BalanceAmount { get; set; } // [R][M]
                    public long AmountInvested { get; set; } // [R][M]
                    public long AmountInvestedInOtherMode { get; set; } // [R][M]
                    public long AmountNotUtilized { get; set; } // [R][M]
                    public long AmountDeemedUs11 { get; set; } // [R][M]
                }
            }

            /// <summary>
            /// Accumulation rows with one column per listed assessment-year property plus Total;
            /// GrandTotal is a separate stored value and is always written.
            /// </summary>
            public class ITRScheduleIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccDtlsJson> YrOfAccDtls { get; set; } // [R][O]
                public long GrandTotal { get; set; } // [R][O]

                /// <summary>
                /// The year columns are fixed properties, so another year would need a new
                /// property; Total is not computed from them here, so a caller who sets two columns
                /// to 10 and 20 must also set Total to 30.
                /// </summary>
                public class YrOfAccDtlsJson
                {
                    public string YrOfAccumulationIA { get; set; } // [R][O]
                    public long AssYr20_21 { get; set; } // [R][O]
                    public long AssYr21_22 { get; set; } // [R][O]
                    public long AssYr22_23 { get; set; } // [R][O]
                    public long AssYr23_24 { get; set; } // [R][O]
                    public long Total { get; set; } // [R][O]
                }
            }

            /// <summary>
            /// The list is omitted when null, while the seven totals below are always written.
            /// </summary>
            public class ITRScheduleDJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleDJson> ScheduleD { get; set; } // [R][O]
                public long TotOutOfDeemedAmtReqApp { get; set; } // [R][O]
                public long TotAmtTxdErlAssYr { get; set; } // [R][O]
                public long TotAmountAppliedPY { get; set; } // [R][O]
                public long TotAmountToBeApplied { get; set; } // [R][O]
                public long TotAmountAppliedCurrAY { get; set; } // [R][O]
                public long TotAmountNotAppliedCurrAY { get; set; } // [R][O]
                public long TotBalanceAmount { get; set; } // [R][O]

                /// <summary>
                /// DeemedApplicationReason and every amount are always written; ReasonDesc is the
                /// only field here that can be dropped.
                /// </summary>
                public class ScheduleDJson
                {
                    public string AppliedYear { get; set; } // [R][M]
                    public long AmountAppliedPY { get; set; } // [R][M]
                    public string DeemedApplicationReason { get; set; } // [R][M]
                    /// <summary>
                    /// The hook runs only when writing; reading JSON that lacks the key simply
                    /// leaves ReasonDesc null.
                    /// </summary>
                    public bool ShouldSerializeReasonDesc() { if (string.IsNullOrEmpty(ReasonDesc)) return false; else return true; }
                    public string ReasonDesc { get; set; } // [R][O]
                    public long OutOfDeemedAmtReqApp { get; set; } // [R][M]
                    public long AmtTxdErlAssYr { get; set; } // [R][M]
                    public long AmountToBeApplied { get; set; } // [R][M]
                    public long AmountAppliedCurrAY { get; set; } // [R][M]
                    public long AmountNotAppliedCurrAY { get; set; } // [R][M]
                    public long BalanceAmount { get; set; } // [R][M]
                }
            }

            /// <summary>
            /// Same layout as ITRScheduleIAJson, with GrandTotal likewise stored rather than summed
            /// from the rows.
            /// </summary>
            public class ITRScheduleDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccumDtlsJson> YrOfAccumDtls { get; set; } // [R][O]
                public long GrandTotal { get; set; } // [R][O]

                public class YrOfAccumDtlsJson
                {
                    /// <summary>
                    /// Compared with the IA row this adds AssYrPriorToAY; Total is still a separate
                    /// stored value, not derived from the columns.
                    /// </summary>
                    public string YrOfAccumulationDA { get; set; } // [R][O]
                    public long AssYrPriorToAY { get; set; } // [R][O]
                    public long AssYr20_21 { get; set; } // [R][O]
                    public long AssYr21_22 { get; set; } // [R][O]
                    public long AssYr22_23 { get; set; } // [R][O]
                    public long AssYr23_24 { get; set; } // [R][O]
                    public long Total { get; set; } // [R][O]
                }
            }

            /// <summary>
            /// Each of the six sections is null-ignored, so a section left null vanishes from the
            /// output while an assigned one is written in full under its own rules.
            /// </summary>
            public class ITRScheduleJJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A1Json ScheduleJ_A1 { get; set; } // [R][O]
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A2Json ScheduleJ_A2 { get; set; } // [R][O]
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs11_5Json ScheduleJUs11_5 { get; set; } // [R][O]
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs13_3Json ScheduleJUs13_3 { get; set; } // [R][O]
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJOtherInvstmtsJson ScheduleJOtherInvstmts { get; set; } // [R][O]
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJVoluntaryContributionJson ScheduleJVoluntaryContribution { get; set; } // [R][O]

                /// <summary>
                /// The nine totals are always written as plain longs, 0 when unset, and nothing
                /// here derives them from the rows.
                /// </summary>
                public class ScheduleJ_A1Json
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, unlike most row lists here, so
                    /// under default settings a null list is written as null instead of being
                    /// dropped.
                    /// </summary>
                    public List<ScheduleJ_A1DtlsJson> ScheduleJ_A1Dtls { get; set; } // [R][M]
                    public long TotOpeningBlc { get; set; } // [R][M]
                    public long TotReceivedCorpus { get; set; } // [R][M]
                    public long TotAppliedPY { get; set; } // [R][M]
                    public long TotAmtDepositedBack { get; set; } // [R][M]
                    public long TotTotAmtDepositedBack { get; set; } // [R][M]
                    public long TotClosingBlc { get; set; } // [R][M]
                    public long TotAmtTxdAssYr22_23 { get; set; } // [R][M]
                    public long TotInvestment_11_5 { get; set; } // [R][M]
                    public long TotInvestment_11_5_Other { get; set; } // [R][M]

                    /// <summary>
                    /// FinacialYr is the only field that can be omitted; the balances, deposits and
                    /// investments are always written.
                    /// </summary>
                    public class ScheduleJ_A1DtlsJson
                    {
                        public string CorpusDonation { get; set; } // [R][M]
                        public long OpeningBlc { get; set; } // [R][M]
                        public long ReceivedCorpus { get; set; } // [R][M]
                        public long AppliedPY { get; set; } // [R][M]
                        public long AmtDepositedBack { get; set; } // [R][M]
                        public long TotAmtDepositedBack { get; set; } // [R][M]
                        public bool ShouldSerializeFinacialYr() { if (string.IsNullOrEmpty(FinacialYr)) return false; else return true; }
                        public string FinacialYr { get; set; } // [R][O]
                        public long ClosingBlc { get; set; } // [R][M]
                        public long Investment_11_5 { get; set; } // [R][M]
                        public long AmtTxdAssYr22_23 { get; set; } // [R][M]
                        public long Investment_11_5_Other { get; set; } // [R][M]
                    }
                }

                /// <summary>
                /// Loan-side block laid out like ScheduleJ_A1Json; its six totals are always
                /// written.
                /// </summary>
                public class ScheduleJ_A2Json
                {
                    /// <summary>
                    /// As with ScheduleJ_A1Dtls, a null list is written as null under default
                    /// settings rather than omitted.
                    /// </summary>
                    public List<ScheduleJ_A2DtlsJson> ScheduleJ_A2Dtls { get; set; } // [R][M]
                    public long TotOpeningBlc { get; set; } // [R][M]
                    public long TotLoanBorrow { get; set; } // [R][M]
                    public long TotAppliedPY { get; set; } // [R][M]
                    public long TotRepayment { get; set; } // [R][M]
                    public long TotTotRepOfLoan { get; set; } // [R][M]
                    public long TotClosingBlc { get; set; } // [R][M]

                    /// <summary>
                    /// FinacialYr is dropped when empty; all amounts are always written, as 0 when
                    /// unset.
                    /// </summary>
                    public class ScheduleJ_A2DtlsJson
                    {
                        public long OpeningBlc { get; set; } // [R][M]
                        public long LoanBorrow { get; set; } // [R][M]
                        public long AppliedPY { get; set; } // [R][M]
                        public long Repayment { get; set; } // [R][M]
                        public bool ShouldSerializeFinacialYr() { if (string.IsNullOrEmpty(FinacialYr)) return false; else return true; }
                        public string FinacialYr { get; set; } // [R][O]
                        public long TotRepOfLoan { get; set; } // [R][M]
                        public long ClosingBlc { get; set; } // [R][M]
                    }
                }

                /// <summary>
                /// The list is omitted when null, but TotalInvestmentAmt is always written.
                /// </summary>
                public class ScheduleJUs11_5Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJson> ScheduleJUs11_5Dtls { get; set; } // [R][O]
                    public long TotalInvestmentAmt { get; set; } // [R][O]

                    /// <summary>
                    /// No hooks, so every row is written with all three fields.
                    /// </summary>
                    public class ScheduleJUs11_5DtlsJson
                    {
                        public string InvestementOutOff { get; set; } // [R][M]
                        public string ModeOfInvestment { get; set; } // [R][M]
                        public long AmtOfInvestment { get; set; } // [R][M]
                    }
                }

                /// <summary>
                /// The list is omitted when null; the three totals are always written and are not
                /// summed from the rows here.
                /// </summary>
                public class ScheduleJUs13_3Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJson> ScheduleJUs13_3Dtls { get; set; } // [R][O]
                    public long TotalNoOfShares { get; set; } // [R][O]
                    public long TotalValueOfInvestment { get; set; } // [R][O]
                    public long TotalIncFromInvestment { get; set; } // [R][O]

                    /// <summary>
                    /// Rows have no hooks at all, so every field is written, with null strings as
                    /// null and unset numbers as 0.
                    /// </summary>
                    public class ScheduleJUs13_3DtlsJson
                    {
                        public string NameAndAddress { get; set; } // [R][O]
                        public string ConcernIsCompany { get; set; } // [R][O]
                        public long NoOfSharesHeld { get; set; } // [R][O]
                        public string ClassOfSharesHeld { get; set; } // [R][O]
                        public long NominalaValueOfInvestment { get; set; } // [R][O]
                        public long IncFromInvestment { get; set; } // [R][O]
                        /// <summary>
                        /// Held as a string, so no numeric conversion or check is made on the
                        /// percentage here.
                        /// </summary>
                        public string PercentOfCapitalConcern { get; set; } // [R][O]
                    }
                }

                /// <summary>
                /// Rows carry the same fields as ScheduleJUs13_3DtlsJson without income or
                /// percentage, and the block has two totals that are always written.
                /// </summary>
                public class ScheduleJOtherInvstmtsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJOtherInvstmtsDtlsJson> ScheduleJOtherInvstmtsDtls { get; set; } // [R][O]
                    public long TotalNoOfShares { get; set; } // [R][O]
                    public long TotalValueOfInvestment { get; set; } // [R][O]

                    public class ScheduleJOtherInvstmtsDtlsJson
                    {
                        public string NameAndAddress { get; set; } // [R][O]
                        public string ConcernIsCompany { get; set; } // [R][O]
                        public long NoOfSharesHeld { get; set; } // [R][O]
                        public string ClassOfSharesHeld { get; set; } // [R][O]
                        public long NominalaValueOfInvestment { get; set; } // [R][O]
                    }
                }

                /// <summary>
                /// The list is omitted when null; the four totals are always written and are set by
                /// the caller, not derived here.
                /// </summary>
                public class ScheduleJVoluntaryContributionJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJVoluntaryContributionDtlsJson> ScheduleJVoluntaryContributionDtls { get; set; } // [R][O]
                    public long TotalValueOfContribution { get; set; } // [R][O]
                    public long TotalValOfContrbnAppdTwrdsObj { get; set; } // [R][O]
                    public long TotalAmtInvestedUs11 { get; set; } // [R][O]
                    public long TotalBalIncUs11 { get; set; } // [R][O]

                    /// <summary>
                    /// Every field is written unconditionally, as 0 or null when unset.
                    /// </summary>
                    public class ScheduleJVoluntaryContributionDtlsJson
                    {
                        public string NameAndAddress { get; set; } // [R][O]
                        public long ValueOfContribution { get; set; } // [R][O]
                        public long ValueOfContributionObj { get; set; } // [R][O]
                        public long AmtInvestedUs11 { get; set; } // [R][O]
                        public long BalIncUs11 { get; set; } // [R][O]
                    }
                }
            }

            public partial class PARTA_BSJson
            {
                /// <summary>
                /// Neither property has NullValueHandling or a hook, so an unset SourcesOfFund or
                /// ApplicationOfFunds appears as null under default settings.
                /// </summary>
                public SourcesOfFundJson SourcesOfFund { get; set; } // [R][O]
                public ApplicationOfFundsJson ApplicationOfFunds { get; set; } // [R][O]

                public partial class CurrentAssetsLoanAdvJson
                {
                    /// <summary>
                    /// No hooks in this class or its nested ones, so every key is always present; a
                    /// null CurrentAssets or CurrLiabilitiesProviosions is written as null, and
                    /// Total and NetCurrAssets are stored values, not sums computed here.
                    /// </summary>
                    public CurrentAssetsJson CurrentAssets { get; set; } // [R][O]
                    public long LoansandAdvances { get; set; } // [R][O]
                    public long Total { get; set; } // [R][O]
                    public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; } // [R][O]
                    public long NetCurrAssets { get; set; } // [R][O]

                    /// <summary>
                    /// Provisions and TotCurrLiabilitiesandprovisions are always written; the total
                    /// is whatever the caller assigns.
                    /// </summary>
                    public class CurrLiabilitiesProviosionsJson
                    {
                        public CurrLiabilityJson CurrLiability { get; set; } // [R][O]
                        public long Provisions { get; set; } // [R][O]
                        public long TotCurrLiabilitiesandprovisions { get; set; } // [R][O]

                        /// <summary>
                        /// Three plain longs, all always written; TotalCurrLiabilitiesProviosions
                        /// is not derived from SundryCreditor and OtherPayable here.
                        /// </summary>
                        public class CurrLiabilityJson
                        {
                            public long SundryCreditor { get; set; } // [R][O]
                            public long OtherPayable { get; set; } // [R][O]
                            public long TotalCurrLiabilitiesProviosions { get; set; } // [R][O]
                        }
                    }
                }
            }
        }
    }
}
