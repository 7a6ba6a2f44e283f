/*
 * Defines the nested objects that Newtonsoft.Json writes and reads for several parts and schedules
 * of the ITR7_23MainJson tree. Each JSON object maps to one C# type, nested inside partial
 * classes. A caller fills the properties, then Json.NET walks the tree and turns each public
 * property into a key of the same name, unless serializer settings rename it. Output is trimmed in
 * two ways: JsonProperty with NullValueHandling.Ignore drops null lists and sub-objects, and
 * public bool ShouldSerializeX methods, which Json.NET calls for property X, drop a null or empty
 * string or a number equal to zero. No type here computes a value or shares state, so totals and
 * row lists are separate values the caller sets.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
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
                        /// A null list leaves the key out entirely, but an empty list is not null
                        /// and is written as an empty array.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJson> AggAnnualRecptsofInst { get; set; }
                        /// <summary>
                        /// Neither property has a ShouldSerialize method, so a row always carries
                        /// both keys, and a zero AggregateAnnualReceipts is written as 0.
                        /// </summary>
                        public class AggAnnualRecptsofInstJson
                        {
                            public string NameOfTheInstitution { get; set; }
                            public Int64 AggregateAnnualReceipts { get; set; }

                        }
                    }
                    /// <summary>
                    /// ApprovalUs80G is always written, while ApprovalNo and DateOfApproval appear
                    /// only when they hold text.
                    /// </summary>
                    public class OtherDetailsUs80GJson
                    {
                        public string ApprovalUs80G { get; set; }
                        public string ApprovalNo { get; set; }
                        /// <summary>
                        /// Json.NET finds this method only by its name, ShouldSerialize plus the
                        /// exact property name. Renaming ApprovalNo without renaming the method
                        /// silently stops the check. A null or "" value omits the key, but " " is
                        /// written, because IsNullOrEmpty does not trim.
                        /// </summary>
                        public bool ShouldSerializeApprovalNo()
                        { if (string.IsNullOrEmpty(ApprovalNo)) return false; else return true; }
                        /// <summary>
                        /// The date is kept as a string and is not parsed or checked here, so it
                        /// goes out exactly as it was set.
                        /// </summary>
                        public string DateOfApproval { get; set; }
                        public bool ShouldSerializeDateOfApproval()
                        { if (string.IsNullOrEmpty(DateOfApproval)) return false; else return true; }
                    }
                    /// <summary>
                    /// Four of the five properties are optional, and each is tested on its own, so
                    /// any mix of them may appear. Only RegUnForeignContribution is always written.
                    /// </summary>
                    public class OtherDetailsFCJson
                    {
                        public string RegUnForeignContribution { get; set; }
                        public string RegistrationNo { get; set; }
                        public bool ShouldSerializeRegistrationNo()
                        { if (string.IsNullOrEmpty(RegistrationNo)) return false; else return true; }
                        public string DateOfRegistration { get; set; }
                        public bool ShouldSerializeDateOfRegistration()
                        { if (string.IsNullOrEmpty(DateOfRegistration)) return false; else return true; }
                        public Int64 AmtReceivedFromOutSideIndia { get; set; }
                        /// <summary>
                        /// Zero omits the key and any other value, for example 250000, is written.
                        /// When reading, a missing key leaves the default 0, so an omitted zero
                        /// reads back as the same value.
                        /// </summary>
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia() { if (AmtReceivedFromOutSideIndia != 0) return true; else return false; }
                        public string PurposeOfReceivedAmt { get; set; }
                        public bool ShouldSerializePurposeOfReceivedAmt()
                        { if (string.IsNullOrEmpty(PurposeOfReceivedAmt)) return false; else return true; }

                    }
                }

                /// <summary>
                /// AuditedSection and AuditFlag are always written, even when null. Every other
                /// property here is dropped when it is null or empty.
                /// </summary>
                public class AuditDetailsJson
                {
                    public string AuditedSection { get; set; }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit()
                    { if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true; }
                    public string AuditorName { get; set; }
                    public bool ShouldSerializeAuditorName()
                    { if (string.IsNullOrEmpty(AuditorName)) return false; else return true; }
                    public string AuditorMemNo { get; set; }
                    public bool ShouldSerializeAuditorMemNo()
                    { if (string.IsNullOrEmpty(AuditorMemNo)) return false; else return true; }
                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName()
                    { if (string.IsNullOrEmpty(AudFrmName)) return false; else return true; }
                    public string AudFrmPAN { get; set; }
                    public bool ShouldSerializeAudFrmPAN()
                    { if (string.IsNullOrEmpty(AudFrmPAN)) return false; else return true; }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar()
                    { if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true; }
                    /// <summary>
                    /// AuditDate and DateOfAudit are separate properties with separate checks, so
                    /// setting one has no effect on whether the other is written.
                    /// </summary>
                    public string AuditDate { get; set; }
                    public bool ShouldSerializeAuditDate() { if (string.IsNullOrEmpty(AuditDate)) return false; else return true; }
                    public string AuditReportFurnishDate { get; set; }
                    public bool ShouldSerializeAuditReportFurnishDate()
                    { if (string.IsNullOrEmpty(AuditReportFurnishDate)) return false; else return true; }
                    public string OtherSectionDesc { get; set; }
                    public bool ShouldSerializeOtherSectionDesc()
                    { if (string.IsNullOrEmpty(OtherSectionDesc)) return false; else return true; }
                }
            /// <summary>
            /// Only AuditedActOther and DateOfAudit are optional. AuditedAct and AuditedSection are
            /// always written.
            /// </summary>
            public class LiableAnyOthThnINTActDetailsJson
                {
                    public string AuditedAct { get; set; }
                    public string AuditedActOther { get; set; }
                    public bool ShouldSerializeAuditedActOther()
                    { if (string.IsNullOrEmpty(AuditedActOther)) return false; else return true; }
                    public string AuditedSection { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit()
                    { if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true; }

                }
            /// <summary>
            /// PartnerOrMemberName and Status are always written. The address object, the share and
            /// the two identifiers are each dropped when empty or zero.
            /// </summary>
            public class PartnerOrMemberInfoJson
                {
                    public string PartnerOrMemberName { get; set; }
                    /// <summary>
                    /// When the address is null the whole key is left out. When it is present, its
                    /// four string fields are always written inside it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public double SharePercentage { get; set; }
                    /// <summary>
                    /// The test is an exact comparison, so 0.0 omits the key while 12.5, or even
                    /// 0.0001, is written.
                    /// </summary>
                    public bool ShouldSerializeSharePercentage() { if (SharePercentage != 0) return true; else return false; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string Status { get; set; }
                    /// <summary>
                    /// This class is nested inside PartnerOrMemberInfoJson, so code outside must
                    /// reach it through that enclosing type's name.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public Int32 PinCode { get; set; }
                        /// <summary>
                        /// A PinCode of 0 is left out, and any other value is written as a JSON
                        /// number.
                        /// </summary>
                        public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                        /// <summary>
                        /// ZipCode and PinCode are checked independently, so an address may carry
                        /// both, either one or neither.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }

                    }
                }
            /// <summary>
            /// ShareHoldingPercentage, MobileNo, Name, Relation, ResidentOfIndia and Address have
            /// no ShouldSerialize method. The two numbers are written as 0 when unset, and null
            /// strings are written as null under default settings.
            /// </summary>
            public class AuthorFounderDtls5percentJson
                {
                    public string Name { get; set; }
                    public string Relation { get; set; }
                    public double ShareHoldingPercentage { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber()
                    { if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true; }
                    public string IDCode { get; set; }

                    /// <summary>
                    /// Tested separately from UniqueIdentNumber, so either one can be present
                    /// without the other.
                    /// </summary>
                    public bool ShouldSerializeIDCode()
                    { if (string.IsNullOrEmpty(IDCode)) return false; else return true; }

                    public string Address { get; set; }
                    public Int64 MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                    /// <summary>
                    /// EmailAddress is the only contact field that can be dropped. MobileNo just
                    /// above is always written.
                    /// </summary>
                    public bool ShouldSerializeEmailAddress() { if (string.IsNullOrEmpty(EmailAddress)) return false; else return true; }

                }
            /// <summary>
            /// This has fewer fields than AuthorFounderDtls5percentJson. Only UniqueIdentNumber and
            /// IDCode are optional, and BeneficialPercentage is written even when it is 0.
            /// </summary>
            public class AuthorFounderDtls5percentNonIndJson
                {
                    public string Name { get; set; }

                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber()
                    { if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true; }
                    public string IDCode { get; set; }

                    public bool ShouldSerializeIDCode()
                    { if (string.IsNullOrEmpty(IDCode)) return false; else return true; }

                    public string Address { get; set; }
                    public double BeneficialPercentage { get; set; }
                }
            /// <summary>
            /// Name and Address are always written. PAN, AadhaarCardNo and AadhaarEnrolmentId are
            /// each checked on their own, so all three may appear together.
            /// </summary>
            public class ContributionUs13_3bDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                }
            /// <summary>
            /// Has the same shape and the same omission rules as ContributionUs13_3bDtlsJson, but
            /// it is a separate type, so a change to one does not reach the other.
            /// </summary>
            public class ContributionHUFDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                }
            }
            /// <summary>
            /// The Tot values are plain stored numbers that nothing here adds up from the ScheduleI
            /// rows. Every total is written even at zero, and only a null ScheduleI list is
            /// dropped.
            /// </summary>
            public  class ITRScheduleIJson
                {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleIJson> ScheduleI { get; set; }
                    public Int64 TotAmountAccumlated { get; set; }
                    public Int64 TotAmountAppliedPreviousYear { get; set; }
                    public Int64 TotBalanceAfterPY { get; set; }
                    public Int64 TotAmtTxdErlAssYr { get; set; }
                public Int64 TotBalAvailApp { get; set; }
                public Int64 TotAmountAppliedDuringYear { get; set; }
                public Int64 TotAmountAppliedDuringYearOtherPurpose { get; set; }
                public Int64 TotAmountCreditedTrust { get; set; }
                public Int64 TotBalanceAmount { get; set; }
                public Int64 TotAmountInvested { get; set; }
                public Int64 TotAmountInvestedInOtherMode { get; set; }
                public Int64 TotAmountNotUtilized { get; set; }
                public Int64 TotAmountDeemedUs11 { get; set; }



                /// <summary>
                /// In each row only AccumulationPurpose can be dropped. Every Int64 amount is
                /// written, including zeros.
                /// </summary>
                public class ScheduleIJson
                {
                    /// <summary>
                    /// Unlike AppliedYear in ScheduleDJson, this year is an Int64, so it is written
                    /// as a JSON number rather than a quoted string.
                    /// </summary>
                    public Int64 AccumlatedYear { get; set; }
                    public Int64 AmountAccumlated { get; set; }
                    public string AccumulationPurpose { get; set; }
                    public bool ShouldSerializeAccumulationPurpose()
                    { if (string.IsNullOrEmpty(AccumulationPurpose)) return false; else return true; }
                    public Int64 AmountAppliedPreviousYear { get; set; }
                    public Int64 BalanceAfterPY { get; set; }
                    public Int64 AmtTxdErlAssYr { get; set; }
                    public Int64 BalAvailApp { get; set; }
                    public Int64 AmountAppliedDuringYear { get; set; }
                    public Int64 AmountAppliedDuringYearOtherPurpose { get; set; }
                    public Int64 AmountCreditedTrust { get; set; }
                    public Int64 BalanceAmount { get; set; }
                    public Int64 AmountInvested { get; set; }
                    public Int64 AmountInvestedInOtherMode { get; set; }
                    public Int64 AmountNotUtilized { get; set; }
                    public Int64 AmountDeemedUs11 { get; set; }

                }
            }
            public class  ITRScheduleIAJson
                {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccDtlsJson> YrOfAccDtls { get; set; }

                /// <summary>
                /// Each year column is a fixed property, and Total is stored rather than derived.
                /// Setting AssYr19_20 to 100 and AssYr20_21 to 200 leaves Total at 0 until the
                /// caller sets it.
                /// </summary>
                public class YrOfAccDtlsJson
                {
                    /// <summary>
                    /// This label is a string, while all the column values beside it are Int64 and
                    /// always written.
                    /// </summary>
                    public string YrOfAccumulationIA { get; set; }
                    public Int64 AssYr18_19 { get; set; }
                    public Int64 AssYr19_20 { get; set; }
                    public Int64 AssYr20_21 { get; set; }
                    public Int64 AssYr21_22 { get; set; }
                    public Int64 AssYr22_23 { get; set; }
                    public Int64 Total { get; set; }

                }
            }
            /// <summary>
            /// The seven Tot values are independent stored numbers that are written even at zero.
            /// They are not computed from the ScheduleD rows.
            /// </summary>
            public class  ITRScheduleDJson
                {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleDJson> ScheduleD { get; set; }
                    public Int64 TotOutOfDeemedAmtReqApp { get; set; }
                    public Int64 TotAmtTxdErlAssYr { get; set; }
                    public Int64 TotAmountAppliedPY { get; set; }
                    public Int64 TotAmountToBeApplied { get; set; }
                    public Int64 TotAmountAppliedCurrAY { get; set; }
                    public Int64 TotAmountNotAppliedCurrAY { get; set; }
                    public Int64 TotBalanceAmount { get; set; }


                /// <summary>
                /// Five amounts are dropped at zero, but AmountNotAppliedCurrAY and BalanceAmount
                /// have no check. A row with only AmountAppliedPY = 5000 set writes AppliedYear,
                /// AmountAppliedPY: 5000, AmountNotAppliedCurrAY: 0 and BalanceAmount: 0.
                /// </summary>
                public class ScheduleDJson
                {
                    public string AppliedYear { get; set; }
                    public Int64 AmountAppliedPY { get; set; }
                    public bool ShouldSerializeAmountAppliedPY() { if (AmountAppliedPY != 0) return true; else return false; }
                    public string DeemedApplicationReason { get; set; }
                    /// <summary>
                    /// DeemedApplicationReason and ReasonDesc are checked separately, so a
                    /// description can appear without a reason and the reverse.
                    /// </summary>
                    public bool ShouldSerializeDeemedApplicationReason()
                    { if (string.IsNullOrEmpty(DeemedApplicationReason)) return false; else return true; }
                    public string ReasonDesc { get; set; }
                    public bool ShouldSerializeReasonDesc()
                    { if (string.IsNullOrEmpty(ReasonDesc)) return false; else return true; }
                    public Int64 OutOfDeemedAmtReqApp { get; set; }
                    public bool ShouldSerializeOutOfDeemedAmtReqApp() { if (OutOfDeemedAmtReqApp != 0) return true; else return false; }
                    public Int64 AmtTxdErlAssYr { get; set; }
                    public bool ShouldSerializeAmtTxdErlAssYr() { if (AmtTxdErlAssYr != 0) return true; else return false; }
                    public Int64 AmountToBeApplied { get; set; }
                    public bool ShouldSerializeAmountToBeApplied() { if (AmountToBeApplied != 0) return true; else return false; }
                    public Int64 AmountAppliedCurrAY { get; set; }
                    public bool ShouldSerializeAmountAppliedCurrAY() { if (AmountAppliedCurrAY != 0) return true; else return false; }
                    public Int64 AmountNotAppliedCurrAY { get; set; }
                    public Int64 BalanceAmount { get; set; }

                }
            }
            public class ITRScheduleDAJson
                {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<YrOfAccumDtlsJson> YrOfAccumDtls { get; set; }

                /// <summary>
                /// The first column here is AssYrPriorToAY, whereas ITRScheduleIAJson starts with
                /// AssYr18_19. The two row types are not interchangeable even though the other
                /// columns match.
                /// </summary>
                public class YrOfAccumDtlsJson
                {
                    public string YrOfAccumulationDA { get; set; }
                    public Int64 AssYrPriorToAY { get; set; }
                    public Int64 AssYr19_20 { get; set; }
                    public Int64 AssYr20_21 { get; set; }
                    public Int64 AssYr21_22 { get; set; }
                    public Int64 AssYr22_23 { get; set; }
                    public Int64 Total { get; set; }

                }
            }

            /// <summary>
            /// All six sub-schedules carry NullValueHandling.Ignore, so only those the caller
            /// creates appear in the output. Leaving one null removes its key entirely.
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
                /// TotalInvestmentAmt is always written and is kept apart from the detail rows.
                /// Only a null detail list is dropped.
                /// </summary>
                public class ScheduleJUs11_5Json
                    {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJson> ScheduleJUs11_5Dtls { get; set; }
                        public Int64 TotalInvestmentAmt { get; set; }

                    public class ScheduleJUs11_5DtlsJson
                    {
                        public string InvestementOutOff { get; set; }
                        public string ModeOfInvestment { get; set; }
                        public Int64 AmtOfInvestment { get; set; }
                    }
                }
                    /// <summary>
                    /// Three totals sit beside the detail list. All are written even at zero and
                    /// none is derived from the rows.
                    /// </summary>
                    public class ScheduleJUs13_3Json
                    {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJson> ScheduleJUs13_3Dtls { get; set; }
                    public Int64 TotalNoOfShares { get; set; }
                        public Int64 TotalValueOfInvestment { get; set; }
                        public Int64 TotalIncFromInvestment { get; set; }


                        public class ScheduleJUs13_3DtlsJson
                        {
                            public string NameAndAddress { get; set; }
                            public string ConcernIsCompany { get; set; }
                            public Int64 NoOfSharesHeld { get; set; }
                            public string ClassOfSharesHeld { get; set; }
                            public Int64 NominalaValueOfInvestment { get; set; }
                            public Int64 IncFromInvestment { get; set; }
                            /// <summary>
                            /// Unlike the Int64 columns beside it, this percentage is a string, so
                            /// it is written as quoted text rather than a JSON number.
                            /// </summary>
                            public string PercentOfCapitalConcern { get; set; }

                        }
                    }
                    /// <summary>
                    /// Has the same row shape as ScheduleJUs13_3Json but without IncFromInvestment
                    /// or a percentage column. Only two totals are written.
                    /// </summary>
                    public class ScheduleJOtherInvstmtsJson
                    {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJOtherInvstmtsDtlsJson> ScheduleJOtherInvstmtsDtls { get; set; }
                    public Int64 TotalNoOfShares { get; set; }
                        public Int64 TotalValueOfInvestment { get; set; }


                        public class ScheduleJOtherInvstmtsDtlsJson
                        {
                            public string NameAndAddress { get; set; }
                            public string ConcernIsCompany { get; set; }
                            public Int64 NoOfSharesHeld { get; set; }
                            public string ClassOfSharesHeld { get; set; }
                            public Int64 NominalaValueOfInvestment { get; set; }

                        }

                    }
                    /// <summary>
                    /// Each row's four amounts have matching Total properties on this class. All
                    /// are stored independently and written even when zero.
                    /// </summary>
                    public class ScheduleJVoluntaryContributionJson
                    {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJVoluntaryContributionDtlsJson> ScheduleJVoluntaryContributionDtls { get; set; }
                        public Int64 TotalValueOfContribution { get; set; }
                        public Int64 TotalValOfContrbnAppdTwrdsObj { get; set; }
                        public Int64 TotalAmtInvestedUs11 { get; set; }
                        public Int64 TotalBalIncUs11 { get; set; }


                        public class ScheduleJVoluntaryContributionDtlsJson
                        {
                            public string NameAndAddress { get; set; }
                            public Int64 ValueOfContribution { get; set; }
                            public Int64 ValueOfContributionObj { get; set; }
                            public Int64 AmtInvestedUs11 { get; set; }
                            public Int64 BalIncUs11 { get; set; }


                        }

                    }

                /// <summary>
                /// This list has no JsonProperty attribute, so under default serializer settings a
                /// null ScheduleJ_A1Dtls is written as null instead of being left out, unlike the
                /// other lists in this file.
                /// </summary>
                public class ScheduleJ_A1Json
                    {
                    public List<ScheduleJ_A1DtlsJson> ScheduleJ_A1Dtls { get; set; }
                    public Int64 TotOpeningBlc { get; set; }
                    public Int64 TotReceivedCorpus { get; set; }
                    public Int64 TotAppliedPY { get; set; }
                    public Int64 TotAmtDepositedBack { get; set; }
                    /// <summary>
                    /// TotTotAmtDepositedBack and TotAmtDepositedBack are two distinct stored
                    /// totals. Setting one does not affect the other.
                    /// </summary>
                    public Int64 TotTotAmtDepositedBack { get; set; }
                    public Int64 TotClosingBlc { get; set; }
                    public Int64 TotAmtTxdAssYr22_23 { get; set; }

                    public Int64 TotInvestment_11_5 { get; set; }
                    public Int64 TotInvestment_11_5_Other { get; set; }
                    /// <summary>
                    /// Within each row only FinacialYr is optional. Every Int64 balance and amount
                    /// is written, including zeros.
                    /// </summary>
                    public class  ScheduleJ_A1DtlsJson
                        {
                        public string CorpusDonation { get; set; }
                        public Int64 OpeningBlc { get; set; }
                        public Int64 ReceivedCorpus { get; set; }
                        public Int64 AppliedPY { get; set; }
                        public Int64 AmtDepositedBack { get; set; }
                        public Int64 TotAmtDepositedBack { get; set; }
                        public string FinacialYr { get; set; }
                        public bool ShouldSerializeFinacialYr() { if (string.IsNullOrEmpty(FinacialYr)) return false; else return true; }
                        public Int64 ClosingBlc { get; set; }
                        public Int64 Investment_11_5 { get; set; }
                            public Int64 AmtTxdAssYr22_23 { get; set; }


                            public Int64 Investment_11_5_Other { get; set; }

                    }
                }
                    /// <summary>
                    /// As with ScheduleJ_A1Json, the detail list lacks JsonProperty, so a null list
                    /// is written as null under default settings. The six totals are always
                    /// written.
                    /// </summary>
                    public class ScheduleJ_A2Json
                    {
                    public List<ScheduleJ_A2DtlsJson> ScheduleJ_A2Dtls { get; set; }
                    public Int64 TotOpeningBlc { get; set; }
                    public Int64 TotLoanBorrow { get; set; }
                    public Int64 TotAppliedPY { get; set; }
                    public Int64 TotRepayment { get; set; }
                    public Int64 TotTotRepOfLoan { get; set; }
                    public Int64 TotClosingBlc { get; set; }
                        public class ScheduleJ_A2DtlsJson
                        {

                            public Int64 OpeningBlc { get; set; }
                            public Int64 LoanBorrow { get; set; }
                            public Int64 AppliedPY { get; set; }
                            public Int64 Repayment { get; set; }
                            public string FinacialYr { get; set; }
                            /// <summary>
                            /// An empty or null FinacialYr omits the key, while the numeric columns
                            /// beside it are always present.
                            /// </summary>
                            public bool ShouldSerializeFinacialYr() { if (string.IsNullOrEmpty(FinacialYr)) return false; else return true; }
                            public Int64 TotRepOfLoan { get; set; }
                            public Int64 ClosingBlc { get; set; }

                        }
                    }
            }
            public partial class PARTA_BSJson
            {
                /// <summary>
                /// Neither property carries JsonProperty, so under default settings a null value is
                /// written as a JSON null rather than left out.
                /// </summary>
                public SourcesOfFundJson SourcesOfFund { get; set; }
                public ApplicationOfFundsJson ApplicationOfFunds { get; set; }
                /// <summary>
                /// Nothing in this subtree has ShouldSerialize methods or NullValueHandling. Every
                /// number is written even at zero, and a null nested object appears as null.
                /// </summary>
                public class CurrentAssetsLoanAdvJson
                    {
                    public CurrentAssetsJson CurrentAssets { get; set; }
                        public Int64 LoansandAdvances { get; set; }
                        public Int64 Total { get; set; }
                        public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                        /// <summary>
                        /// NetCurrAssets and Total are stored values. No code here computes them
                        /// from CurrentAssets or CurrLiabilitiesProviosions.
                        /// </summary>
                        public Int64 NetCurrAssets { get; set; }


                        public class CurrLiabilitiesProviosionsJson
                        {
                            public CurrLiabilityJson CurrLiability { get; set; }
                            public Int64 Provisions { get; set; }
                            /// <summary>
                            /// This outer total and TotalCurrLiabilitiesProviosions inside
                            /// CurrLiabilityJson are separate properties. Each must be set on its
                            /// own to carry a value.
                            /// </summary>
                            public Int64 TotCurrLiabilitiesandprovisions { get; set; }


                            public class CurrLiabilityJson
                            {
                                public Int64 SundryCreditor { get; set; }
                                public Int64 OtherPayable { get; set; }
                                public Int64 TotalCurrLiabilitiesProviosions { get; set; }

                            }
                        }
                        public class CurrentAssetsJson
                        {
                            public Int64 Inventory { get; set; }
                            public Int64 SundryDebtor { get; set; }
                            public Int64 OtherCurrAssets { get; set; }
                            /// <summary>
                            /// TotCurrAssets is not summed from Inventory, SundryDebtor,
                            /// OtherCurrAssets or the cash object. It is written exactly as set.
                            /// </summary>
                            public Int64 TotCurrAssets { get; set; }
                            public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }


                            /// <summary>
                            /// Four numbers are always written. TotCashNCashEquivalents stays 0
                            /// unless the caller sets it, whatever the other three hold.
                            /// </summary>
                            public class CashNCashEquivalentsJson
                            {
                                public Int64 BalWithBanks { get; set; }
                                public Int64 CashInHand { get; set; }
                                public Int64 Others { get; set; }
                                public Int64 TotCashNCashEquivalents { get; set; }

                            }
                        }
                    }
            }
        }
    }
}
