/*
 * Defines more nested members of the Newtonsoft.Json data model for a nested JSON document: audit,
 * partner, founder and contributor records, accumulation and application schedules, investment and
 * corpus schedules, and a balance sheet with sources and application of funds. The classes only
 * hold data. Callers set every value, and nothing here works out a total from its rows. Two things
 * shape the output: ShouldSerialize methods, which Newtonsoft.Json finds by name, drop a property
 * when a string is null or empty or a number is zero, and NullValueHandling.Ignore attributes drop
 * null child objects and lists. Properties with neither are always written, as null or 0 when
 * unset.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_22MainJson
    {
        public partial class ITR7Json
        {
            public partial class PartA_GEN2Json
            {
                public partial class OtherDetailsFor7Json
                {
                    public partial class OtherDetailsFCJson
                    {
                        /// <summary>
                        /// Newtonsoft.Json calls this method before writing DateOfRegistration
                        /// because its name matches the property's. Returning false leaves the key
                        /// out, so null and an empty string both produce no key at all. The check
                        /// applies only when writing JSON and plays no part when reading it.
                        /// </summary>
                        public bool ShouldSerializeDateOfRegistration()
                        {
                            if (string.IsNullOrEmpty(DateOfRegistration)) return false; else return true;
                        }
                        /// <summary>
                        /// This is a whole number, so an amount of 0 can't be told apart from an
                        /// unset one, and the method below omits both.
                        /// </summary>
                        public long AmtReceivedFromOutSideIndia { get; set; }

                        /// <summary>
                        /// The test is for nonzero, so negative amounts are written too: 0 gives no
                        /// key, while -500 and 1200 are both emitted.
                        /// </summary>
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia()
                        {
                            if (AmtReceivedFromOutSideIndia != 0) return true; else return false;
                        }
                        public string PurposeOfReceivedAmt { get; set; }

                        /// <summary>
                        /// This follows the same rule as DateOfRegistration. A string made only of
                        /// spaces is not empty under IsNullOrEmpty, so it is still written.
                        /// </summary>
                        public bool ShouldSerializePurposeOfReceivedAmt()
                        {
                            if (string.IsNullOrEmpty(PurposeOfReceivedAmt)) return false; else return true;
                        }

                    }
                }

                /// <summary>
                /// Audit record. AuditedSection and AuditFlag have no ShouldSerialize method, so
                /// they are always written, as null when unset. Every other string here is dropped
                /// when null or empty.
                /// </summary>
                public class AuditDetailsJson
                {
                    public string AuditedSection { get; set; }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }

                    /// <summary>
                    /// Each of these methods is matched to its property by name alone. If a
                    /// property is renamed but its method is not, Newtonsoft.Json finds no method
                    /// and writes the value every time.
                    /// </summary>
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
                    /// <summary>
                    /// The checks for firm name, firm PAN and firm Aadhaar run independently, so a
                    /// record can emit a firm name with no firm PAN beside it.
                    /// </summary>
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
                    /// <summary>
                    /// DateOfAudit and AuditDate are separate properties with separate checks;
                    /// setting one has no effect on whether the other is written.
                    /// </summary>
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
                    /// This is written only when it has text, so a record with no other-section
                    /// description emits no key for it.
                    /// </summary>
                    public string OtherSectionDesc { get; set; }
                    public bool ShouldSerializeOtherSectionDesc()
                    {
                        if (string.IsNullOrEmpty(OtherSectionDesc)) return false; else return true;
                    }
                }
                /// <summary>
                /// Record of an audit under another act. AuditedAct and AuditedSection are always
                /// written, while AuditedActOther and DateOfAudit are left out when null or empty.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJson
                {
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
                /// Partner or member row. PartnerOrMemberName and Status have no check and are
                /// always written. The address, share, PAN and Aadhaar values are each left out
                /// when unset.
                /// </summary>
                public class PartnerOrMemberInfoJson
                {
                    public string PartnerOrMemberName { get; set; }
                    /// <summary>
                    /// A null address is dropped entirely. A non-null address is written, with its
                    /// own member rules applied inside it.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// Address that carries both a numeric PinCode and a string ZipCode.
                    /// AddrDetail, city, state and country are always written, while PinCode and
                    /// ZipCode are each written only when set.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so 0 stands for unset and is omitted. For example, an
                        /// address with only ZipCode filled produces a ZipCode key and no PinCode
                        /// key.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0) return true; else return false;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                        }
                    }
                    public double SharePercentage { get; set; }
                    /// <summary>
                    /// The value is compared with 0, so 0.0 and -0.0 are both omitted, while any
                    /// nonzero share such as 33.33 is written as a JSON number.
                    /// </summary>
                    public bool ShouldSerializeSharePercentage() { if (SharePercentage != 0) return true; else return false; }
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
                }
                /// <summary>
                /// Founder or holder row. Name, Relation, ShareHoldingPercentage, ResidentOfIndia,
                /// Address and MobileNo are always written. Unlike SharePercentage above, a share
                /// of 0 still appears here.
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
                        if (string.IsNullOrEmpty(UniqueIdentNumber)) return false; else return true;
                    }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode()
                    {
                        if (string.IsNullOrEmpty(IDCode)) return false; else return true;
                    }
                    public string Address { get; set; }
                    /// <summary>
                    /// This is numeric, so it is written without quotes and defaults to 0 when
                    /// unset. It has no omission check, so a 0 is written.
                    /// </summary>
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                    public bool ShouldSerializeEmailAddress()
                    {
                        if (string.IsNullOrEmpty(EmailAddress)) return false; else return true;
                    }
                }
                /// <summary>
                /// A shorter variant of the row above, with no relation, mobile or email. Its
                /// BeneficialPercentage is always written, 0 included.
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
                    public double BeneficialPercentage { get; set; }
                }
                /// <summary>
                /// Contributor record. Name and Address are always written. PAN, AadhaarCardNo and
                /// AadhaarEnrolmentId are each left out on their own when null or empty, so a row
                /// can carry any subset of the three.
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
                /// Has the same members and omission rules as ContributionUs13_3bDtlsJson but is a
                /// separate type, so an instance of one can't be assigned where the other is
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
            /// Accumulation schedule: a list of rows plus a set of Tot values. The totals are plain
            /// properties, always written, and are not computed from the rows here, so the caller
            /// must keep them consistent with the list.
            /// </summary>
            public class ITRScheduleIJson
            {
                /// <summary>
                /// A null list is omitted. An empty list is not null, so it is written as an empty
                /// JSON array.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ITRScheduleIJson.ScheduleIJson> ScheduleI { get; set; }
                public long TotAmountAccumlated { get; set; }
                public long TotAmountAppliedPreviousYear { get; set; }
                public long TotBalanceAfterPY { get; set; }
                public long TotAmountInvested { get; set; }
                public long TotAmountInvestedInOtherMode { get; set; }
                public long TotAmountNotUtilized { get; set; }
                public long TotAmountAppliedDuringYear { get; set; }
                public long TotAmountAppliedDuringYearOtherPurpose { get; set; }
                public long TotAmountCreditedTrust { get; set; }
                public long TotBalanceAmount { get; set; }
                public long TotAmountDeemedUs11 { get; set; }
                /// <summary>
                /// One accumulation row. Every long amount is always written, even when 0; only
                /// AccumulationPurpose can be left out.
                /// </summary>
                public class ScheduleIJson
                {
                    /// <summary>
                    /// The year is held as a number here, unlike AppliedYear in ScheduleDJson,
                    /// which is a string.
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
                    public long AmountInvested { get; set; }
                    public long AmountAppliedDuringYear { get; set; }
                    public long AmountAppliedDuringYearOtherPurpose { get; set; }
                    public long AmountCreditedTrust { get; set; }
                    public long AmountInvestedInOtherMode { get; set; }
                    public long AmountNotUtilized { get; set; }
                    public long BalanceAmount { get; set; }
                    public long AmountDeemedUs11 { get; set; }
                }
            }
            /// <summary>
            /// Schedule with the same list-plus-totals shape as ITRScheduleIJson: a null row list
            /// is dropped, and the five totals are always written.
            /// </summary>
            public class ITRScheduleDJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ITRScheduleDJson.ScheduleDJson> ScheduleD { get; set; }
                public long TotAmountAppliedPY { get; set; }
                public long TotAmountToBeApplied { get; set; }
                public long TotAmountAppliedCurrAY { get; set; }
                public long TotAmountNotAppliedCurrAY { get; set; }
                public long TotBalanceAmount { get; set; }
                /// <summary>
                /// One row. Three of its amounts are dropped when zero, but AmountNotAppliedCurrAY
                /// and BalanceAmount are always written. For example, a row with AmountToBeApplied
                /// = 5000 and every other amount 0 writes AmountToBeApplied, AmountNotAppliedCurrAY
                /// and BalanceAmount, but not AmountAppliedPY or AmountAppliedCurrAY.
                /// </summary>
                public class ScheduleDJson
                {
                    public string AppliedYear { get; set; }
                    public long AmountAppliedPY { get; set; }
                    public bool ShouldSerializeAmountAppliedPY()
                    {
                        if (AmountAppliedPY != 0) return true; else return false;
                    }
                    public string DeemedApplicationReason { get; set; }
                    /// <summary>
                    /// Both reason strings are left out when null or empty. Each check looks only
                    /// at its own property, so a filled ReasonDesc is written even when
                    /// DeemedApplicationReason is empty.
                    /// </summary>
                    public bool ShouldSerializeDeemedApplicationReason()
                    {
                        if (string.IsNullOrEmpty(DeemedApplicationReason)) return false; else return true;
                    }
                    public string ReasonDesc { get; set; }
                    public bool ShouldSerializeReasonDesc()
                    {
                        if (string.IsNullOrEmpty(ReasonDesc)) return false; else return true;
                    }
                    public long AmountToBeApplied { get; set; }
                    public bool ShouldSerializeAmountToBeApplied()
                    {
                        if (AmountToBeApplied != 0) return true; else return false;
                    }
                    public long AmountAppliedCurrAY { get; set; }
                    public bool ShouldSerializeAmountAppliedCurrAY()
                    {
                        if (AmountAppliedCurrAY != 0) return true; else return false;
                    }
                    public long AmountNotAppliedCurrAY { get; set; }
                    public long BalanceAmount { get; set; }
                }
            }
            /// <summary>
            /// Investment schedule made of six optional sections. Each section is omitted when
            /// null, so a schedule with only one section set writes just that key.
            /// </summary>
            public class ITRScheduleJJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJ_A1Json ScheduleJ_A1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJ_A2Json ScheduleJ_A2 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJUs11_5Json ScheduleJUs11_5 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJUs13_3Json ScheduleJUs13_3 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJOtherInvstmtsJson ScheduleJOtherInvstmts { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJVoluntaryContributionJson ScheduleJVoluntaryContribution { get; set; }

                /// <summary>
                /// Investments section: detail rows plus TotalInvestmentAmt, which is always
                /// written and is not derived from the rows here.
                /// </summary>
                public class ScheduleJUs11_5Json
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJson> ScheduleJUs11_5Dtls { get; set; }
                    public long TotalInvestmentAmt { get; set; }
                    /// <summary>
                    /// Only DateOfInvestment can be dropped from this row; its other three members
                    /// are always written.
                    /// </summary>
                    public class ScheduleJUs11_5DtlsJson
                    {
                        public string InvestementOutOff { get; set; }
                        public string ModeOfInvestment { get; set; }
                        public string DateOfInvestment { get; set; }
                        public bool ShouldSerializeDateOfInvestment()
                        {
                            if (string.IsNullOrEmpty(DateOfInvestment)) return false; else return true;
                        }
                        public long AmtOfInvestment { get; set; }
                    }
                }
                /// <summary>
                /// Shareholding section. Its list is dropped when null, while the three totals are
                /// always written as numbers.
                /// </summary>
                public class ScheduleJUs13_3Json
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJson> ScheduleJUs13_3Dtls { get; set; }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                    public long TotalIncFromInvestment { get; set; }
                    /// <summary>
                    /// Every member of this row is always written. PercentOfCapitalConcern is a
                    /// string, so it is written in quotes, unlike the numeric percentages elsewhere
                    /// in this file.
                    /// </summary>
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
                }
                /// <summary>
                /// Same row shape as the shareholding section but without the income and percentage
                /// values, and with two totals instead of three.
                /// </summary>
                public class ScheduleJOtherInvstmtsJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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
                /// Voluntary contribution section: detail rows and four totals, each total always
                /// written.
                /// </summary>
                public class ScheduleJVoluntaryContributionJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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
                /// Corpus balance section. Its detail list has no NullValueHandling attribute, so
                /// under default serializer settings a null list is written as null rather than
                /// left out, unlike the other lists in this schedule.
                /// </summary>
                public class ScheduleJ_A1Json
                {
                    public List<ScheduleJ_A1DtlsJson> ScheduleJ_A1Dtls { get; set; }
                    public long TotOpeningBlc { get; set; }
                    public long TotReceivedCorpus { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotAmtDepositedBack { get; set; }
                    public long TotClosingBlc { get; set; }
                    public long TotInvestment_11_5 { get; set; }
                    public long TotInvestment_11_5_Other { get; set; }
                    /// <summary>
                    /// One corpus row. Every member is always written, including FinacialYr as null
                    /// when unset.
                    /// </summary>
                    public class ScheduleJ_A1DtlsJson
                    {
                        public string CorpusDonation { get; set; }
                        public long OpeningBlc { get; set; }
                        public long ReceivedCorpus { get; set; }
                        public long AppliedPY { get; set; }
                        public long AmtDepositedBack { get; set; }
                        public string FinacialYr { get; set; }
                        public long ClosingBlc { get; set; }
                        public long Investment_11_5_Other { get; set; }
                        public long Investment_11_5 { get; set; }
                    }
                }
                /// <summary>
                /// Loan section laid out like ScheduleJ_A1Json, with LoanBorrow and Repayment in
                /// place of ReceivedCorpus and AmtDepositedBack. Its list also lacks the attribute,
                /// so under default settings it is written as null when null.
                /// </summary>
                public class ScheduleJ_A2Json
                {
                    public List<ScheduleJ_A2DtlsJson> ScheduleJ_A2Dtls { get; set; }
                    public long TotOpeningBlc { get; set; }
                    public long TotLoanBorrow { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotRepayment { get; set; }
                    public long TotClosingBlc { get; set; }
                    public long TotInvestment_11_5 { get; set; }
                    public long TotInvestment_11_5_Other { get; set; }
                    public class ScheduleJ_A2DtlsJson
                    {
                        public long OpeningBlc { get; set; }
                        public long LoanBorrow { get; set; }
                        public long AppliedPY { get; set; }
                        public long Repayment { get; set; }
                        public string FinacialYr { get; set; }
                        public long ClosingBlc { get; set; }
                        public long Investment_11_5 { get; set; }
                        public long Investment_11_5_Other { get; set; }
                    }
                }
            }
            public partial class PARTA_BSJson
            {
                /// <summary>
                /// The two halves of the balance sheet. Neither has an attribute or a
                /// ShouldSerialize method, so a missing half is written as null, and every numeric
                /// value below is written even when 0.
                /// </summary>
                public SourcesOfFundJson SourcesOfFund { get; set; }
                public ApplicationOfFundsJson ApplicationOfFunds { get; set; }
                public partial class SourcesOfFundJson
                {
                    /// <summary>
                    /// OwnFund and LongTermBorrowings are child objects, while Advances and
                    /// TotSourceFund are flat amounts. TotSourceFund is set by the caller, not
                    /// summed here.
                    /// </summary>
                    public OwnFundJson OwnFund { get; set; }
                    public LongTermBorrowingsJson LongTermBorrowings { get; set; }
                    public long Advances { get; set; }
                    public long TotSourceFund { get; set; }

                    public partial class OwnFundJson
                    {
                        public long Corpus80G { get; set; }
                        public long OtherCorpus { get; set; }
                        public long AccumulatedInc { get; set; }
                        public long AccumulatedIncUS10_11 { get; set; }
                    }
                }
                /// <summary>
                /// Application side of the balance sheet. TotalInvstmntUS11_5 sits beside the
                /// InvstmntUS11_5 breakdown, and TotalApplicationOfFunds sits beside all the parts,
                /// but both are set by the caller rather than computed.
                /// </summary>
                public class ApplicationOfFundsJson
                {
                    public FixedAssetJson FixedAsset { get; set; }
                    public InvstmntUS11_5Json InvstmntUS11_5 { get; set; }
                    public long TotalInvstmntUS11_5 { get; set; }
                    public long InvestmentOtherThanUS11_5 { get; set; }
                    /// <summary>
                    /// Inside this class the name CurrentAssetsLoanAdvJson resolves to the nested
                    /// type declared below, not to the type of the same name declared directly in
                    /// PARTA_BSJson. Values for this property must therefore be built from
                    /// ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.
                    /// </summary>
                    public CurrentAssetsLoanAdvJson CurrentAssetsLoanAdv { get; set; }
                    public long TotalApplicationOfFunds { get; set; }
                    /// <summary>
                    /// GrossBlock, Depreciation and NetBlock are three independent values; NetBlock
                    /// is not derived from the other two.
                    /// </summary>
                    public class FixedAssetJson
                    {
                        public long GrossBlock { get; set; }
                        public long Depreciation { get; set; }
                        public long NetBlock { get; set; }
                    }
                    public class InvstmntUS11_5Json
                    {
                        public long Invstmnt_Donation { get; set; }
                        public long Invstmnt_OtherCorpus { get; set; }
                        public long OtherInvestment { get; set; }
                    }
                    /// <summary>
                    /// Working capital block. Current assets and liabilities are child objects, and
                    /// Total and NetCurrAssets are stored beside them rather than computed.
                    /// </summary>
                    public class CurrentAssetsLoanAdvJson
                    {
                        public CurrentAssetsJson CurrentAssets { get; set; }
                        public long LoansandAdvances { get; set; }
                        public long Total { get; set; }
                        public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                        public long NetCurrAssets { get; set; }
                        /// <summary>
                        /// Cash and cash equivalents form a nested object with its own total, next
                        /// to the flat inventory, debtor and other-asset amounts.
                        /// </summary>
                        public class CurrentAssetsJson
                        {
                            public long Inventory { get; set; }
                            public long SundryDebtor { get; set; }
                            public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                            public long OtherCurrAssets { get; set; }
                            public long TotCurrAssets { get; set; }

                            public class CashNCashEquivalentsJson
                            {
                                public long BalWithBanks { get; set; }
                                public long CashInHand { get; set; }
                                public long Others { get; set; }
                                public long TotCashNCashEquivalents { get; set; }
                            }
                        }
                        /// <summary>
                        /// Liabilities block. TotCurrLiabilitiesandprovisions here and
                        /// TotalCurrLiabilitiesProviosions inside CurrLiabilityJson are separate
                        /// properties that callers fill independently.
                        /// </summary>
                        public class CurrLiabilitiesProviosionsJson
                        {
                            public CurrLiabilityJson CurrLiability { get; set; }
                            public long Provisions { get; set; }
                            public long TotCurrLiabilitiesandprovisions { get; set; }
                            public class CurrLiabilityJson
                            {
                                public long SundryCreditor { get; set; }
                                public long OtherPayable { get; set; }
                                public long TotalCurrLiabilitiesProviosions { get; set; }
                            }
                        }
                    }
                }
                /// <summary>
                /// Has the same members and JSON shape as the type of the same name nested in
                /// ApplicationOfFundsJson, but it is a distinct type. An instance of it can't be
                /// assigned to ApplicationOfFundsJson.CurrentAssetsLoanAdv.
                /// </summary>
                public class CurrentAssetsLoanAdvJson
                {
                    public CurrentAssetsJson CurrentAssets { get; set; }
                    public long LoansandAdvances { get; set; }
                    public long Total { get; set; }
                    public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                    public long NetCurrAssets { get; set; }
                    public class CurrLiabilitiesProviosionsJson
                    {
                        public CurrLiabilityJson CurrLiability { get; set; }
                        public long Provisions { get; set; }
                        public long TotCurrLiabilitiesandprovisions { get; set; }
                        public class CurrLiabilityJson
                        {
                            public long SundryCreditor { get; set; }
                            public long OtherPayable { get; set; }
                            public long TotalCurrLiabilitiesProviosions { get; set; }
                        }
                    }
                    /// <summary>
                    /// Same members as the nested version. CashNCashEquivalents is a child object
                    /// that is written as null when unset.
                    /// </summary>
                    public class CurrentAssetsJson
                    {
                        public long Inventory { get; set; }
                        public long SundryDebtor { get; set; }
                        public long OtherCurrAssets { get; set; }
                        public long TotCurrAssets { get; set; }
                        public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                        public class CashNCashEquivalentsJson
                        {
                            public long BalWithBanks { get; set; }
                            public long CashInHand { get; set; }
                            public long Others { get; set; }
                            public long TotCashNCashEquivalents { get; set; }
                        }
                    }
                }
            }
        }
    }
}
